<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class gMeter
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
        Me.P_3 = New System.Windows.Forms.ComboBox()
        Me.L_3 = New System.Windows.Forms.Label()
        Me.P_2 = New System.Windows.Forms.TextBox()
        Me.L_2 = New System.Windows.Forms.Label()
        Me.P_1 = New System.Windows.Forms.TextBox()
        Me.L_1 = New System.Windows.Forms.Label()
        Me.P_0p = New System.Windows.Forms.Panel()
        Me.P_0b = New System.Windows.Forms.RadioButton()
        Me.P_0a = New System.Windows.Forms.RadioButton()
        Me.L_0 = New System.Windows.Forms.Label()
        Me.P_5 = New System.Windows.Forms.ComboBox()
        Me.L_5 = New System.Windows.Forms.Label()
        Me.P_4 = New System.Windows.Forms.TextBox()
        Me.L_4 = New System.Windows.Forms.Label()
        Me.P_6 = New System.Windows.Forms.TextBox()
        Me.L_6 = New System.Windows.Forms.Label()
        Me.B_IO_1 = New System.Windows.Forms.Label()
        Me.B_IO_2 = New System.Windows.Forms.Label()
        Me.B_IO_3 = New System.Windows.Forms.Label()
        Me.L_7 = New System.Windows.Forms.Label()
        Me.L_8 = New System.Windows.Forms.Label()
        Me.P_7 = New System.Windows.Forms.NumericUpDown()
        Me.L_7b = New System.Windows.Forms.Label()
        Me.P_8 = New System.Windows.Forms.NumericUpDown()
        Me.L_8b = New System.Windows.Forms.Label()
        Me.P_0p.SuspendLayout()
        CType(Me.P_7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P_8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'P_3
        '
        Me.P_3.BackColor = System.Drawing.SystemColors.Window
        Me.P_3.Enabled = False
        Me.P_3.FormattingEnabled = True
        Me.P_3.Items.AddRange(New Object() {"DPT 7.001 (2 byte)", "DPT 12.001 (4 byte)", "DPT 14.056 (4 byte)"})
        Me.P_3.Location = New System.Drawing.Point(174, 75)
        Me.P_3.Margin = New System.Windows.Forms.Padding(0)
        Me.P_3.MaxDropDownItems = 6
        Me.P_3.Name = "P_3"
        Me.P_3.Size = New System.Drawing.Size(175, 21)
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
        Me.L_3.Text = "DPT (energy)"
        Me.L_3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'P_2
        '
        Me.P_2.BackColor = System.Drawing.SystemColors.Window
        Me.P_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.P_2.Enabled = False
        Me.P_2.Location = New System.Drawing.Point(174, 50)
        Me.P_2.Margin = New System.Windows.Forms.Padding(0)
        Me.P_2.MaxLength = 100
        Me.P_2.Name = "P_2"
        Me.P_2.ReadOnly = True
        Me.P_2.Size = New System.Drawing.Size(175, 20)
        Me.P_2.TabIndex = 2
        '
        'L_2
        '
        Me.L_2.BackColor = System.Drawing.Color.Transparent
        Me.L_2.Enabled = False
        Me.L_2.Location = New System.Drawing.Point(0, 50)
        Me.L_2.Margin = New System.Windows.Forms.Padding(0)
        Me.L_2.Name = "L_2"
        Me.L_2.Size = New System.Drawing.Size(170, 20)
        Me.L_2.TabIndex = 2
        Me.L_2.Text = "Energy address"
        Me.L_2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'P_1
        '
        Me.P_1.Enabled = False
        Me.P_1.Location = New System.Drawing.Point(174, 25)
        Me.P_1.Margin = New System.Windows.Forms.Padding(0)
        Me.P_1.MaxLength = 15
        Me.P_1.Name = "P_1"
        Me.P_1.Size = New System.Drawing.Size(175, 20)
        Me.P_1.TabIndex = 1
        '
        'L_1
        '
        Me.L_1.BackColor = System.Drawing.Color.Transparent
        Me.L_1.Enabled = False
        Me.L_1.Location = New System.Drawing.Point(0, 25)
        Me.L_1.Margin = New System.Windows.Forms.Padding(0)
        Me.L_1.Name = "L_1"
        Me.L_1.Size = New System.Drawing.Size(170, 20)
        Me.L_1.TabIndex = 1
        Me.L_1.Text = "Name"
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
        Me.P_0b.Text = "No"
        Me.P_0b.UseVisualStyleBackColor = True
        '
        'P_0a
        '
        Me.P_0a.Location = New System.Drawing.Point(0, 0)
        Me.P_0a.Margin = New System.Windows.Forms.Padding(0)
        Me.P_0a.Name = "P_0a"
        Me.P_0a.Size = New System.Drawing.Size(80, 20)
        Me.P_0a.TabIndex = 0
        Me.P_0a.Text = "Yes"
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
        Me.L_0.Text = "Enabled"
        Me.L_0.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'P_5
        '
        Me.P_5.BackColor = System.Drawing.SystemColors.Window
        Me.P_5.Enabled = False
        Me.P_5.FormattingEnabled = True
        Me.P_5.Items.AddRange(New Object() {"DPT 7.001 (2 byte)", "DPT 12.001 (4 byte)", "DPT 14.056 (4 byte)"})
        Me.P_5.Location = New System.Drawing.Point(174, 125)
        Me.P_5.Margin = New System.Windows.Forms.Padding(0)
        Me.P_5.MaxDropDownItems = 6
        Me.P_5.Name = "P_5"
        Me.P_5.Size = New System.Drawing.Size(175, 21)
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
        Me.L_5.Text = "DPT (power)"
        Me.L_5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'P_4
        '
        Me.P_4.BackColor = System.Drawing.SystemColors.Window
        Me.P_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.P_4.Enabled = False
        Me.P_4.Location = New System.Drawing.Point(174, 100)
        Me.P_4.Margin = New System.Windows.Forms.Padding(0)
        Me.P_4.MaxLength = 100
        Me.P_4.Name = "P_4"
        Me.P_4.ReadOnly = True
        Me.P_4.Size = New System.Drawing.Size(175, 20)
        Me.P_4.TabIndex = 4
        '
        'L_4
        '
        Me.L_4.BackColor = System.Drawing.Color.Transparent
        Me.L_4.Enabled = False
        Me.L_4.Location = New System.Drawing.Point(0, 100)
        Me.L_4.Margin = New System.Windows.Forms.Padding(0)
        Me.L_4.Name = "L_4"
        Me.L_4.Size = New System.Drawing.Size(170, 20)
        Me.L_4.TabIndex = 4
        Me.L_4.Text = "Power address"
        Me.L_4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'P_6
        '
        Me.P_6.BackColor = System.Drawing.SystemColors.Window
        Me.P_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.P_6.Enabled = False
        Me.P_6.Location = New System.Drawing.Point(174, 150)
        Me.P_6.Margin = New System.Windows.Forms.Padding(0)
        Me.P_6.MaxLength = 100
        Me.P_6.Name = "P_6"
        Me.P_6.ReadOnly = True
        Me.P_6.Size = New System.Drawing.Size(175, 20)
        Me.P_6.TabIndex = 6
        '
        'L_6
        '
        Me.L_6.BackColor = System.Drawing.Color.Transparent
        Me.L_6.Enabled = False
        Me.L_6.Location = New System.Drawing.Point(0, 150)
        Me.L_6.Margin = New System.Windows.Forms.Padding(0)
        Me.L_6.Name = "L_6"
        Me.L_6.Size = New System.Drawing.Size(170, 20)
        Me.L_6.TabIndex = 6
        Me.L_6.Text = "Error address (1 bit)"
        Me.L_6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'B_IO_1
        '
        Me.B_IO_1.BackColor = System.Drawing.Color.Transparent
        Me.B_IO_1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_IO_1.ForeColor = System.Drawing.Color.Black
        Me.B_IO_1.Image = My.Resources.Resources.Icon_objectI_small
        Me.B_IO_1.Location = New System.Drawing.Point(349, 50)
        Me.B_IO_1.Name = "B_IO_1"
        Me.B_IO_1.Size = New System.Drawing.Size(20, 20)
        Me.B_IO_1.TabIndex = 11
        Me.B_IO_1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'B_IO_2
        '
        Me.B_IO_2.BackColor = System.Drawing.Color.Transparent
        Me.B_IO_2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_IO_2.ForeColor = System.Drawing.Color.Black
        Me.B_IO_2.Image = My.Resources.Resources.Icon_objectI_small
        Me.B_IO_2.Location = New System.Drawing.Point(349, 100)
        Me.B_IO_2.Name = "B_IO_2"
        Me.B_IO_2.Size = New System.Drawing.Size(20, 20)
        Me.B_IO_2.TabIndex = 12
        Me.B_IO_2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'B_IO_3
        '
        Me.B_IO_3.BackColor = System.Drawing.Color.Transparent
        Me.B_IO_3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_IO_3.ForeColor = System.Drawing.Color.Black
        Me.B_IO_3.Image = My.Resources.Resources.Icon_objectI_small
        Me.B_IO_3.Location = New System.Drawing.Point(349, 150)
        Me.B_IO_3.Name = "B_IO_3"
        Me.B_IO_3.Size = New System.Drawing.Size(20, 20)
        Me.B_IO_3.TabIndex = 13
        Me.B_IO_3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'L_7
        '
        Me.L_7.BackColor = System.Drawing.Color.Transparent
        Me.L_7.Enabled = False
        Me.L_7.Location = New System.Drawing.Point(0, 175)
        Me.L_7.Margin = New System.Windows.Forms.Padding(0)
        Me.L_7.Name = "L_7"
        Me.L_7.Size = New System.Drawing.Size(170, 20)
        Me.L_7.TabIndex = 14
        Me.L_7.Text = "Value bar green"
        Me.L_7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'L_8
        '
        Me.L_8.BackColor = System.Drawing.Color.Transparent
        Me.L_8.Enabled = False
        Me.L_8.Location = New System.Drawing.Point(0, 200)
        Me.L_8.Margin = New System.Windows.Forms.Padding(0)
        Me.L_8.Name = "L_8"
        Me.L_8.Size = New System.Drawing.Size(170, 20)
        Me.L_8.TabIndex = 15
        Me.L_8.Text = "Value bar red"
        Me.L_8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'P_7
        '
        Me.P_7.Location = New System.Drawing.Point(174, 175)
        Me.P_7.Margin = New System.Windows.Forms.Padding(0)
        Me.P_7.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.P_7.Name = "P_7"
        Me.P_7.Size = New System.Drawing.Size(60, 20)
        Me.P_7.TabIndex = 16
        '
        'L_7b
        '
        Me.L_7b.BackColor = System.Drawing.Color.Transparent
        Me.L_7b.Location = New System.Drawing.Point(239, 175)
        Me.L_7b.Margin = New System.Windows.Forms.Padding(0)
        Me.L_7b.Name = "L_7b"
        Me.L_7b.Size = New System.Drawing.Size(110, 20)
        Me.L_7b.TabIndex = 17
        Me.L_7b.Text = "(W)"
        Me.L_7b.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'P_8
        '
        Me.P_8.Location = New System.Drawing.Point(174, 200)
        Me.P_8.Margin = New System.Windows.Forms.Padding(0)
        Me.P_8.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.P_8.Name = "P_8"
        Me.P_8.Size = New System.Drawing.Size(60, 20)
        Me.P_8.TabIndex = 18
        Me.P_8.Value = New Decimal(New Integer() {10000, 0, 0, 0})
        '
        'L_8b
        '
        Me.L_8b.BackColor = System.Drawing.Color.Transparent
        Me.L_8b.Location = New System.Drawing.Point(239, 200)
        Me.L_8b.Margin = New System.Windows.Forms.Padding(0)
        Me.L_8b.Name = "L_8b"
        Me.L_8b.Size = New System.Drawing.Size(110, 20)
        Me.L_8b.TabIndex = 19
        Me.L_8b.Text = "(W)"
        Me.L_8b.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'gMeter
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.L_8b)
        Me.Controls.Add(Me.P_8)
        Me.Controls.Add(Me.L_7b)
        Me.Controls.Add(Me.P_7)
        Me.Controls.Add(Me.L_8)
        Me.Controls.Add(Me.L_7)
        Me.Controls.Add(Me.B_IO_3)
        Me.Controls.Add(Me.B_IO_2)
        Me.Controls.Add(Me.B_IO_1)
        Me.Controls.Add(Me.P_6)
        Me.Controls.Add(Me.L_6)
        Me.Controls.Add(Me.P_5)
        Me.Controls.Add(Me.L_5)
        Me.Controls.Add(Me.P_4)
        Me.Controls.Add(Me.L_4)
        Me.Controls.Add(Me.P_3)
        Me.Controls.Add(Me.L_3)
        Me.Controls.Add(Me.P_2)
        Me.Controls.Add(Me.L_2)
        Me.Controls.Add(Me.P_1)
        Me.Controls.Add(Me.L_1)
        Me.Controls.Add(Me.P_0p)
        Me.Controls.Add(Me.L_0)
        Me.Margin = New System.Windows.Forms.Padding(0)
        Me.Name = "gMeter"
        Me.Size = New System.Drawing.Size(369, 375)
        Me.P_0p.ResumeLayout(False)
        CType(Me.P_7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P_8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents P_3 As System.Windows.Forms.ComboBox
    Friend WithEvents L_3 As System.Windows.Forms.Label
    Friend WithEvents P_2 As System.Windows.Forms.TextBox
    Friend WithEvents L_2 As System.Windows.Forms.Label
    Friend WithEvents P_1 As System.Windows.Forms.TextBox
    Friend WithEvents L_1 As System.Windows.Forms.Label
    Friend WithEvents P_0p As System.Windows.Forms.Panel
    Friend WithEvents P_0b As System.Windows.Forms.RadioButton
    Friend WithEvents P_0a As System.Windows.Forms.RadioButton
    Friend WithEvents L_0 As System.Windows.Forms.Label
    Friend WithEvents P_5 As System.Windows.Forms.ComboBox
    Friend WithEvents L_5 As System.Windows.Forms.Label
    Friend WithEvents P_4 As System.Windows.Forms.TextBox
    Friend WithEvents L_4 As System.Windows.Forms.Label
    Friend WithEvents P_6 As System.Windows.Forms.TextBox
    Friend WithEvents L_6 As System.Windows.Forms.Label
    Friend WithEvents B_IO_1 As System.Windows.Forms.Label
    Friend WithEvents B_IO_2 As System.Windows.Forms.Label
    Friend WithEvents B_IO_3 As System.Windows.Forms.Label
    Friend WithEvents L_7 As System.Windows.Forms.Label
    Friend WithEvents L_8 As System.Windows.Forms.Label
    Friend WithEvents P_7 As System.Windows.Forms.NumericUpDown
    Friend WithEvents L_7b As System.Windows.Forms.Label
    Friend WithEvents P_8 As System.Windows.Forms.NumericUpDown
    Friend WithEvents L_8b As System.Windows.Forms.Label

End Class
