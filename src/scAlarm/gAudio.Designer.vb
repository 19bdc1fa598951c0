<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class gAudio
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.P_1 = New System.Windows.Forms.TextBox
        Me.L_1 = New System.Windows.Forms.Label
        Me.P_0p = New System.Windows.Forms.Panel
        Me.P_0b = New System.Windows.Forms.RadioButton
        Me.P_0a = New System.Windows.Forms.RadioButton
        Me.L_0 = New System.Windows.Forms.Label
        Me.P_3 = New System.Windows.Forms.TextBox
        Me.L_3 = New System.Windows.Forms.Label
        Me.P_2p = New System.Windows.Forms.Panel
        Me.P_2b = New System.Windows.Forms.RadioButton
        Me.P_2a = New System.Windows.Forms.RadioButton
        Me.L_2 = New System.Windows.Forms.Label
        Me.P_5 = New System.Windows.Forms.TextBox
        Me.L_5 = New System.Windows.Forms.Label
        Me.P_4p = New System.Windows.Forms.Panel
        Me.P_4b = New System.Windows.Forms.RadioButton
        Me.P_4a = New System.Windows.Forms.RadioButton
        Me.L_4 = New System.Windows.Forms.Label
        Me.FileBrowse = New System.Windows.Forms.OpenFileDialog
        Me.P_1_play = New System.Windows.Forms.Label
        Me.P_3_play = New System.Windows.Forms.Label
        Me.P_5_play = New System.Windows.Forms.Label
        Me.P_0p.SuspendLayout()
        Me.P_2p.SuspendLayout()
        Me.P_4p.SuspendLayout()
        Me.SuspendLayout()
        '
        'P_1
        '
        Me.P_1.BackColor = System.Drawing.SystemColors.Window
        Me.P_1.Enabled = False
        Me.P_1.Location = New System.Drawing.Point(174, 25)
        Me.P_1.Margin = New System.Windows.Forms.Padding(0)
        Me.P_1.MaxLength = 20
        Me.P_1.Name = "P_1"
        Me.P_1.ReadOnly = True
        Me.P_1.Size = New System.Drawing.Size(151, 20)
        Me.P_1.TabIndex = 1
        '
        'L_1
        '
        Me.L_1.BackColor = System.Drawing.Color.Transparent
        Me.L_1.Enabled = False
        Me.L_1.Location = New System.Drawing.Point(10, 25)
        Me.L_1.Margin = New System.Windows.Forms.Padding(0)
        Me.L_1.Name = "L_1"
        Me.L_1.Size = New System.Drawing.Size(160, 20)
        Me.L_1.TabIndex = 1
        Me.L_1.Text = "Custom A-class audio file"
        Me.L_1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'P_0p
        '
        Me.P_0p.Controls.Add(Me.P_0b)
        Me.P_0p.Controls.Add(Me.P_0a)
        Me.P_0p.Location = New System.Drawing.Point(174, 0)
        Me.P_0p.Name = "P_0p"
        Me.P_0p.Size = New System.Drawing.Size(175, 20)
        Me.P_0p.TabIndex = 0
        '
        'P_0b
        '
        Me.P_0b.Checked = True
        Me.P_0b.Location = New System.Drawing.Point(80, 0)
        Me.P_0b.Margin = New System.Windows.Forms.Padding(0)
        Me.P_0b.Name = "P_0b"
        Me.P_0b.Size = New System.Drawing.Size(80, 20)
        Me.P_0b.TabIndex = 0
        Me.P_0b.TabStop = True
        Me.P_0b.Text = "Standard"
        Me.P_0b.UseVisualStyleBackColor = True
        '
        'P_0a
        '
        Me.P_0a.Location = New System.Drawing.Point(0, 0)
        Me.P_0a.Margin = New System.Windows.Forms.Padding(0)
        Me.P_0a.Name = "P_0a"
        Me.P_0a.Size = New System.Drawing.Size(80, 20)
        Me.P_0a.TabIndex = 0
        Me.P_0a.Text = "Custom"
        Me.P_0a.UseVisualStyleBackColor = True
        '
        'L_0
        '
        Me.L_0.BackColor = System.Drawing.Color.Transparent
        Me.L_0.Location = New System.Drawing.Point(0, 0)
        Me.L_0.Margin = New System.Windows.Forms.Padding(0)
        Me.L_0.Name = "L_0"
        Me.L_0.Size = New System.Drawing.Size(170, 20)
        Me.L_0.TabIndex = 0
        Me.L_0.Text = "A-class audio"
        Me.L_0.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'P_3
        '
        Me.P_3.BackColor = System.Drawing.SystemColors.Window
        Me.P_3.Enabled = False
        Me.P_3.Location = New System.Drawing.Point(174, 75)
        Me.P_3.Margin = New System.Windows.Forms.Padding(0)
        Me.P_3.MaxLength = 20
        Me.P_3.Name = "P_3"
        Me.P_3.ReadOnly = True
        Me.P_3.Size = New System.Drawing.Size(151, 20)
        Me.P_3.TabIndex = 3
        '
        'L_3
        '
        Me.L_3.BackColor = System.Drawing.Color.Transparent
        Me.L_3.Enabled = False
        Me.L_3.Location = New System.Drawing.Point(10, 75)
        Me.L_3.Margin = New System.Windows.Forms.Padding(0)
        Me.L_3.Name = "L_3"
        Me.L_3.Size = New System.Drawing.Size(160, 20)
        Me.L_3.TabIndex = 3
        Me.L_3.Text = "Custom B-class audio file"
        Me.L_3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'P_2p
        '
        Me.P_2p.Controls.Add(Me.P_2b)
        Me.P_2p.Controls.Add(Me.P_2a)
        Me.P_2p.Location = New System.Drawing.Point(174, 50)
        Me.P_2p.Name = "P_2p"
        Me.P_2p.Size = New System.Drawing.Size(175, 20)
        Me.P_2p.TabIndex = 2
        '
        'P_2b
        '
        Me.P_2b.Checked = True
        Me.P_2b.Location = New System.Drawing.Point(80, 0)
        Me.P_2b.Margin = New System.Windows.Forms.Padding(0)
        Me.P_2b.Name = "P_2b"
        Me.P_2b.Size = New System.Drawing.Size(80, 20)
        Me.P_2b.TabIndex = 2
        Me.P_2b.TabStop = True
        Me.P_2b.Text = "Standard"
        Me.P_2b.UseVisualStyleBackColor = True
        '
        'P_2a
        '
        Me.P_2a.Location = New System.Drawing.Point(0, 0)
        Me.P_2a.Margin = New System.Windows.Forms.Padding(0)
        Me.P_2a.Name = "P_2a"
        Me.P_2a.Size = New System.Drawing.Size(80, 20)
        Me.P_2a.TabIndex = 2
        Me.P_2a.Text = "Custom"
        Me.P_2a.UseVisualStyleBackColor = True
        '
        'L_2
        '
        Me.L_2.BackColor = System.Drawing.Color.Transparent
        Me.L_2.Location = New System.Drawing.Point(0, 50)
        Me.L_2.Margin = New System.Windows.Forms.Padding(0)
        Me.L_2.Name = "L_2"
        Me.L_2.Size = New System.Drawing.Size(170, 20)
        Me.L_2.TabIndex = 2
        Me.L_2.Text = "B-class audio"
        Me.L_2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'P_5
        '
        Me.P_5.BackColor = System.Drawing.SystemColors.Window
        Me.P_5.Enabled = False
        Me.P_5.Location = New System.Drawing.Point(174, 125)
        Me.P_5.Margin = New System.Windows.Forms.Padding(0)
        Me.P_5.MaxLength = 20
        Me.P_5.Name = "P_5"
        Me.P_5.ReadOnly = True
        Me.P_5.Size = New System.Drawing.Size(151, 20)
        Me.P_5.TabIndex = 5
        '
        'L_5
        '
        Me.L_5.BackColor = System.Drawing.Color.Transparent
        Me.L_5.Enabled = False
        Me.L_5.Location = New System.Drawing.Point(10, 125)
        Me.L_5.Margin = New System.Windows.Forms.Padding(0)
        Me.L_5.Name = "L_5"
        Me.L_5.Size = New System.Drawing.Size(160, 20)
        Me.L_5.TabIndex = 5
        Me.L_5.Text = "Custom C-class audio file"
        Me.L_5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'P_4p
        '
        Me.P_4p.Controls.Add(Me.P_4b)
        Me.P_4p.Controls.Add(Me.P_4a)
        Me.P_4p.Location = New System.Drawing.Point(174, 100)
        Me.P_4p.Name = "P_4p"
        Me.P_4p.Size = New System.Drawing.Size(175, 20)
        Me.P_4p.TabIndex = 4
        '
        'P_4b
        '
        Me.P_4b.Checked = True
        Me.P_4b.Location = New System.Drawing.Point(80, 0)
        Me.P_4b.Margin = New System.Windows.Forms.Padding(0)
        Me.P_4b.Name = "P_4b"
        Me.P_4b.Size = New System.Drawing.Size(80, 20)
        Me.P_4b.TabIndex = 4
        Me.P_4b.TabStop = True
        Me.P_4b.Text = "Standard"
        Me.P_4b.UseVisualStyleBackColor = True
        '
        'P_4a
        '
        Me.P_4a.Location = New System.Drawing.Point(0, 0)
        Me.P_4a.Margin = New System.Windows.Forms.Padding(0)
        Me.P_4a.Name = "P_4a"
        Me.P_4a.Size = New System.Drawing.Size(80, 20)
        Me.P_4a.TabIndex = 4
        Me.P_4a.Text = "Custom"
        Me.P_4a.UseVisualStyleBackColor = True
        '
        'L_4
        '
        Me.L_4.BackColor = System.Drawing.Color.Transparent
        Me.L_4.Location = New System.Drawing.Point(0, 100)
        Me.L_4.Margin = New System.Windows.Forms.Padding(0)
        Me.L_4.Name = "L_4"
        Me.L_4.Size = New System.Drawing.Size(170, 20)
        Me.L_4.TabIndex = 4
        Me.L_4.Text = "C-class audio"
        Me.L_4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FileBrowse
        '
        Me.FileBrowse.DefaultExt = "wav"
        Me.FileBrowse.Filter = "Ljud (*.wav)|*.wav"
        Me.FileBrowse.Title = "Audio file"
        '
        'P_1_play
        '
        Me.P_1_play.BackColor = System.Drawing.Color.Transparent
        Me.P_1_play.Image = Global.scAlarm.My.Resources.Resources.Icon_play_small
        Me.P_1_play.Location = New System.Drawing.Point(327, 24)
        Me.P_1_play.Margin = New System.Windows.Forms.Padding(0)
        Me.P_1_play.Name = "P_1_play"
        Me.P_1_play.Size = New System.Drawing.Size(22, 22)
        Me.P_1_play.TabIndex = 1
        Me.P_1_play.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'P_3_play
        '
        Me.P_3_play.BackColor = System.Drawing.Color.Transparent
        Me.P_3_play.Image = Global.scAlarm.My.Resources.Resources.Icon_play_small
        Me.P_3_play.Location = New System.Drawing.Point(327, 74)
        Me.P_3_play.Margin = New System.Windows.Forms.Padding(0)
        Me.P_3_play.Name = "P_3_play"
        Me.P_3_play.Size = New System.Drawing.Size(22, 22)
        Me.P_3_play.TabIndex = 3
        Me.P_3_play.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'P_5_play
        '
        Me.P_5_play.BackColor = System.Drawing.Color.Transparent
        Me.P_5_play.Image = Global.scAlarm.My.Resources.Resources.Icon_play_small
        Me.P_5_play.Location = New System.Drawing.Point(327, 124)
        Me.P_5_play.Margin = New System.Windows.Forms.Padding(0)
        Me.P_5_play.Name = "P_5_play"
        Me.P_5_play.Size = New System.Drawing.Size(22, 22)
        Me.P_5_play.TabIndex = 5
        Me.P_5_play.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'gAudio
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.P_5_play)
        Me.Controls.Add(Me.P_3_play)
        Me.Controls.Add(Me.P_1_play)
        Me.Controls.Add(Me.P_5)
        Me.Controls.Add(Me.L_5)
        Me.Controls.Add(Me.P_4p)
        Me.Controls.Add(Me.L_4)
        Me.Controls.Add(Me.P_3)
        Me.Controls.Add(Me.L_3)
        Me.Controls.Add(Me.P_2p)
        Me.Controls.Add(Me.L_2)
        Me.Controls.Add(Me.P_1)
        Me.Controls.Add(Me.L_1)
        Me.Controls.Add(Me.P_0p)
        Me.Controls.Add(Me.L_0)
        Me.Margin = New System.Windows.Forms.Padding(0)
        Me.Name = "gAudio"
        Me.Size = New System.Drawing.Size(369, 375)
        Me.P_0p.ResumeLayout(False)
        Me.P_2p.ResumeLayout(False)
        Me.P_4p.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents P_1 As System.Windows.Forms.TextBox
    Friend WithEvents L_1 As System.Windows.Forms.Label
    Friend WithEvents P_0p As System.Windows.Forms.Panel
    Friend WithEvents P_0b As System.Windows.Forms.RadioButton
    Friend WithEvents P_0a As System.Windows.Forms.RadioButton
    Friend WithEvents L_0 As System.Windows.Forms.Label
    Friend WithEvents P_3 As System.Windows.Forms.TextBox
    Friend WithEvents L_3 As System.Windows.Forms.Label
    Friend WithEvents P_2p As System.Windows.Forms.Panel
    Friend WithEvents P_2b As System.Windows.Forms.RadioButton
    Friend WithEvents P_2a As System.Windows.Forms.RadioButton
    Friend WithEvents L_2 As System.Windows.Forms.Label
    Friend WithEvents P_5 As System.Windows.Forms.TextBox
    Friend WithEvents L_5 As System.Windows.Forms.Label
    Friend WithEvents P_4p As System.Windows.Forms.Panel
    Friend WithEvents P_4b As System.Windows.Forms.RadioButton
    Friend WithEvents P_4a As System.Windows.Forms.RadioButton
    Friend WithEvents L_4 As System.Windows.Forms.Label
    Friend WithEvents FileBrowse As System.Windows.Forms.OpenFileDialog
    Friend WithEvents P_1_play As System.Windows.Forms.Label
    Friend WithEvents P_3_play As System.Windows.Forms.Label
    Friend WithEvents P_5_play As System.Windows.Forms.Label

End Class
