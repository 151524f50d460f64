<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.lstOut = New System.Windows.Forms.ListBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.BtnStart = New System.Windows.Forms.Button
        Me.ListBox1 = New System.Windows.Forms.ListBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.gc = New System.Windows.Forms.TextBox
        Me.bc = New System.Windows.Forms.TextBox
        Me.yc = New System.Windows.Forms.TextBox
        Me.gp = New System.Windows.Forms.TextBox
        Me.bp = New System.Windows.Forms.TextBox
        Me.yp = New System.Windows.Forms.TextBox
        Me.rp = New System.Windows.Forms.TextBox
        Me.kp = New System.Windows.Forms.TextBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.rpv = New System.Windows.Forms.TextBox
        Me.ypv = New System.Windows.Forms.TextBox
        Me.bpv = New System.Windows.Forms.TextBox
        Me.gpv = New System.Windows.Forms.TextBox
        Me.ycv = New System.Windows.Forms.TextBox
        Me.bcv = New System.Windows.Forms.TextBox
        Me.gcv = New System.Windows.Forms.TextBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Timer1
        '
        Me.Timer1.Interval = 10
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(59, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(13, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "0"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(8, 18)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(43, 13)
        Me.Label16.TabIndex = 8
        Me.Label16.Text = "Buttons"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(107, 153)
        Me.GroupBox1.TabIndex = 16
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Input"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(8, 130)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(29, 13)
        Me.Label9.TabIndex = 15
        Me.Label9.Text = "POV"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(8, 114)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(31, 13)
        Me.Label10.TabIndex = 14
        Me.Label10.Text = "Vpos"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(8, 98)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(32, 13)
        Me.Label11.TabIndex = 13
        Me.Label11.Text = "Upos"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(8, 82)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(32, 13)
        Me.Label12.TabIndex = 12
        Me.Label12.Text = "Rpos"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(8, 66)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(31, 13)
        Me.Label13.TabIndex = 11
        Me.Label13.Text = "Zpos"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(8, 50)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(31, 13)
        Me.Label14.TabIndex = 10
        Me.Label14.Text = "Ypos"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(8, 34)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(31, 13)
        Me.Label15.TabIndex = 9
        Me.Label15.Text = "Xpos"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(59, 130)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(13, 13)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "0"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(59, 114)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(13, 13)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "0"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(59, 98)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(13, 13)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "0"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(59, 82)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(13, 13)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "0"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(59, 66)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(13, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "0"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(59, 50)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(13, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "0"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(59, 34)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(13, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "0"
        '
        'lstOut
        '
        Me.lstOut.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.lstOut.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstOut.ForeColor = System.Drawing.Color.Black
        Me.lstOut.FormattingEnabled = True
        Me.lstOut.Location = New System.Drawing.Point(6, 17)
        Me.lstOut.Name = "lstOut"
        Me.lstOut.Size = New System.Drawing.Size(197, 130)
        Me.lstOut.TabIndex = 17
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.lstOut)
        Me.GroupBox2.Location = New System.Drawing.Point(125, 12)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(209, 153)
        Me.GroupBox2.TabIndex = 18
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "MIDI Output Device"
        '
        'BtnStart
        '
        Me.BtnStart.Location = New System.Drawing.Point(12, 171)
        Me.BtnStart.Name = "BtnStart"
        Me.BtnStart.Size = New System.Drawing.Size(322, 42)
        Me.BtnStart.TabIndex = 18
        Me.BtnStart.Text = "Start"
        Me.BtnStart.UseVisualStyleBackColor = True
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Items.AddRange(New Object() {"36 Bass Drum 1", "35 Bass Drum 2", "", "37 Side Stick", "38 Snare Drum 1", "40 Snare Drum 2", "", "50 High Tom 1", "48 High Tom 2", "", "47 Mid Tom 1", "45 Mid Tom 2", "", "43 Low Tom 1", "41 Low Tom 2", "", "42 Closed Hi-hat", "44 Pedal Hi-hat", "46 Open Hi-hat", "", "49 Crash Cymbal 1", "57 Crash Cymbal 2", "52 Chinese Cymbal", "55 Splash Cymbal", "", "51 Ride Cymbal 1", "59 Ride Cymbal 2", "53 Ride Bell", "", "39 Hand Clap", "54 Tambourine", "56 Cowbell", "58 Vibra Slap", "60 High Bongo", "61 Low Bongo", "62 Mute High Conga", "63 Open High Conga", "64 Low Conga", "65 High Timbale", "66 Low Timbale", "67 High Agogo", "68 Low Agogo", "69 Cabasa", "70 Maracas", "71 Short Whistle", "72 Long Whistle", "73 Short Guiro", "74 Long Guiro", "75 Claves", "76 High Wood Block", "77 Low Wood Block", "78 Mute Cuica", "79 Open Cuica", "80 Mute Triangle", "81 Open Triangle"})
        Me.ListBox1.Location = New System.Drawing.Point(6, 17)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(153, 446)
        Me.ListBox1.TabIndex = 53
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.ListBox1)
        Me.GroupBox3.Location = New System.Drawing.Point(340, 62)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(169, 472)
        Me.GroupBox3.TabIndex = 54
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "General Midi Drum Notes"
        '
        'gc
        '
        Me.gc.Location = New System.Drawing.Point(135, 242)
        Me.gc.Name = "gc"
        Me.gc.Size = New System.Drawing.Size(27, 20)
        Me.gc.TabIndex = 56
        Me.gc.Text = "49"
        '
        'bc
        '
        Me.bc.Location = New System.Drawing.Point(259, 258)
        Me.bc.Name = "bc"
        Me.bc.Size = New System.Drawing.Size(27, 20)
        Me.bc.TabIndex = 57
        Me.bc.Text = "51"
        '
        'yc
        '
        Me.yc.Location = New System.Drawing.Point(28, 305)
        Me.yc.Name = "yc"
        Me.yc.Size = New System.Drawing.Size(27, 20)
        Me.yc.TabIndex = 58
        Me.yc.Text = "42"
        '
        'gp
        '
        Me.gp.Location = New System.Drawing.Point(249, 351)
        Me.gp.Name = "gp"
        Me.gp.Size = New System.Drawing.Size(27, 20)
        Me.gp.TabIndex = 59
        Me.gp.Text = "41"
        '
        'bp
        '
        Me.bp.Location = New System.Drawing.Point(209, 304)
        Me.bp.Name = "bp"
        Me.bp.Size = New System.Drawing.Size(27, 20)
        Me.bp.TabIndex = 60
        Me.bp.Text = "47"
        '
        'yp
        '
        Me.yp.Location = New System.Drawing.Point(138, 309)
        Me.yp.Name = "yp"
        Me.yp.Size = New System.Drawing.Size(27, 20)
        Me.yp.TabIndex = 61
        Me.yp.Text = "48"
        '
        'rp
        '
        Me.rp.Location = New System.Drawing.Point(113, 368)
        Me.rp.Name = "rp"
        Me.rp.Size = New System.Drawing.Size(27, 20)
        Me.rp.TabIndex = 62
        Me.rp.Text = "38"
        '
        'kp
        '
        Me.kp.Location = New System.Drawing.Point(178, 451)
        Me.kp.Name = "kp"
        Me.kp.Size = New System.Drawing.Size(27, 20)
        Me.kp.TabIndex = 63
        Me.kp.Text = "36"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.ComboBox1)
        Me.GroupBox4.Location = New System.Drawing.Point(342, 12)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(164, 47)
        Me.GroupBox4.TabIndex = 64
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Notes Presets"
        '
        'ComboBox1
        '
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {"Default", "Preset 1", "Preset 2", "Preset 3", "Preset 4", "Preset 5"})
        Me.ComboBox1.Location = New System.Drawing.Point(4, 18)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(153, 21)
        Me.ComboBox1.TabIndex = 0
        Me.ComboBox1.Text = "Default"
        '
        'rpv
        '
        Me.rpv.Location = New System.Drawing.Point(113, 391)
        Me.rpv.Name = "rpv"
        Me.rpv.Size = New System.Drawing.Size(27, 20)
        Me.rpv.TabIndex = 71
        Me.rpv.Text = "0"
        Me.rpv.Visible = False
        '
        'ypv
        '
        Me.ypv.Location = New System.Drawing.Point(138, 332)
        Me.ypv.Name = "ypv"
        Me.ypv.Size = New System.Drawing.Size(27, 20)
        Me.ypv.TabIndex = 70
        Me.ypv.Text = "0"
        Me.ypv.Visible = False
        '
        'bpv
        '
        Me.bpv.Location = New System.Drawing.Point(209, 327)
        Me.bpv.Name = "bpv"
        Me.bpv.Size = New System.Drawing.Size(27, 20)
        Me.bpv.TabIndex = 69
        Me.bpv.Text = "0"
        Me.bpv.Visible = False
        '
        'gpv
        '
        Me.gpv.Location = New System.Drawing.Point(249, 374)
        Me.gpv.Name = "gpv"
        Me.gpv.Size = New System.Drawing.Size(27, 20)
        Me.gpv.TabIndex = 68
        Me.gpv.Text = "0"
        Me.gpv.Visible = False
        '
        'ycv
        '
        Me.ycv.Location = New System.Drawing.Point(28, 328)
        Me.ycv.Name = "ycv"
        Me.ycv.Size = New System.Drawing.Size(27, 20)
        Me.ycv.TabIndex = 67
        Me.ycv.Text = "0"
        Me.ycv.Visible = False
        '
        'bcv
        '
        Me.bcv.Location = New System.Drawing.Point(259, 281)
        Me.bcv.Name = "bcv"
        Me.bcv.Size = New System.Drawing.Size(27, 20)
        Me.bcv.TabIndex = 66
        Me.bcv.Text = "0"
        Me.bcv.Visible = False
        '
        'gcv
        '
        Me.gcv.Location = New System.Drawing.Point(135, 265)
        Me.gcv.Name = "gcv"
        Me.gcv.Size = New System.Drawing.Size(27, 20)
        Me.gcv.TabIndex = 65
        Me.gcv.Text = "0"
        Me.gcv.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.RockBand2Drums
        Me.PictureBox1.Location = New System.Drawing.Point(12, 219)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(322, 314)
        Me.PictureBox1.TabIndex = 55
        Me.PictureBox1.TabStop = False
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(518, 545)
        Me.Controls.Add(Me.rpv)
        Me.Controls.Add(Me.ypv)
        Me.Controls.Add(Me.bpv)
        Me.Controls.Add(Me.gpv)
        Me.Controls.Add(Me.ycv)
        Me.Controls.Add(Me.bcv)
        Me.Controls.Add(Me.gcv)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.kp)
        Me.Controls.Add(Me.rp)
        Me.Controls.Add(Me.yp)
        Me.Controls.Add(Me.bp)
        Me.Controls.Add(Me.gp)
        Me.Controls.Add(Me.yc)
        Me.Controls.Add(Me.bc)
        Me.Controls.Add(Me.gc)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.BtnStart)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "Form1"
        Me.Text = "XBOX360 ION Drum Rocker to PC MIDI Cable"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lstOut As System.Windows.Forms.ListBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents BtnStart As System.Windows.Forms.Button
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents gc As System.Windows.Forms.TextBox
    Friend WithEvents bc As System.Windows.Forms.TextBox
    Friend WithEvents yc As System.Windows.Forms.TextBox
    Friend WithEvents gp As System.Windows.Forms.TextBox
    Friend WithEvents bp As System.Windows.Forms.TextBox
    Friend WithEvents yp As System.Windows.Forms.TextBox
    Friend WithEvents rp As System.Windows.Forms.TextBox
    Friend WithEvents kp As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents rpv As System.Windows.Forms.TextBox
    Friend WithEvents ypv As System.Windows.Forms.TextBox
    Friend WithEvents bpv As System.Windows.Forms.TextBox
    Friend WithEvents gpv As System.Windows.Forms.TextBox
    Friend WithEvents ycv As System.Windows.Forms.TextBox
    Friend WithEvents bcv As System.Windows.Forms.TextBox
    Friend WithEvents gcv As System.Windows.Forms.TextBox

End Class
