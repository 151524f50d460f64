' Polls joystick 0 through winmm on every timer tick, shows the raw axes, buttons and POV in
' labels, and turns button combinations into percussion notes sent to a MIDI port. Each pad pairs
' a colour button with button 6 or 10, except the kick, which is button 5 alone. Each pad has a
' pause flag, so a note sounds once per press: the flag is set on the first tick the combination
' is held and cleared on any tick it is not. Note numbers are read from the Text of each pad's
' control, which the preset combo box overwrites. Output exists only between Start and Stop; Start
' opens the port chosen in lstOut, which Form1_Load fills from the winmm device list.
Imports System.Runtime.InteropServices

Public Class Form1
    ''' <summary>
    ''' Created on Start and set to Nothing on Stop; playMIDI uses the "Stop" caption to know this
    ''' object exists.
    ''' </summary>
    Private Midi As clsMidi


    ''' <summary>
    ''' Bit flags for dwFlags. JOY_RETURNALL is 1+2+4+8+16+32+64+128 = 255, which covers all six
    ''' axes, POV and buttons but not JOY_RETURNCENTERED.
    ''' </summary>
    Public Const JOY_RETURNBUTTONS = 128&
    Public Const JOY_RETURNCENTERED = 1024&
    Public Const JOY_RETURNPOV = 64&
    Public Const JOY_RETURNR = 8&
    Public Const JOY_RETURNU = 16
    Public Const JOY_RETURNV = 32
    Public Const JOY_RETURNX = 1&
    Public Const JOY_RETURNY = 2&
    Public Const JOY_RETURNZ = 4&
    Public Const JOY_RETURNALL = 255&

    ''' <summary>
    ''' Shared poll buffer, refreshed at the top of each tick. ButtonPressed reads it, so its
    ''' answers always reflect the latest poll.
    ''' </summary>
    Dim joy As JOYINFOEX

    ''' <summary>
    ''' Thirteen Integer fields laid out in the order joyGetPosEx writes them, so Len(joy) gives 52
    ''' bytes.
    ''' </summary>
    Public Structure JOYINFOEX
        Dim dwSize As Integer ' size of structure 
        Dim dwFlags As Integer ' flags to indicate what to return 
        Dim dwXpos As Integer ' x position 
        Dim dwYpos As Integer ' y position 
        Dim dwZpos As Integer ' z position 
        Dim dwRpos As Integer ' rudder/4th axis position 
        Dim dwUpos As Integer ' 5th axis position 
        Dim dwVpos As Integer ' 6th axis position 
        Dim dwButtons As Integer ' button states 
        Dim dwButtonNumber As Integer ' current button number pressed 
        Dim dwPOV As Integer ' point of view state 
        Dim dwReserved1 As Integer ' reserved for communication between winmm driver 
        Dim dwReserved2 As Integer ' reserved for future expansion 
    End Structure

    ''' <summary>
    ''' ByRef lets the native call fill the caller's structure in place.
    ''' </summary>
    Public Declare Function joyGetPosEx Lib "winmm.dll" (ByVal uJoyID As UInt32, ByRef pji As JOYINFOEX) As Integer

    ''' <summary>
    ''' Each flag is True while its pad has already sounded and its buttons are still held; it is
    ''' re-armed when the combination is released.
    ''' </summary>
    Dim kp_pause As Boolean = False
    Dim rp_pause As Boolean = False
    Dim yp_pause As Boolean = False
    Dim bp_pause As Boolean = False
    Dim gp_pause As Boolean = False

    Dim yc_pause As Boolean = False
    Dim gc_pause As Boolean = False
    Dim bc_pause As Boolean = False

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        ' The API reads dwSize and dwFlags as inputs, so they are set before each poll.
        joy.dwSize = Len(joy)
        joy.dwFlags = JOY_RETURNALL

        joyGetPosEx(0, joy)

        ' Integer values are converted implicitly to String for display.
        Label1.Text = joy.dwButtons
        Label2.Text = joy.dwXpos
        Label3.Text = joy.dwYpos
        Label4.Text = joy.dwZpos
        Label5.Text = joy.dwRpos
        Label6.Text = joy.dwUpos
        Label7.Text = joy.dwVpos
        Label8.Text = joy.dwPOV

        'Check for GREEN BUTTON, RED DRUM or Cymbal
        If ButtonPressed(1) AndAlso ButtonPressed(6) Then 'GREEN and RED Cymbal

            ' The note plays only on the tick when the combination first appears. act_but_p always
            ' returns True, so it never blocks the note. Example: dwButtons = 33 sets bits 0 and
            ' 5, so buttons 1 and 6 are pressed and gc sounds once.
            If gc_pause = False AndAlso act_but_p(0) Then
                playMIDI(gc.Text, 127)
                gc_pause = True
                gc.BackColor = Color.Black
                ' Records the R axis reading at the moment of the hit.
                gcv.Text = joy.dwRpos
                act_but_p(1)
            End If

        Else

            ' Releasing either button re-arms the pad for the next press.
            gc_pause = False
            gc.BackColor = Color.White

            act_but_p(2)

        End If
        'Check for BLUE BUTTON, RED DRUM or Cymbal
        If ButtonPressed(3) AndAlso ButtonPressed(6) Then 'BLUE and RED Cymbal

            ' Buttons 3 and 6 together. This check does not exclude other pads, so holding 1, 3
            ' and 6 sounds both gc and bc on the same tick.
            If bc_pause = False AndAlso act_but_p(0) Then
                playMIDI(bc.Text, 127)

                bc_pause = True
                bc.BackColor = Color.Black
                bcv.Text = joy.dwUpos
                act_but_p(1)

            End If

        Else

            bc_pause = False
            bc.BackColor = Color.White

            act_but_p(2)
        End If

        'Check for YELLOW BUTTON, Yellow DRUM or Hi Hat

        If ButtonPressed(4) AndAlso ButtonPressed(6) Then 'YELLOW and YELLOW Hi hat

            ' Yellow and 6 fire yc; the value shown is the Y axis.
            If yc_pause = False AndAlso act_but_p(0) Then
                playMIDI(yc.Text, 127)

                yc_pause = True
                yc.BackColor = Color.Black
                ycv.Text = joy.dwYpos
                act_but_p(1)
            End If

        Else

            yc_pause = False
            yc.BackColor = Color.White
            act_but_p(2)

        End If

        'Check for GREEN BUTTON, YELLOW DRUM or Yellow Splash Cymbal
        If ButtonPressed(1) AndAlso ButtonPressed(10) Then 'GREEN and YELLOW splash Cymbal

            ' Button 1 with 10 is separate from button 1 with 6. Holding buttons 1, 6 and 10 fires
            ' both gc and gp.
            If gp_pause = False AndAlso act_but_p(0) Then
                playMIDI(gp.Text, 127)
                gp_pause = True

                gp.BackColor = Color.Black
                gpv.Text = joy.dwRpos
                act_but_p(1)
            End If

        Else

            gp_pause = False
            gp.BackColor = Color.White
            act_but_p(2)
        End If
        'Check for RED BUTTON, YELLOW DRUM or Yellow Splash Cymbal
        If ButtonPressed(2) AndAlso ButtonPressed(10) Then 'RED and YELLOW splash Cymbal

            ' Red and 10 fire rp, and the X axis reading is shown in rpv.
            If rp_pause = False AndAlso act_but_p(0) Then
                playMIDI(rp.Text, 127)
                rp_pause = True

                rp.BackColor = Color.Black
                rpv.Text = joy.dwXpos
                act_but_p(1)
            End If

        Else
            rp_pause = False
            rp.BackColor = Color.White

            act_but_p(2)
        End If
        'Check for BLUE BUTTON, YELLOW DRUM or Yellow Splash Cymbal
        If ButtonPressed(3) AndAlso ButtonPressed(10) Then 'BLUE and YELLOW splash Cymbal

            ' Blue and 10 fire bp; the U axis is recorded, as for bc.
            If bp_pause = False AndAlso act_but_p(0) Then
                playMIDI(bp.Text, 127)
                bp_pause = True
                bp.BackColor = Color.Black
                bpv.Text = joy.dwUpos
                act_but_p(1)
            End If

        Else

            bp_pause = False
            bp.BackColor = Color.White
            act_but_p(2)

        End If

        'Check for YELLOW BUTTON, Yellow DRUM or Yellow Splash Cymbal
        If ButtonPressed(4) AndAlso ButtonPressed(10) Then 'YELLOW and YELLOW splash Cymbal

            ' Yellow and 10 fire yp, showing the Y axis like yc.
            If yp_pause = False AndAlso act_but_p(0) Then
                playMIDI(yp.Text, 127)
                yp_pause = True

                yp.BackColor = Color.Black
                ypv.Text = joy.dwYpos
                act_but_p(1)
            End If

        Else
            yp_pause = False
            yp.BackColor = Color.White
            act_but_p(2)
        End If


        ' The kick uses a single button and skips act_but_p, but follows the same once-per-press
        ' rule.
        If ButtonPressed(5) Then 'BASS KICKPEDAL

            If kp_pause = False Then
                playMIDI(kp.Text, 127)
                kp_pause = True
                kp.BackColor = Color.Black
            End If
        Else
            kp_pause = False
            kp.BackColor = Color.White
        End If

    End Sub

    ''' <summary>
    ''' Returns True for any flag, so the calls with 1 and 2 have no effect on the result.
    ''' </summary>
    Private Function act_but_p(ByVal flag As Integer) As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Takes a 1-based button number. Indices above 32 return False because dwButtons holds only 32
    ''' bits.
    ''' </summary>
    Function ButtonPressed(ByVal index As Integer) As Boolean


        If index > 32 Then

            Return False


        Else

            ' The bit for button n is 2^(n-1), and any nonzero result is True. Example: index 6
            ' gives 32, and 33 And 32 = 32, so True.
            Return (joy.dwButtons And (2 ^ (index - 1)))

        End If


    End Function


    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A result of -1 leaves the list with no selection.
        Me.lstOut.SelectedIndex = InitOutPortsList()
    End Sub

    Private Function InitOutPortsList() As Integer
        Dim rv As Integer
        Dim result As Integer
        Dim MC As MIDIOUTCAPS
        Dim i As Integer
        Dim cp As Integer

        ' With zero devices the loop is skipped, nothing is listed, and the function returns -1.
        result = midiOutGetNumDevs()

        With Me.lstOut
            .BeginUpdate()

            For i = 0 To result - 1
                ' On the first failing device the loop stops. Names already added stay in the
                ' list.
                rv = midiOutGetDevCaps(i, MC, Marshal.SizeOf(MC))
                If Not rv = 0 Then
                    MsgBox("midiOutGetDevCaps Error: " + CStr(rv))
                    Exit For
                Else
                    .Items.Add(MC.Label)
                    ' The name must match exactly, spaces included. If no device matches, cp stays
                    ' 0 and the first device is preselected; with no device listed, none is.
                    If MC.Label = "Out To MIDI Yoke:  1" Then
                        cp = i
                    End If
                End If
            Next

            .EndUpdate()
            ' With nothing listed, cp is forced to -1 so no selection is made.
            If .Items.Count = 0 Then cp = -1
        End With
        Return cp
    End Function

    ''' <summary>
    ''' The button caption doubles as the running state, and playMIDI checks that same caption.
    ''' </summary>
    Private Sub BtnStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStart.Click
        Select Case Me.BtnStart.Text
            Case "Stop"
                ' The timer stops before the port closes, so no tick can reach a closed Midi.
                Me.Timer1.Enabled = False
                Me.BtnStart.Text = "Start"

                Midi.Close()
                Midi = Nothing
            Case "Start"
                ' The port is opened before the timer starts, so the first tick already has an
                ' output.
                Midi = New clsMidi(Me.lstOut.SelectedIndex)
                Me.Timer1.Enabled = True
                Me.BtnStart.Text = "Stop"
        End Select
    End Sub

    ''' <summary>
    ''' Values come from control Text strings converted implicitly to Integer. CByte accepts only 0
    ''' to 255 and raises an overflow outside that range. &amp;H99 is a MIDI Note On status byte on
    ''' channel 10, the General MIDI percussion channel.
    ''' </summary>
    Private Function playMIDI(ByVal value As Integer, ByVal vel As Integer)
        If Me.BtnStart.Text = "Stop" Then
            Midi.Note_On(&H99, CByte(value), vel)
        Else
            ' Only clicks can reach this branch, because the timer runs only while the caption is
            ' "Stop".
            MsgBox("Click to Start for MIDI output")
        End If
    End Function


    ''' <summary>
    ''' Takes the first space-separated token as the note number. An item with no space is ignored,
    ''' and a first token that is not numeric makes CInt throw. Example: an item "36 Kick" plays
    ''' note 36.
    ''' </summary>
    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        Dim strs() As String
        Dim v As Integer
        strs = Split(ListBox1.SelectedItem.ToString, " ")
        If strs.Length <> 1 Then
            v = CInt(strs(0))
            playMIDI(v, 127)
        End If

    End Sub

#Region "List"

    ''' <summary>
    ''' Clicking a pad plays its current note at full velocity, regardless of joystick state.
    ''' </summary>
    Private Sub kp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles kp.Click
        playMIDI(kp.Text, 127)
    End Sub

    Private Sub rp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rp.Click
        playMIDI(rp.Text, 127)
    End Sub

    Private Sub yp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles yp.Click
        playMIDI(yp.Text, 127)
    End Sub

    Private Sub bp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bp.Click
        playMIDI(bp.Text, 127)
    End Sub

    Private Sub gp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gp.Click
        playMIDI(gp.Text, 127)
    End Sub

    Private Sub yc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles yc.Click
        playMIDI(yc.Text, 127)
    End Sub


    Private Sub gc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gc.Click
        playMIDI(gc.Text, 127)
    End Sub

    Private Sub bc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bc.Click
        playMIDI(bc.Text, 127)
    End Sub

