<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class gAlarm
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
        Me.L_3 = New System.Windows.Forms.Label()
        Me.P_1 = New System.Windows.Forms.TextBox()
        Me.L_1 = New System.Windows.Forms.Label()
        Me.P_0p = New System.Windows.Forms.Panel()
        Me.P_0b = New System.Windows.Forms.RadioButton()
        Me.P_0a = New System.Windows.Forms.RadioButton()
        Me.L_0 = New System.Windows.Forms.Label()
        Me.P_3 = New System.Windows.Forms.TextBox()
        Me.L_2 = New System.Windows.Forms.Label()
        Me.L_4 = New System.Windows.Forms.Label()
        Me.L_5 = New System.Windows.Forms.Label()
        Me.L_6 = New System.Windows.Forms.Label()
        Me.L_7 = New System.Windows.Forms.Label()
        Me.L_8 = New System.Windows.Forms.Label()
        Me.L_9 = New System.Windows.Forms.Label()
        Me.L_13 = New System.Windows.Forms.Label()
        Me.L_12 = New System.Windows.Forms.Label()
        Me.L_11 = New System.Windows.Forms.Label()
        Me.L_10 = New System.Windows.Forms.Label()
        Me.P_4p = New System.Windows.Forms.Panel()
        Me.P_4b = New System.Windows.Forms.RadioButton()
        Me.P_4a = New System.Windows.Forms.RadioButton()
        Me.P_2 = New System.Windows.Forms.ComboBox()
        Me.P_5 = New System.Windows.Forms.TextBox()
        Me.P_6p = New System.Windows.Forms.Panel()
        Me.P_6b = New System.Windows.Forms.RadioButton()
        Me.P_6a = New System.Windows.Forms.RadioButton()
        Me.P_10p = New System.Windows.Forms.Panel()
        Me.P_10b = New System.Windows.Forms.RadioButton()
        Me.P_10a = New System.Windows.Forms.RadioButton()
        Me.P_7 = New System.Windows.Forms.TextBox()
        Me.P_11 = New System.Windows.Forms.TextBox()
        Me.P_8 = New System.Windows.Forms.ComboBox()
        Me.P_12 = New System.Windows.Forms.ComboBox()
        Me.P_9 = New System.Windows.Forms.NumericUpDown()
        Me.L_9b = New System.Windows.Forms.Label()
        Me.P_13 = New System.Windows.Forms.NumericUpDown()
        Me.L_13b = New System.Windows.Forms.Label()
        Me.B_IO_1 = New System.Windows.Forms.Label()
        Me.B_IO_2 = New System.Windows.Forms.Label()
        Me.B_IO_3 = New System.Windows.Forms.Label()
        Me.P_0p.SuspendLayout()
        Me.P_4p.SuspendLayout()
        Me.P_6p.SuspendLayout()
        Me.P_10p.SuspendLayout()
        CType(Me.P_9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P_13, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'L_3
        '
        Me.L_3.BackColor = System.Drawing.Color.Transparent
        Me.L_3.Enabled = False
        Me.L_3.Location = New System.Drawing.Point(0, 75)
        Me.L_3.Margin = New System.Windows.Forms.Padding(0)
        Me.L_3.Name = "L_3"
        Me.L_3.Size = New System.Drawing.Size(170, 20)
        Me.L_3.TabIndex = 3
        Me.L_3.Text = "Alarm address (1 bit)"
        Me.L_3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'P_1
        '
        Me.P_1.Enabled = False
        Me.P_1.Location = New System.Drawing.Point(174, 25)
        Me.P_1.Margin = New System.Windows.Forms.Padding(0)
        Me.P_1.MaxLength = 20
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
        'P_3
        '
        Me.P_3.BackColor = System.Drawing.SystemColors.Window
        Me.P_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.P_3.Enabled = False
        Me.P_3.Location = New System.Drawing.Point(174, 75)
        Me.P_3.Margin = New System.Windows.Forms.Padding(0)
        Me.P_3.MaxLength = 100
        Me.P_3.Name = "P_3"
        Me.P_3.ReadOnly = True
        Me.P_3.Size = New System.Drawing.Size(175, 20)
        Me.P_3.TabIndex = 3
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
        Me.L_2.Text = "Class"
        Me.L_2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        Me.L_4.Text = "Invert alarm (0-active)"
        Me.L_4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'L_5
        '
        Me.L_5.BackColor = System.Drawing.Color.Transparent
        Me.L_5.Enabled = False
        Me.L_5.Location = New System.Drawing.Point(0, 125)
        Me.L_5.Margin = New System.Windows.Forms.Padding(0)
        Me.L_5.Name = "L_5"
        Me.L_5.Size = New System.Drawing.Size(170, 20)
        Me.L_5.TabIndex = 5
        Me.L_5.Text = "Alarm message"
        Me.L_5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'L_6
        '
        Me.L_6.BackColor = System.Drawing.Color.Transparent
        Me.L_6.Enabled = False
        Me.L_6.Location = New System.Drawing.Point(0, 175)
        Me.L_6.Margin = New System.Windows.Forms.Padding(0)
        Me.L_6.Name = "L_6"
        Me.L_6.Size = New System.Drawing.Size(170, 20)
        Me.L_6.TabIndex = 6
        Me.L_6.Text = "Send at start"
        Me.L_6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'L_7
        '
        Me.L_7.BackColor = System.Drawing.Color.Transparent
        Me.L_7.Enabled = False
        Me.L_7.Location = New System.Drawing.Point(10, 200)
        Me.L_7.Margin = New System.Windows.Forms.Padding(0)
        Me.L_7.Name = "L_7"
        Me.L_7.Size = New System.Drawing.Size(160, 20)
        Me.L_7.TabIndex = 7
        Me.L_7.Text = "Address"
        Me.L_7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'L_8
        '
        Me.L_8.BackColor = System.Drawing.Color.Transparent
        Me.L_8.Enabled = False
        Me.L_8.Location = New System.Drawing.Point(10, 225)
        Me.L_8.Margin = New System.Windows.Forms.Padding(0)
        Me.L_8.Name = "L_8"
        Me.L_8.Size = New System.Drawing.Size(160, 20)
        Me.L_8.TabIndex = 8
        Me.L_8.Text = "DPT"
        Me.L_8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'L_9
        '
        Me.L_9.BackColor = System.Drawing.Color.Transparent
        Me.L_9.Enabled = False
        Me.L_9.Location = New System.Drawing.Point(10, 250)
        Me.L_9.Margin = New System.Windows.Forms.Padding(0)
        Me.L_9.Name = "L_9"
        Me.L_9.Size = New System.Drawing.Size(160, 20)
        Me.L_9.TabIndex = 9
        Me.L_9.Text = "Data"
        Me.L_9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'L_13
        '
        Me.L_13.BackColor = System.Drawing.Color.Transparent
        Me.L_13.Enabled = False
        Me.L_13.Location = New System.Drawing.Point(10, 350)
        Me.L_13.Margin = New System.Windows.Forms.Padding(0)
        Me.L_13.Name = "L_13"
        Me.L_13.Size = New System.Drawing.Size(160, 20)
        Me.L_13.TabIndex = 13
        Me.L_13.Text = "Data"
        Me.L_13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'L_12
        '
        Me.L_12.BackColor = System.Drawing.Color.Transparent
        Me.L_12.Enabled = False
        Me.L_12.Location = New System.Drawing.Point(10, 325)
        Me.L_12.Margin = New System.Windows.Forms.Padding(0)
        Me.L_12.Name = "L_12"
        Me.L_12.Size = New System.Drawing.Size(160, 20)
        Me.L_12.TabIndex = 12
        Me.L_12.Text = "DPT"
        Me.L_12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'L_11
        '
        Me.L_11.BackColor = System.Drawing.Color.Transparent
        Me.L_11.Enabled = False
        Me.L_11.Location = New System.Drawing.Point(10, 300)
        Me.L_11.Margin = New System.Windows.Forms.Padding(0)
        Me.L_11.Name = "L_11"
        Me.L_11.Size = New System.Drawing.Size(160, 20)
        Me.L_11.TabIndex = 11
        Me.L_11.Text = "Address"
        Me.L_11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'L_10
        '
        Me.L_10.BackColor = System.Drawing.Color.Transparent
        Me.L_10.Enabled = False
        Me.L_10.Location = New System.Drawing.Point(0, 275)
        Me.L_10.Margin = New System.Windows.Forms.Padding(0)
        Me.L_10.Name = "L_10"
        Me.L_10.Size = New System.Drawing.Size(170, 20)
        Me.L_10.TabIndex = 10
        Me.L_10.Text = "Send at end"
        Me.L_10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        Me.P_4b.Text = "No"
        Me.P_4b.UseVisualStyleBackColor = True
        '
        'P_4a
        '
        Me.P_4a.Location = New System.Drawing.Point(0, 0)
        Me.P_4a.Margin = New System.Windows.Forms.Padding(0)
        Me.P_4a.Name = "P_4a"
        Me.P_4a.Size = New System.Drawing.Size(80, 20)
        Me.P_4a.TabIndex = 4
        Me.P_4a.Text = "Yes"
        Me.P_4a.UseVisualStyleBackColor = True
        '
        'P_2
        '
        Me.P_2.BackColor = System.Drawing.SystemColors.Window
        Me.P_2.FormattingEnabled = True
        Me.P_2.Items.AddRange(New Object() {"A", "B", "C"})
        Me.P_2.Location = New System.Drawing.Point(174, 50)
        Me.P_2.Margin = New System.Windows.Forms.Padding(0)
        Me.P_2.MaxDropDownItems = 3
        Me.P_2.Name = "P_2"
        Me.P_2.Size = New System.Drawing.Size(50, 21)
        Me.P_2.TabIndex = 14
        '
        'P_5
        '
        Me.P_5.BackColor = System.Drawing.SystemColors.Window
        Me.P_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.P_5.Enabled = False
        Me.P_5.Location = New System.Drawing.Point(174, 125)
        Me.P_5.Margin = New System.Windows.Forms.Padding(0)
        Me.P_5.MaxLength = 100
        Me.P_5.Multiline = True
        Me.P_5.Name = "P_5"
        Me.P_5.Size = New System.Drawing.Size(175, 45)
        Me.P_5.TabIndex = 5
        '
        'P_6p
        '
        Me.P_6p.Controls.Add(Me.P_6b)
        Me.P_6p.Controls.Add(Me.P_6a)
        Me.P_6p.Location = New System.Drawing.Point(174, 175)
        Me.P_6p.Name = "P_6p"
        Me.P_6p.Size = New System.Drawing.Size(175, 20)
        Me.P_6p.TabIndex = 6
        '
        'P_6b
        '
        Me.P_6b.Checked = True
        Me.P_6b.Location = New System.Drawing.Point(80, 0)
        Me.P_6b.Margin = New System.Windows.Forms.Padding(0)
        Me.P_6b.Name = "P_6b"
        Me.P_6b.Size = New System.Drawing.Size(80, 20)
        Me.P_6b.TabIndex = 6
        Me.P_6b.TabStop = True
        Me.P_6b.Text = "No"
        Me.P_6b.UseVisualStyleBackColor = True
        '
        'P_6a
        '
        Me.P_6a.Location = New System.Drawing.Point(0, 0)
        Me.P_6a.Margin = New System.Windows.Forms.Padding(0)
        Me.P_6a.Name = "P_6a"
        Me.P_6a.Size = New System.Drawing.Size(80, 20)
        Me.P_6a.TabIndex = 6
        Me.P_6a.Text = "Yes"
        Me.P_6a.UseVisualStyleBackColor = True
        '
        'P_10p
        '
        Me.P_10p.Controls.Add(Me.P_10b)
        Me.P_10p.Controls.Add(Me.P_10a)
        Me.P_10p.Location = New System.Drawing.Point(174, 275)
        Me.P_10p.Name = "P_10p"
        Me.P_10p.Size = New System.Drawing.Size(175, 20)
        Me.P_10p.TabIndex = 10
        '
        'P_10b
        '
        Me.P_10b.Checked = True
        Me.P_10b.Location = New System.Drawing.Point(80, 0)
        Me.P_10b.Margin = New System.Windows.Forms.Padding(0)
        Me.P_10b.Name = "P_10b"
        Me.P_10b.Size = New System.Drawing.Size(80, 20)
        Me.P_10b.TabIndex = 10
        Me.P_10b.TabStop = True
        Me.P_10b.Text = "No"
        Me.P_10b.UseVisualStyleBackColor = True
        '
        'P_10a
        '
        Me.P_10a.Location = New System.Drawing.Point(0, 0)
        Me.P_10a.Margin = New System.Windows.Forms.Padding(0)
        Me.P_10a.Name = "P_10a"
        Me.P_10a.Size = New System.Drawing.Size(80, 20)
        Me.P_10a.TabIndex = 10
        Me.P_10a.Text = "Yes"
        Me.P_10a.UseVisualStyleBackColor = True
        '
        'P_7
        '
        Me.P_7.BackColor = System.Drawing.SystemColors.Window
        Me.P_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.P_7.Enabled = False
        Me.P_7.Location = New System.Drawing.Point(174, 200)
        Me.P_7.Margin = New System.Windows.Forms.Padding(0)
        Me.P_7.MaxLength = 100
        Me.P_7.Name = "P_7"
        Me.P_7.ReadOnly = True
        Me.P_7.Size = New System.Drawing.Size(175, 20)
        Me.P_7.TabIndex = 7
        '
        'P_11
        '
        Me.P_11.BackColor = System.Drawing.SystemColors.Window
        Me.P_11.Cursor = System.Windows.Forms.Cursors.Default
        Me.P_11.Enabled = False
        Me.P_11.Location = New System.Drawing.Point(174, 300)
        Me.P_11.Margin = New System.Windows.Forms.Padding(0)
        Me.P_11.MaxLength = 100
        Me.P_11.Name = "P_11"
        Me.P_11.ReadOnly = True
        Me.P_11.Size = New System.Drawing.Size(175, 20)
        Me.P_11.TabIndex = 11
        '
        'P_8
        '
        Me.P_8.BackColor = System.Drawing.SystemColors.Window
        Me.P_8.FormattingEnabled = True
        Me.P_8.Items.AddRange(New Object() {"DPT 1.00x (1 bit)", "DPT 5.00x (1 byte)", "DPT 9.00x (2 byte)"})
        Me.P_8.Location = New System.Drawing.Point(174, 226)
        Me.P_8.Margin = New System.Windows.Forms.Padding(0)
        Me.P_8.MaxDropDownItems = 6
        Me.P_8.Name = "P_8"
        Me.P_8.Size = New System.Drawing.Size(175, 21)
        Me.P_8.TabIndex = 8
        '
        'P_12
        '
        Me.P_12.BackColor = System.Drawing.SystemColors.Window
        Me.P_12.FormattingEnabled = True
        Me.P_12.Items.AddRange(New Object() {"DPT 1.00x (1 bit)", "DPT 5.00x (1 byte)", "DPT 9.00x (2 byte)"})
        Me.P_12.Location = New System.Drawing.Point(174, 325)
        Me.P_12.Margin = New System.Windows.Forms.Padding(0)
        Me.P_12.MaxDropDownItems = 6
        Me.P_12.Name = "P_12"
        Me.P_12.Size = New System.Drawing.Size(175, 21)
        Me.P_12.TabIndex = 12
        '
        'P_9
        '
        Me.P_9.Location = New System.Drawing.Point(174, 250)
        Me.P_9.Margin = New System.Windows.Forms.Padding(0)
        Me.P_9.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.P_9.Name = "P_9"
        Me.P_9.Size = New System.Drawing.Size(75, 20)
        Me.P_9.TabIndex = 9
        '
        'L_9b
        '
        Me.L_9b.BackColor = System.Drawing.Color.Transparent
        Me.L_9b.Location = New System.Drawing.Point(252, 250)
        Me.L_9b.Margin = New System.Windows.Forms.Padding(0)
        Me.L_9b.Name = "L_9b"
        Me.L_9b.Size = New System.Drawing.Size(97, 20)
        Me.L_9b.TabIndex = 9
        Me.L_9b.Text = "(0 - 255)"
        Me.L_9b.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'P_13
        '
        Me.P_13.Location = New System.Drawing.Point(174, 350)
        Me.P_13.Margin = New System.Windows.Forms.Padding(0)
        Me.P_13.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.P_13.Name = "P_13"
        Me.P_13.Size = New System.Drawing.Size(75, 20)
        Me.P_13.TabIndex = 13
        '
        'L_13b
        '
        Me.L_13b.BackColor = System.Drawing.Color.Transparent
        Me.L_13b.Location = New System.Drawing.Point(252, 350)
        Me.L_13b.Margin = New System.Windows.Forms.Padding(0)
        Me.L_13b.Name = "L_13b"
        Me.L_13b.Size = New System.Drawing.Size(97, 20)
        Me.L_13b.TabIndex = 13
        Me.L_13b.Text = "(0 - 255)"
        Me.L_13b.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'B_IO_1
        '
        Me.B_IO_1.BackColor = System.Drawing.Color.Transparent
        Me.B_IO_1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_IO_1.ForeColor = System.Drawing.Color.Black
        Me.B_IO_1.Image = My.Resources.Resources.Icon_objectI_small
        Me.B_IO_1.Location = New System.Drawing.Point(349, 75)
        Me.B_IO_1.Name = "B_IO_1"
        Me.B_IO_1.Size = New System.Drawing.Size(20, 20)
        Me.B_IO_1.TabIndex = 15
        Me.B_IO_1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'B_IO_2
        '
        Me.B_IO_2.BackColor = System.Drawing.Color.Transparent
        Me.B_IO_2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_IO_2.ForeColor = System.Drawing.Color.Black
        Me.B_IO_2.Image = My.Resources.Resources.Icon_objectO_small
        Me.B_IO_2.Location = New System.Drawing.Point(349, 200)
        Me.B_IO_2.Name = "B_IO_2"
        Me.B_IO_2.Size = New System.Drawing.Size(20, 20)
        Me.B_IO_2.TabIndex = 16
        Me.B_IO_2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'B_IO_3
        '
        Me.B_IO_3.BackColor = System.Drawing.Color.Transparent
        Me.B_IO_3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_IO_3.ForeColor = System.Drawing.Color.Black
        Me.B_IO_3.Image = My.Resources.Resources.Icon_objectO_small
        Me.B_IO_3.Location = New System.Drawing.Point(349, 300)
        Me.B_IO_3.Name = "B_IO_3"
        Me.B_IO_3.Size = New System.Drawing.Size(20, 20)
        Me.B_IO_3.TabIndex = 17
        Me.B_IO_3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'gAlarm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.B_IO_3)
        Me.Controls.Add(Me.B_IO_2)
        Me.Controls.Add(Me.B_IO_1)
        Me.Controls.Add(Me.P_13)
        Me.Controls.Add(Me.L_13b)
        Me.Controls.Add(Me.P_9)
        Me.Controls.Add(Me.L_9b)
        Me.Controls.Add(Me.P_12)
        Me.Controls.Add(Me.P_8)
        Me.Controls.Add(Me.P_11)
        Me.Controls.Add(Me.P_7)
        Me.Controls.Add(Me.P_10p)
        Me.Controls.Add(Me.P_6p)
        Me.Controls.Add(Me.P_5)
        Me.Controls.Add(Me.P_2)
        Me.Controls.Add(Me.P_4p)
        Me.Controls.Add(Me.L_13)
        Me.Controls.Add(Me.L_12)
        Me.Controls.Add(Me.L_11)
        Me.Controls.Add(Me.L_10)
        Me.Controls.Add(Me.L_9)
        Me.Controls.Add(Me.L_8)
        Me.Controls.Add(Me.L_7)
        Me.Controls.Add(Me.L_6)
        Me.Controls.Add(Me.L_5)
        Me.Controls.Add(Me.L_4)
        Me.Controls.Add(Me.L_2)
        Me.Controls.Add(Me.P_3)
        Me.Controls.Add(Me.L_3)
        Me.Controls.Add(Me.P_1)
        Me.Controls.Add(Me.L_1)
        Me.Controls.Add(Me.P_0p)
        Me.Controls.Add(Me.L_0)
        Me.Margin = New System.Windows.Forms.Padding(0)
        Me.Name = "gAlarm"
        Me.Size = New System.Drawing.Size(369, 375)
        Me.P_0p.ResumeLayout(False)
        Me.P_4p.ResumeLayout(False)
        Me.P_6p.ResumeLayout(False)
        Me.P_10p.ResumeLayout(False)
        CType(Me.P_9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P_13, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents L_3 As System.Windows.Forms.Label
    Friend WithEvents P_1 As System.Windows.Forms.TextBox
    Friend WithEvents L_1 As System.Windows.Forms.Label
    Friend WithEvents P_0p As System.Windows.Forms.Panel
    Friend WithEvents P_0b As System.Windows.Forms.RadioButton
    Friend WithEvents P_0a As System.Windows.Forms.RadioButton
    Friend WithEvents L_0 As System.Windows.Forms.Label
    Friend WithEvents P_3 As System.Windows.Forms.TextBox
    Friend WithEvents L_2 As System.Windows.Forms.Label
    Friend WithEvents L_4 As System.Windows.Forms.Label
    Friend WithEvents L_5 As System.Windows.Forms.Label
    Friend WithEvents L_6 As System.Windows.Forms.Label
    Friend WithEvents L_7 As System.Windows.Forms.Label
    Friend WithEvents L_8 As System.Windows.Forms.Label
    Friend WithEvents L_9 As System.Windows.Forms.Label
    Friend WithEvents L_13 As System.Windows.Forms.Label
    Friend WithEvents L_12 As System.Windows.Forms.Label
    Friend WithEvents L_11 As System.Windows.Forms.Label
    Friend WithEvents L_10 As System.Windows.Forms.Label
    Friend WithEvents P_4p As System.Windows.Forms.Panel
    Friend WithEvents P_4b As System.Windows.Forms.RadioButton
    Friend WithEvents P_4a As System.Windows.Forms.RadioButton
    Friend WithEvents P_2 As System.Windows.Forms.ComboBox
    Friend WithEvents P_5 As System.Windows.Forms.TextBox
    Friend WithEvents P_6p As System.Windows.Forms.Panel
    Friend WithEvents P_6b As System.Windows.Forms.RadioButton
    Friend WithEvents P_6a As System.Windows.Forms.RadioButton
    Friend WithEvents P_10p As System.Windows.Forms.Panel
    Friend WithEvents P_10b As System.Windows.Forms.RadioButton
    Friend WithEvents P_10a As System.Windows.Forms.RadioButton
    Friend WithEvents P_7 As System.Windows.Forms.TextBox
    Friend WithEvents P_11 As System.Windows.Forms.TextBox
    Friend WithEvents P_8 As System.Windows.Forms.ComboBox
    Friend WithEvents P_12 As System.Windows.Forms.ComboBox
    Friend WithEvents P_9 As System.Windows.Forms.NumericUpDown
    Friend WithEvents L_9b As System.Windows.Forms.Label
    Friend WithEvents P_13 As System.Windows.Forms.NumericUpDown
    Friend WithEvents L_13b As System.Windows.Forms.Label
    Friend WithEvents B_IO_1 As System.Windows.Forms.Label
    Friend WithEvents B_IO_2 As System.Windows.Forms.Label
    Friend WithEvents B_IO_3 As System.Windows.Forms.Label

End Class
