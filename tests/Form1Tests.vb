Imports System.Drawing
Imports System.IO
Imports System.Threading
Imports System.Windows.Forms
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives Form1 as a user does, with the kit and the MIDI ports of the winmm stand-in: the kit's
''' state is written to the WINMM_JOYSTICK file and what the ports receive is read from WINMM_MIDI_LOG.
''' </summary>
Public Class Form1Tests
    Implements IDisposable

    Private Const Yoke As String = "[Out To MIDI Yoke:  1] "
    ''' <summary>
    ''' Note box names in the order that the preset strings and the expected click messages below
    ''' list them.
    ''' </summary>
    Private Shared ReadOnly NoteBoxes As String() = {"kp", "rp", "yp", "bp", "gp", "yc", "gc", "bc"}
    Private ReadOnly kitFile As String = Path.GetTempFileName()
    Private ReadOnly logFile As String = Path.GetTempFileName()
    Private form As Form1

    Public Sub New()
        ' These variables are process-wide, so the assembly attribute turns off parallel tests;
        ' xUnit builds a new instance per test, so each test gets fresh files.
        Environment.SetEnvironmentVariable("WINMM_JOYSTICK", kitFile)
        Environment.SetEnvironmentVariable("WINMM_MIDI_LOG", logFile)
        Environment.SetEnvironmentVariable("WINMM_MIDI_OUT", "Synth;Out To MIDI Yoke:  1")
        ' The kit starts at rest: no buttons pressed and all seven axes zero.
        File.WriteAllText(kitFile, "0 0 0 0 0 0 0 0")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        form.Dispose()
        File.Delete(kitFile)
        File.Delete(logFile)
    End Sub

    Private Sub Open()
        ' Disposing the old form lets a second Open in the same test build a new form that reads
        ' the port list again.
        If form IsNot Nothing Then form.Dispose()
        form = New Form1()
        form.Show()
        Pump()
    End Sub

    Private Function Find(Of T As Control)(ByVal name As String) As T
        ' Searches nested controls too; indexing (0) throws if no control has the name.
        Return CType(form.Controls.Find(name, True)(0), T)
    End Function

    ''' <summary>Runs the message loop for a while, so that Timer1 ticks.</summary>
    Private Sub Pump()
        ' 150 ms of DoEvents gives Timer1 time to tick more than once; Sleep(1) keeps the loop
        ' from spinning.
        Dim stopAt = DateTime.Now.AddMilliseconds(150)
        While DateTime.Now < stopAt
            Application.DoEvents()
            Thread.Sleep(1)
        End While
    End Sub

    Private Sub ClickStart()
        Find(Of Button)("BtnStart").PerformClick()
    End Sub

    ''' <summary>Sets the kit's buttons and axes (x y z r u v pov), and lets the form poll it.</summary>
    Private Sub Press(ByVal buttons As Integer, Optional ByVal axes As String = "0 0 0 0 0 0 0")
        ' Uses the layout the constructor writes: button mask first, then the seven axes,
        ' separated by spaces.
        File.WriteAllText(kitFile, buttons & " " & axes)
        Pump()
    End Sub

    Private Function Sent() As String()
        Return File.ReadAllLines(logFile)
    End Function

    <Fact>
    Public Sub ListsPortsAndPreselectsTheYokeElseTheFirst()
        Open()
        Dim ports = Find(Of ListBox)("lstOut")
        Assert.Equal({"Synth", "Out To MIDI Yoke:  1"}, ports.Items.Cast(Of String)())
        Assert.Equal(1, ports.SelectedIndex)

        ' With one space the name no longer matches exactly, so the first port is preselected
        ' instead.
        Environment.SetEnvironmentVariable("WINMM_MIDI_OUT", "Synth;Out To MIDI Yoke: 1")
        Open()
        Assert.Equal(0, Find(Of ListBox)("lstOut").SelectedIndex)
    End Sub

    <Fact>
    Public Sub StartOpensTheSelectedPortAndStopClosesItAndStopsPolling()
        Open()
        Find(Of ListBox)("lstOut").SelectedIndex = 0
        ClickStart()
        Assert.Equal({"[Synth] open"}, Sent())
        ClickStart()
        Assert.Equal({"[Synth] open", "[Synth] close"}, Sent())
        Assert.Equal("Start", Find(Of Button)("BtnStart").Text)

        ' Label2 shows the x axis, so it stays "0" only because the timer has stopped polling.
        Press(0, "5 0 0 0 0 0 0")
        Assert.Equal("0", Find(Of Label)("Label2").Text)
    End Sub

    <Fact>
    Public Sub InputShowsTheKitsButtonsAndAxes()
        Open()
        ClickStart()
        ' Label1 shows the button mask, Label2 to Label7 the six axes and Label8 the pov.
        Press(2, "100 200 300 400 500 600 8")
        Assert.Equal({"2", "100", "200", "300", "400", "500", "600", "8"},
                     Enumerable.Range(1, 8).Select(Function(i) Find(Of Label)("Label" & i).Text))
    End Sub

    ''' <summary>
    ''' The second byte of each message is the box's default note in hex, for example gc's 49
    ''' becomes 31.
    ''' </summary>
    <Theory>
    <InlineData(1 + 32, "gc", "99 31 7F")>
    <InlineData(2 + 512, "rp", "99 26 7F")>
    <InlineData(16, "kp", "99 24 7F")>
    Public Sub HitSendsItsNoteOncePerPress(ByVal buttons As Integer, ByVal box As String, ByVal message As String)
        Open()
        ClickStart()
        Press(buttons)
        Assert.Equal(Color.Black, Find(Of TextBox)(box).BackColor)
        ' Pumping while the buttons stay held adds nothing, so only this release lets the next
        ' press send again; the log ends with exactly two messages.
        Press(0)
        Assert.Equal(Color.White, Find(Of TextBox)(box).BackColor)
        Press(buttons)
        Assert.Equal({Yoke & "open", Yoke & message, Yoke & message}, Sent())
    End Sub

    Private Class Clicker
        Inherits Control

        ''' <summary>
        ''' InvokeOnClick is protected on Control, so this subclass exposes it to raise a TextBox's
        ''' Click without a mouse.
        ''' </summary>
        Public Sub ClickOn(ByVal target As Control)
            InvokeOnClick(target, EventArgs.Empty)
        End Sub
    End Class

    <Fact>
    Public Sub ClickedNoteBoxPlaysItsNote()
        Open()
        ClickStart()
        ' yc's default is 42; sending 2C (44) shows a click sends the box's current text rather
        ' than the preset.
        Find(Of TextBox)("yc").Text = "44"
        Dim clicker As New Clicker()
        For Each name In NoteBoxes
            clicker.ClickOn(Find(Of TextBox)(name))
        Next
        ' Each message carries its box's number in hex, for example kp 36 becomes 24 and bc 51
        ' becomes 33.
        Assert.Equal({"open", "99 24 7F", "99 26 7F", "99 30 7F", "99 2F 7F", "99 29 7F", "99 2C 7F", "99 31 7F", "99 33 7F"},
                     Sent().Select(Function(line) line.Substring(Yoke.Length)))
    End Sub

    <Fact>
    Public Sub PickedDrumListLinePlaysItsNumberAndABlankLineNothing()
        Open()
        ClickStart()
        Dim notes = Find(Of ListBox)("ListBox1")
        ' The line's leading number 53 is sent as 35.
        notes.SelectedIndex = notes.Items.IndexOf("53 Ride Bell")
        ' Picking the blank line adds no log line.
        notes.SelectedIndex = notes.Items.IndexOf("")
        Assert.Equal({Yoke & "open", Yoke & "99 35 7F"}, Sent())
    End Sub

    <Fact>
    Public Sub PresetRewritesTheBoxesAndTheNextHitPlaysIt()
        Open()
        Dim presets = {"36 38 48 47 41 42 49 51", "36 38 50 47 43 42 57 51", "36 38 48 47 41 42 49 53",
                       "36 38 48 47 41 46 49 53", "36 40 48 47 41 42 49 51", "36 38 48 47 43 42 49 53"}
        Dim combo = Find(Of ComboBox)("ComboBox1")
        For i = 0 To presets.Length - 1
            combo.SelectedIndex = i
            Assert.Equal(presets(i), String.Join(" ", NoteBoxes.Select(Function(name) Find(Of TextBox)(name).Text)))
        Next

        combo.SelectedIndex = 1
        ClickStart()
        ' Preset 1 put 57 in gc, so the gc hit now sends 39.
        Press(1 + 32)
        Assert.Equal({Yoke & "open", Yoke & "99 39 7F"}, Sent())
    End Sub
End Class