#End Region

    ''' <summary>
    ''' Writes note numbers into the pad controls' Text, so the next hit uses them at once. Presets
    ''' change only a few pads from the default; for example, preset 1 changes yp to 50, gp to 43
    ''' and gc to 57.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' Preset to Defaults and or Presets
        Select Case ComboBox1.SelectedIndex

            Case 0 '  Default

                kp.text = (36)
                rp.text = (38)
                yp.Text = (48)
                bp.text = (47)
                gp.Text = (41)
                yc.Text = (42)
                gc.Text = (49)
                bc.Text = (51)

            Case 1 ' Preset 1

                kp.text = (36)
                rp.text = (38)
                yp.text = (50)
                bp.text = (47)
                gp.text = (43)
                yc.text = (42)
                gc.text = (57)
                bc.text = (51)

            Case 2 ' Preset 2

                kp.text = (36)
                rp.text = (38)
                yp.text = (48)
                bp.text = (47)
                gp.text = (41)
                yc.text = (42)
                gc.text = (49)
                bc.text = (53)

            Case 3 ' Preset 3

                kp.text = (36)
                rp.text = (38)
                yp.text = (48)
                bp.text = (47)
                gp.text = (41)
                yc.text = (46)
                gc.text = (49)
                bc.text = (53)

            Case 4 ' Preset 4

                kp.text = (36)
                ' Preset 4 differs from the default only in rp, which is set to 40.
                rp.text = (40)
                yp.text = (48)
                bp.text = (47)
                gp.text = (41)
                yc.text = (42)
                gc.text = (49)
                bc.text = (51)
            Case 5 ' Preset 5

                ' Preset 5 changes gp to 43 and bc to 53 and keeps the other pads at their default
                ' values.
                kp.text = (36)
                rp.text = (38)
                yp.text = (48)
                bp.text = (47)
                gp.text = (43)
                yc.text = (42)
                gc.text = (49)
                bc.text = (53)
        End Select

    End Sub
End Class
