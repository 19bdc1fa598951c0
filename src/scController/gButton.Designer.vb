<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class gButton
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
        Me.L_0 = New System.Windows.Forms.Label()
        Me.P_0 = New System.Windows.Forms.ComboBox()
        Me.P_f1 = New System.Windows.Forms.Panel()
        Me.B_IO_1 = New System.Windows.Forms.Label()
        Me.L_f1_3 = New System.Windows.Forms.Label()
        Me.L_f1_2 = New System.Windows.Forms.Label()
        Me.P_f1_3 = New System.Windows.Forms.ComboBox()
        Me.P_f1_2 = New System.Windows.Forms.TextBox()
        Me.P_f2 = New System.Windows.Forms.Panel()
        Me.B_IO_4 = New System.Windows.Forms.Label()
        Me.B_IO_3 = New System.Windows.Forms.Label()
        Me.B_IO_2 = New System.Windows.Forms.Label()
        Me.P_f2_4 = New System.Windows.Forms.TextBox()
        Me.L_f2_4 = New System.Windows.Forms.Label()
        Me.P_f2_3 = New System.Windows.Forms.TextBox()
        Me.L_f2_3 = New System.Windows.Forms.Label()
        Me.L_f2_2 = New System.Windows.Forms.Label()
        Me.P_f2_2 = New System.Windows.Forms.TextBox()
        Me.P_f3 = New System.Windows.Forms.Panel()
        Me.L_f3_3 = New System.Windows.Forms.Label()
        Me.B_IO_7 = New System.Windows.Forms.Label()
        Me.B_IO_6 = New System.Windows.Forms.Label()
        Me.B_IO_5 = New System.Windows.Forms.Label()
        Me.P_f3_4 = New System.Windows.Forms.TextBox()
        Me.L_f3_4 = New System.Windows.Forms.Label()
        Me.P_f3_3 = New System.Windows.Forms.TextBox()
        Me.L_f3_2 = New System.Windows.Forms.Label()
        Me.P_f3_2 = New System.Windows.Forms.TextBox()
        Me.P_f4 = New System.Windows.Forms.Panel()
        Me.B_IO_8 = New System.Windows.Forms.Label()
        Me.P_f4_4p = New System.Windows.Forms.Panel()
        Me.P_f4_4b = New System.Windows.Forms.RadioButton()
        Me.P_f4_4a = New System.Windows.Forms.RadioButton()
        Me.L_f4_3b = New System.Windows.Forms.Label()
        Me.P_f4_3 = New System.Windows.Forms.NumericUpDown()
        Me.L_f4_4 = New System.Windows.Forms.Label()
        Me.L_f4_3a = New System.Windows.Forms.Label()
        Me.L_f4_2 = New System.Windows.Forms.Label()
        Me.P_f4_2 = New System.Windows.Forms.TextBox()
        Me.P_f5 = New System.Windows.Forms.Panel()
        Me.B_IO_9 = New System.Windows.Forms.Label()
        Me.P_f5_4 = New System.Windows.Forms.NumericUpDown()
        Me.L_f5_4b = New System.Windows.Forms.Label()
        Me.P_f5_3 = New System.Windows.Forms.ComboBox()
        Me.L_f5_4 = New System.Windows.Forms.Label()
        Me.L_f5_3 = New System.Windows.Forms.Label()
        Me.L_f5_2 = New System.Windows.Forms.Label()
        Me.P_f5_2 = New System.Windows.Forms.TextBox()
        Me.P_1 = New System.Windows.Forms.TextBox()
        Me.L_1 = New System.Windows.Forms.Label()
        Me.P_f6 = New System.Windows.Forms.Panel()
        Me.B_IO_12 = New System.Windows.Forms.Label()
        Me.B_IO_11 = New System.Windows.Forms.Label()
        Me.B_IO_10 = New System.Windows.Forms.Label()
        Me.P_f6_4 = New System.Windows.Forms.TextBox()
        Me.L_f6_4 = New System.Windows.Forms.Label()
        Me.P_f6_3 = New System.Windows.Forms.TextBox()
        Me.L_f6_3 = New System.Windows.Forms.Label()
        Me.L_f6_2 = New System.Windows.Forms.Label()
        Me.P_f6_2 = New System.Windows.Forms.TextBox()
        Me.P_f1.SuspendLayout()
        Me.P_f2.SuspendLayout()
        Me.P_f3.SuspendLayout()
        Me.P_f4.SuspendLayout()
        Me.P_f4_4p.SuspendLayout()
        CType(Me.P_f4_3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.P_f5.SuspendLayout()
        CType(Me.P_f5_4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.P_f6.SuspendLayout()
        Me.SuspendLayout()
        '
        'L_0
        '
        Me.L_0.BackColor = System.Drawing.Color.Transparent
        Me.L_0.Location = New System.Drawing.Point(0, 0)
        Me.L_0.Margin = New System.Windows.Forms.Padding(0)
        Me.L_0.Name = "L_0"
        Me.L_0.Size = New System.Drawing.Size(170, 20)
        Me.L_0.TabIndex = 3
        Me.L_0.Text = "Function"
        Me.L_0.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'P_0
        '
        Me.P_0.BackColor = System.Drawing.SystemColors.Window
        Me.P_0.FormattingEnabled = True
        Me.P_0.Location = New System.Drawing.Point(174, 0)
        Me.P_0.Margin = New System.Windows.Forms.Padding(0)
        Me.P_0.MaxDropDownItems = 6
        Me.P_0.Name = "P_0"
        Me.P_0.Size = New System.Drawing.Size(175, 21)
        Me.P_0.TabIndex = 0
        '
        'P_f1
        '
        Me.P_f1.Controls.Add(Me.B_IO_1)
        Me.P_f1.Controls.Add(Me.L_f1_3)
        Me.P_f1.Controls.Add(Me.L_f1_2)
        Me.P_f1.Controls.Add(Me.P_f1_3)
        Me.P_f1.Controls.Add(Me.P_f1_2)
        Me.P_f1.Location = New System.Drawing.Point(0, 50)
        Me.P_f1.Name = "P_f1"
        Me.P_f1.Size = New System.Drawing.Size(369, 46)
        Me.P_f1.TabIndex = 1
        Me.P_f1.Visible = False
        '
        'B_IO_1
        '
        Me.B_IO_1.BackColor = System.Drawing.Color.Transparent
        Me.B_IO_1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_IO_1.ForeColor = System.Drawing.Color.Black
        Me.B_IO_1.Image = Global.scController.My.Resources.Resources.Icon_objectIO_small
        Me.B_IO_1.Location = New System.Drawing.Point(349, 0)
        Me.B_IO_1.Name = "B_IO_1"
        Me.B_IO_1.Size = New System.Drawing.Size(20, 20)
        Me.B_IO_1.TabIndex = 6
        Me.B_IO_1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'L_f1_3
        '
        Me.L_f1_3.BackColor = System.Drawing.Color.Transparent
        Me.L_f1_3.Location = New System.Drawing.Point(0, 25)
        Me.L_f1_3.Margin = New System.Windows.Forms.Padding(0)
        Me.L_f1_3.Name = "L_f1_3"
        Me.L_f1_3.Size = New System.Drawing.Size(170, 20)
        Me.L_f1_3.TabIndex = 3
        Me.L_f1_3.Text = "Switch operation"
        Me.L_f1_3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'L_f1_2
        '
        Me.L_f1_2.BackColor = System.Drawing.Color.Transparent
        Me.L_f1_2.Location = New System.Drawing.Point(0, 0)
        Me.L_f1_2.Margin = New System.Windows.Forms.Padding(0)
        Me.L_f1_2.Name = "L_f1_2"
        Me.L_f1_2.Size = New System.Drawing.Size(170, 20)
        Me.L_f1_2.TabIndex = 2
        Me.L_f1_2.Text = "Switch address (1 bit)"
        Me.L_f1_2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'P_f1_3
        '
        Me.P_f1_3.BackColor = System.Drawing.SystemColors.Window
        Me.P_f1_3.FormattingEnabled = True
        Me.P_f1_3.Location = New System.Drawing.Point(174, 25)
        Me.P_f1_3.Margin = New System.Windows.Forms.Padding(0)
        Me.P_f1_3.MaxDropDownItems = 6
        Me.P_f1_3.Name = "P_f1_3"
        Me.P_f1_3.Size = New System.Drawing.Size(175, 21)
        Me.P_f1_3.TabIndex = 3
        '
        'P_f1_2
        '
        Me.P_f1_2.BackColor = System.Drawing.Color.White
        Me.P_f1_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.P_f1_2.Location = New System.Drawing.Point(174, 0)
        Me.P_f1_2.Margin = New System.Windows.Forms.Padding(0)
        Me.P_f1_2.MaxLength = 100
        Me.P_f1_2.Name = "P_f1_2"
        Me.P_f1_2.ReadOnly = True
        Me.P_f1_2.Size = New System.Drawing.Size(175, 20)
        Me.P_f1_2.TabIndex = 2
        '
        'P_f2
        '
        Me.P_f2.Controls.Add(Me.B_IO_4)
        Me.P_f2.Controls.Add(Me.B_IO_3)
        Me.P_f2.Controls.Add(Me.B_IO_2)
        Me.P_f2.Controls.Add(Me.P_f2_4)
        Me.P_f2.Controls.Add(Me.L_f2_4)
        Me.P_f2.Controls.Add(Me.P_f2_3)
        Me.P_f2.Controls.Add(Me.L_f2_3)
        Me.P_f2.Controls.Add(Me.L_f2_2)
        Me.P_f2.Controls.Add(Me.P_f2_2)
        Me.P_f2.Location = New System.Drawing.Point(0, 100)
        Me.P_f2.Name = "P_f2"
        Me.P_f2.Size = New System.Drawing.Size(369, 70)
        Me.P_f2.TabIndex = 1
        Me.P_f2.Visible = False
        '
        'B_IO_4
        '
        Me.B_IO_4.BackColor = System.Drawing.Color.Transparent
        Me.B_IO_4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_IO_4.ForeColor = System.Drawing.Color.Black
        Me.B_IO_4.Image = Global.scController.My.Resources.Resources.Icon_objectI_small
        Me.B_IO_4.Location = New System.Drawing.Point(349, 50)
        Me.B_IO_4.Name = "B_IO_4"
        Me.B_IO_4.Size = New System.Drawing.Size(20, 20)
        Me.B_IO_4.TabIndex = 9
        Me.B_IO_4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'B_IO_3
        '
        Me.B_IO_3.BackColor = System.Drawing.Color.Transparent
        Me.B_IO_3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_IO_3.ForeColor = System.Drawing.Color.Black
        Me.B_IO_3.Image = Global.scController.My.Resources.Resources.Icon_objectO_small
        Me.B_IO_3.Location = New System.Drawing.Point(349, 25)
        Me.B_IO_3.Name = "B_IO_3"
        Me.B_IO_3.Size = New System.Drawing.Size(20, 20)
        Me.B_IO_3.TabIndex = 8
        Me.B_IO_3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'B_IO_2
        '
        Me.B_IO_2.BackColor = System.Drawing.Color.Transparent
        Me.B_IO_2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_IO_2.ForeColor = System.Drawing.Color.Black
        Me.B_IO_2.Image = Global.scController.My.Resources.Resources.Icon_objectIO_small
        Me.B_IO_2.Location = New System.Drawing.Point(349, 0)
        Me.B_IO_2.Name = "B_IO_2"
        Me.B_IO_2.Size = New System.Drawing.Size(20, 20)
        Me.B_IO_2.TabIndex = 7
        Me.B_IO_2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'P_f2_4
        '
        Me.P_f2_4.BackColor = System.Drawing.Color.White
        Me.P_f2_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.P_f2_4.Location = New System.Drawing.Point(174, 50)
        Me.P_f2_4.Margin = New System.Windows.Forms.Padding(0)
        Me.P_f2_4.MaxLength = 100
        Me.P_f2_4.Name = "P_f2_4"
        Me.P_f2_4.ReadOnly = True
        Me.P_f2_4.Size = New System.Drawing.Size(175, 20)
        Me.P_f2_4.TabIndex = 4
        '
        'L_f2_4
        '
        Me.L_f2_4.BackColor = System.Drawing.Color.Transparent
        Me.L_f2_4.Location = New System.Drawing.Point(0, 50)
        Me.L_f2_4.Margin = New System.Windows.Forms.Padding(0)
        Me.L_f2_4.Name = "L_f2_4"
        Me.L_f2_4.Size = New System.Drawing.Size(170, 20)
        Me.L_f2_4.TabIndex = 4
        Me.L_f2_4.Text = "Value address (1 byte)"
        Me.L_f2_4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'P_f2_3
        '
        Me.P_f2_3.BackColor = System.Drawing.Color.White
        Me.P_f2_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.P_f2_3.Location = New System.Drawing.Point(174, 25)
        Me.P_f2_3.Margin = New System.Windows.Forms.Padding(0)
        Me.P_f2_3.MaxLength = 100
        Me.P_f2_3.Name = "P_f2_3"
        Me.P_f2_3.ReadOnly = True
        Me.P_f2_3.Size = New System.Drawing.Size(175, 20)
        Me.P_f2_3.TabIndex = 3
        '
        'L_f2_3
        '
        Me.L_f2_3.BackColor = System.Drawing.Color.Transparent
        Me.L_f2_3.Location = New System.Drawing.Point(0, 25)
        Me.L_f2_3.Margin = New System.Windows.Forms.Padding(0)
        Me.L_f2_3.Name = "L_f2_3"
        Me.L_f2_3.Size = New System.Drawing.Size(170, 20)
        Me.L_f2_3.TabIndex = 3
        Me.L_f2_3.Text = "Dimming address (4 bit)"
        Me.L_f2_3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'L_f2_2
        '
        Me.L_f2_2.BackColor = System.Drawing.Color.Transparent
        Me.L_f2_2.Location = New System.Drawing.Point(0, 0)
        Me.L_f2_2.Margin = New System.Windows.Forms.Padding(0)
        Me.L_f2_2.Name = "L_f2_2"
        Me.L_f2_2.Size = New System.Drawing.Size(170, 20)
        Me.L_f2_2.TabIndex = 2
        Me.L_f2_2.Text = "Switch address (1 bit)"
        Me.L_f2_2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'P_f2_2
        '
        Me.P_f2_2.BackColor = System.Drawing.Color.White
        Me.P_f2_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.P_f2_2.Location = New System.Drawing.Point(174, 0)
        Me.P_f2_2.Margin = New System.Windows.Forms.Padding(0)
        Me.P_f2_2.MaxLength = 100
        Me.P_f2_2.Name = "P_f2_2"
        Me.P_f2_2.ReadOnly = True
        Me.P_f2_2.Size = New System.Drawing.Size(175, 20)
        Me.P_f2_2.TabIndex = 2
        '
        'P_f3
        '
        Me.P_f3.Controls.Add(Me.L_f3_3)
        Me.P_f3.Controls.Add(Me.B_IO_7)
        Me.P_f3.Controls.Add(Me.B_IO_6)
        Me.P_f3.Controls.Add(Me.B_IO_5)
        Me.P_f3.Controls.Add(Me.P_f3_4)
        Me.P_f3.Controls.Add(Me.L_f3_4)
        Me.P_f3.Controls.Add(Me.P_f3_3)
        Me.P_f3.Controls.Add(Me.L_f3_2)
        Me.P_f3.Controls.Add(Me.P_f3_2)
        Me.P_f3.Location = New System.Drawing.Point(0, 175)
        Me.P_f3.Name = "P_f3"
        Me.P_f3.Size = New System.Drawing.Size(369, 70)
        Me.P_f3.TabIndex = 1
        Me.P_f3.Visible = False
        '
        'L_f3_3
        '
        Me.L_f3_3.BackColor = System.Drawing.Color.Transparent
        Me.L_f3_3.Location = New System.Drawing.Point(0, 25)
        Me.L_f3_3.Margin = New System.Windows.Forms.Padding(0)
        Me.L_f3_3.Name = "L_f3_3"
        Me.L_f3_3.Size = New System.Drawing.Size(170, 20)
        Me.L_f3_3.TabIndex = 3
        Me.L_f3_3.Text = "Long operation address (1 bit)"
        Me.L_f3_3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'B_IO_7
        '
        Me.B_IO_7.BackColor = System.Drawing.Color.Transparent
        Me.B_IO_7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_IO_7.ForeColor = System.Drawing.Color.Black
        Me.B_IO_7.Image = Global.scController.My.Resources.Resources.Icon_objectI_small
        Me.B_IO_7.Location = New System.Drawing.Point(349, 50)
        Me.B_IO_7.Name = "B_IO_7"
        Me.B_IO_7.Size = New System.Drawing.Size(20, 20)
        Me.B_IO_7.TabIndex = 11
        Me.B_IO_7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'B_IO_6
        '
        Me.B_IO_6.BackColor = System.Drawing.Color.Transparent
        Me.B_IO_6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_IO_6.ForeColor = System.Drawing.Color.Black
        Me.B_IO_6.Image = Global.scController.My.Resources.Resources.Icon_objectO_small
        Me.B_IO_6.Location = New System.Drawing.Point(349, 25)
        Me.B_IO_6.Name = "B_IO_6"
        Me.B_IO_6.Size = New System.Drawing.Size(20, 20)
        Me.B_IO_6.TabIndex = 10
        Me.B_IO_6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'B_IO_5
        '
        Me.B_IO_5.BackColor = System.Drawing.Color.Transparent
        Me.B_IO_5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_IO_5.ForeColor = System.Drawing.Color.Black
        Me.B_IO_5.Image = Global.scController.My.Resources.Resources.Icon_objectO_small
        Me.B_IO_5.Location = New System.Drawing.Point(349, 0)
        Me.B_IO_5.Name = "B_IO_5"
        Me.B_IO_5.Size = New System.Drawing.Size(20, 20)
        Me.B_IO_5.TabIndex = 9
        Me.B_IO_5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'P_f3_4
        '
        Me.P_f3_4.BackColor = System.Drawing.Color.White
        Me.P_f3_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.P_f3_4.Location = New System.Drawing.Point(174, 50)
        Me.P_f3_4.Margin = New System.Windows.Forms.Padding(0)
        Me.P_f3_4.MaxLength = 100
        Me.P_f3_4.Name = "P_f3_4"
        Me.P_f3_4.ReadOnly = True
        Me.P_f3_4.Size = New System.Drawing.Size(175, 20)
        Me.P_f3_4.TabIndex = 4
        '
        'L_f3_4
        '
        Me.L_f3_4.BackColor = System.Drawing.Color.Transparent
        Me.L_f3_4.Location = New System.Drawing.Point(0, 50)
        Me.L_f3_4.Margin = New System.Windows.Forms.Padding(0)
        Me.L_f3_4.Name = "L_f3_4"
        Me.L_f3_4.Size = New System.Drawing.Size(170, 20)
        Me.L_f3_4.TabIndex = 4
        Me.L_f3_4.Text = "Position address (1 byte)"
        Me.L_f3_4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'P_f3_3
        '
        Me.P_f3_3.BackColor = System.Drawing.Color.White
        Me.P_f3_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.P_f3_3.Location = New System.Drawing.Point(174, 25)
        Me.P_f3_3.Margin = New System.Windows.Forms.Padding(0)
        Me.P_f3_3.MaxLength = 100
        Me.P_f3_3.Name = "P_f3_3"
        Me.P_f3_3.ReadOnly = True
        Me.P_f3_3.Size = New System.Drawing.Size(175, 20)
        Me.P_f3_3.TabIndex = 3
        '
        'L_f3_2
        '
        Me.L_f3_2.BackColor = System.Drawing.Color.Transparent
        Me.L_f3_2.Location = New System.Drawing.Point(0, 0)
        Me.L_f3_2.Margin = New System.Windows.Forms.Padding(0)
        Me.L_f3_2.Name = "L_f3_2"
        Me.L_f3_2.Size = New System.Drawing.Size(170, 20)
        Me.L_f3_2.TabIndex = 2
        Me.L_f3_2.Text = "Short operation address (1 bit)"
        Me.L_f3_2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'P_f3_2
        '
        Me.P_f3_2.BackColor = System.Drawing.Color.White
        Me.P_f3_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.P_f3_2.Location = New System.Drawing.Point(174, 0)
        Me.P_f3_2.Margin = New System.Windows.Forms.Padding(0)
        Me.P_f3_2.MaxLength = 100
        Me.P_f3_2.Name = "P_f3_2"
        Me.P_f3_2.ReadOnly = True
        Me.P_f3_2.Size = New System.Drawing.Size(175, 20)
        Me.P_f3_2.TabIndex = 2
        '
        'P_f4
        '
        Me.P_f4.Controls.Add(Me.B_IO_8)
        Me.P_f4.Controls.Add(Me.P_f4_4p)
        Me.P_f4.Controls.Add(Me.L_f4_3b)
        Me.P_f4.Controls.Add(Me.P_f4_3)
        Me.P_f4.Controls.Add(Me.L_f4_4)
        Me.P_f4.Controls.Add(Me.L_f4_3a)
        Me.P_f4.Controls.Add(Me.L_f4_2)
        Me.P_f4.Controls.Add(Me.P_f4_2)
        Me.P_f4.Location = New System.Drawing.Point(0, 250)
        Me.P_f4.Name = "P_f4"
        Me.P_f4.Size = New System.Drawing.Size(369, 70)
        Me.P_f4.TabIndex = 1
        Me.P_f4.Visible = False
        '
        'B_IO_8
        '
        Me.B_IO_8.BackColor = System.Drawing.Color.Transparent
        Me.B_IO_8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_IO_8.ForeColor = System.Drawing.Color.Black
        Me.B_IO_8.Image = Global.scController.My.Resources.Resources.Icon_objectO_small
        Me.B_IO_8.Location = New System.Drawing.Point(349, 0)
        Me.B_IO_8.Name = "B_IO_8"
        Me.B_IO_8.Size = New System.Drawing.Size(20, 20)
        Me.B_IO_8.TabIndex = 11
        Me.B_IO_8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'P_f4_4p
        '
        Me.P_f4_4p.Controls.Add(Me.P_f4_4b)
        Me.P_f4_4p.Controls.Add(Me.P_f4_4a)
        Me.P_f4_4p.Location = New System.Drawing.Point(174, 50)
        Me.P_f4_4p.Name = "P_f4_4p"
        Me.P_f4_4p.Size = New System.Drawing.Size(175, 20)
        Me.P_f4_4p.TabIndex = 4
        '
        'P_f4_4b
        '
        Me.P_f4_4b.Checked = True
        Me.P_f4_4b.Location = New System.Drawing.Point(80, 0)
        Me.P_f4_4b.Margin = New System.Windows.Forms.Padding(0)
        Me.P_f4_4b.Name = "P_f4_4b"
        Me.P_f4_4b.Size = New System.Drawing.Size(80, 20)
        Me.P_f4_4b.TabIndex = 4
        Me.P_f4_4b.TabStop = True
        Me.P_f4_4b.Text = "No"
        Me.P_f4_4b.UseVisualStyleBackColor = True
        '
        'P_f4_4a
        '
        Me.P_f4_4a.Location = New System.Drawing.Point(0, 0)
        Me.P_f4_4a.Margin = New System.Windows.Forms.Padding(0)
        Me.P_f4_4a.Name = "P_f4_4a"
        Me.P_f4_4a.Size = New System.Drawing.Size(80, 20)
        Me.P_f4_4a.TabIndex = 4
        Me.P_f4_4a.Text = "Yes"
        Me.P_f4_4a.UseVisualStyleBackColor = True
        '
        'L_f4_3b
        '
        Me.L_f4_3b.BackColor = System.Drawing.Color.Transparent
        Me.L_f4_3b.Location = New System.Drawing.Point(229, 25)
        Me.L_f4_3b.Margin = New System.Windows.Forms.Padding(0)
        Me.L_f4_3b.Name = "L_f4_3b"
        Me.L_f4_3b.Size = New System.Drawing.Size(120, 20)
        Me.L_f4_3b.TabIndex = 10
        Me.L_f4_3b.Text = "(1 - 64)"
        Me.L_f4_3b.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'P_f4_3
        '
        Me.P_f4_3.Location = New System.Drawing.Point(174, 25)
        Me.P_f4_3.Margin = New System.Windows.Forms.Padding(0)
        Me.P_f4_3.Maximum = New Decimal(New Integer() {64, 0, 0, 0})
        Me.P_f4_3.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.P_f4_3.Name = "P_f4_3"
        Me.P_f4_3.Size = New System.Drawing.Size(50, 20)
        Me.P_f4_3.TabIndex = 3
        Me.P_f4_3.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'L_f4_4
        '
        Me.L_f4_4.BackColor = System.Drawing.Color.Transparent
        Me.L_f4_4.Location = New System.Drawing.Point(0, 50)
        Me.L_f4_4.Margin = New System.Windows.Forms.Padding(0)
        Me.L_f4_4.Name = "L_f4_4"
        Me.L_f4_4.Size = New System.Drawing.Size(170, 20)
        Me.L_f4_4.TabIndex = 4
        Me.L_f4_4.Text = "Enable save"
        Me.L_f4_4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'L_f4_3a
        '
        Me.L_f4_3a.BackColor = System.Drawing.Color.Transparent
        Me.L_f4_3a.Location = New System.Drawing.Point(0, 25)
        Me.L_f4_3a.Margin = New System.Windows.Forms.Padding(0)
        Me.L_f4_3a.Name = "L_f4_3a"
        Me.L_f4_3a.Size = New System.Drawing.Size(170, 20)
        Me.L_f4_3a.TabIndex = 3
        Me.L_f4_3a.Text = "Scene number"
        Me.L_f4_3a.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'L_f4_2
        '
        Me.L_f4_2.BackColor = System.Drawing.Color.Transparent
        Me.L_f4_2.Location = New System.Drawing.Point(0, 0)
        Me.L_f4_2.Margin = New System.Windows.Forms.Padding(0)
        Me.L_f4_2.Name = "L_f4_2"
        Me.L_f4_2.Size = New System.Drawing.Size(170, 20)
        Me.L_f4_2.TabIndex = 2
        Me.L_f4_2.Text = "Scene address (1 byte)"
        Me.L_f4_2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'P_f4_2
        '
        Me.P_f4_2.BackColor = System.Drawing.Color.White
        Me.P_f4_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.P_f4_2.Location = New System.Drawing.Point(174, 0)
        Me.P_f4_2.Margin = New System.Windows.Forms.Padding(0)
        Me.P_f4_2.MaxLength = 100
        Me.P_f4_2.Name = "P_f4_2"
        Me.P_f4_2.ReadOnly = True
        Me.P_f4_2.Size = New System.Drawing.Size(175, 20)
        Me.P_f4_2.TabIndex = 2
        '
        'P_f5
        '
        Me.P_f5.Controls.Add(Me.B_IO_9)
        Me.P_f5.Controls.Add(Me.P_f5_4)
        Me.P_f5.Controls.Add(Me.L_f5_4b)
        Me.P_f5.Controls.Add(Me.P_f5_3)
        Me.P_f5.Controls.Add(Me.L_f5_4)
        Me.P_f5.Controls.Add(Me.L_f5_3)
        Me.P_f5.Controls.Add(Me.L_f5_2)
        Me.P_f5.Controls.Add(Me.P_f5_2)
        Me.P_f5.Location = New System.Drawing.Point(0, 325)
        Me.P_f5.Name = "P_f5"
        Me.P_f5.Size = New System.Drawing.Size(369, 70)
        Me.P_f5.TabIndex = 1
        Me.P_f5.Visible = False
        '
        'B_IO_9
        '
        Me.B_IO_9.BackColor = System.Drawing.Color.Transparent
        Me.B_IO_9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_IO_9.ForeColor = System.Drawing.Color.Black
        Me.B_IO_9.Image = Global.scController.My.Resources.Resources.Icon_objectO_small
        Me.B_IO_9.Location = New System.Drawing.Point(349, 0)
        Me.B_IO_9.Name = "B_IO_9"
        Me.B_IO_9.Size = New System.Drawing.Size(20, 20)
        Me.B_IO_9.TabIndex = 12
        Me.B_IO_9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'P_f5_4
        '
        Me.P_f5_4.Location = New System.Drawing.Point(174, 50)
        Me.P_f5_4.Margin = New System.Windows.Forms.Padding(0)
        Me.P_f5_4.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.P_f5_4.Name = "P_f5_4"
        Me.P_f5_4.Size = New System.Drawing.Size(75, 20)
        Me.P_f5_4.TabIndex = 4
        '
        'L_f5_4b
        '
        Me.L_f5_4b.BackColor = System.Drawing.Color.Transparent
        Me.L_f5_4b.Location = New System.Drawing.Point(252, 50)
        Me.L_f5_4b.Margin = New System.Windows.Forms.Padding(0)
        Me.L_f5_4b.Name = "L_f5_4b"
        Me.L_f5_4b.Size = New System.Drawing.Size(97, 20)
        Me.L_f5_4b.TabIndex = 4
        Me.L_f5_4b.Text = "(0 - 255)"
        Me.L_f5_4b.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'P_f5_3
        '
        Me.P_f5_3.BackColor = System.Drawing.SystemColors.Window
        Me.P_f5_3.FormattingEnabled = True
        Me.P_f5_3.Items.AddRange(New Object() {"DPT 5.00x (1 byte)", "DPT 9.00x (2 byte)"})
        Me.P_f5_3.Location = New System.Drawing.Point(174, 25)
        Me.P_f5_3.Margin = New System.Windows.Forms.Padding(0)
        Me.P_f5_3.MaxDropDownItems = 6
        Me.P_f5_3.Name = "P_f5_3"
        Me.P_f5_3.Size = New System.Drawing.Size(175, 21)
        Me.P_f5_3.TabIndex = 3
        '
        'L_f5_4
        '
        Me.L_f5_4.BackColor = System.Drawing.Color.Transparent
        Me.L_f5_4.Location = New System.Drawing.Point(0, 50)
        Me.L_f5_4.Margin = New System.Windows.Forms.Padding(0)
        Me.L_f5_4.Name = "L_f5_4"
        Me.L_f5_4.Size = New System.Drawing.Size(170, 20)
        Me.L_f5_4.TabIndex = 4
        Me.L_f5_4.Text = "Data to send"
        Me.L_f5_4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'L_f5_3
        '
        Me.L_f5_3.BackColor = System.Drawing.Color.Transparent
        Me.L_f5_3.Location = New System.Drawing.Point(0, 25)
        Me.L_f5_3.Margin = New System.Windows.Forms.Padding(0)
        Me.L_f5_3.Name = "L_f5_3"
        Me.L_f5_3.Size = New System.Drawing.Size(170, 20)
        Me.L_f5_3.TabIndex = 3
        Me.L_f5_3.Text = "DPT"
        Me.L_f5_3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'L_f5_2
        '
        Me.L_f5_2.BackColor = System.Drawing.Color.Transparent
        Me.L_f5_2.Location = New System.Drawing.Point(0, 0)
        Me.L_f5_2.Margin = New System.Windows.Forms.Padding(0)
        Me.L_f5_2.Name = "L_f5_2"
        Me.L_f5_2.Size = New System.Drawing.Size(170, 20)
        Me.L_f5_2.TabIndex = 2
        Me.L_f5_2.Text = "Value address"
        Me.L_f5_2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'P_f5_2
        '
        Me.P_f5_2.BackColor = System.Drawing.Color.White
        Me.P_f5_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.P_f5_2.Location = New System.Drawing.Point(174, 0)
        Me.P_f5_2.Margin = New System.Windows.Forms.Padding(0)
        Me.P_f5_2.MaxLength = 100
        Me.P_f5_2.Name = "P_f5_2"
        Me.P_f5_2.ReadOnly = True
        Me.P_f5_2.Size = New System.Drawing.Size(175, 20)
        Me.P_f5_2.TabIndex = 2
        '
        'P_1
        '
        Me.P_1.BackColor = System.Drawing.Color.White
        Me.P_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.P_1.Location = New System.Drawing.Point(174, 25)
        Me.P_1.Margin = New System.Windows.Forms.Padding(0)
        Me.P_1.MaxLength = 15
        Me.P_1.Name = "P_1"
        Me.P_1.Size = New System.Drawing.Size(175, 20)
        Me.P_1.TabIndex = 1
        Me.P_1.Visible = False
        '
        'L_1
        '
        Me.L_1.BackColor = System.Drawing.Color.Transparent
        Me.L_1.Location = New System.Drawing.Point(0, 25)
        Me.L_1.Margin = New System.Windows.Forms.Padding(0)
        Me.L_1.Name = "L_1"
        Me.L_1.Size = New System.Drawing.Size(170, 20)
        Me.L_1.TabIndex = 1
        Me.L_1.Text = "Name"
        Me.L_1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.L_1.Visible = False
        '
        'P_f6
        '
        Me.P_f6.Controls.Add(Me.B_IO_12)
        Me.P_f6.Controls.Add(Me.B_IO_11)
        Me.P_f6.Controls.Add(Me.B_IO_10)
        Me.P_f6.Controls.Add(Me.P_f6_4)
        Me.P_f6.Controls.Add(Me.L_f6_4)
        Me.P_f6.Controls.Add(Me.P_f6_3)
        Me.P_f6.Controls.Add(Me.L_f6_3)
        Me.P_f6.Controls.Add(Me.L_f6_2)
        Me.P_f6.Controls.Add(Me.P_f6_2)
        Me.P_f6.Location = New System.Drawing.Point(0, 400)
        Me.P_f6.Name = "P_f6"
        Me.P_f6.Size = New System.Drawing.Size(369, 70)
        Me.P_f6.TabIndex = 4
        Me.P_f6.Visible = False
        '
        'B_IO_12
        '
        Me.B_IO_12.BackColor = System.Drawing.Color.Transparent
        Me.B_IO_12.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_IO_12.ForeColor = System.Drawing.Color.Black
        Me.B_IO_12.Image = Global.scController.My.Resources.Resources.Icon_objectIO_small
        Me.B_IO_12.Location = New System.Drawing.Point(349, 50)
        Me.B_IO_12.Name = "B_IO_12"
        Me.B_IO_12.Size = New System.Drawing.Size(20, 20)
        Me.B_IO_12.TabIndex = 9
        Me.B_IO_12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'B_IO_11
        '
        Me.B_IO_11.BackColor = System.Drawing.Color.Transparent
        Me.B_IO_11.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_IO_11.ForeColor = System.Drawing.Color.Black
        Me.B_IO_11.Image = Global.scController.My.Resources.Resources.Icon_objectIO_small
        Me.B_IO_11.Location = New System.Drawing.Point(349, 25)
        Me.B_IO_11.Name = "B_IO_11"
        Me.B_IO_11.Size = New System.Drawing.Size(20, 20)
        Me.B_IO_11.TabIndex = 8
        Me.B_IO_11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'B_IO_10
        '
        Me.B_IO_10.BackColor = System.Drawing.Color.Transparent
        Me.B_IO_10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_IO_10.ForeColor = System.Drawing.Color.Black
        Me.B_IO_10.Image = Global.scController.My.Resources.Resources.Icon_objectIO_small
        Me.B_IO_10.Location = New System.Drawing.Point(349, 0)
        Me.B_IO_10.Name = "B_IO_10"
        Me.B_IO_10.Size = New System.Drawing.Size(20, 20)
        Me.B_IO_10.TabIndex = 7
        Me.B_IO_10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'P_f6_4
        '
        Me.P_f6_4.BackColor = System.Drawing.Color.White
        Me.P_f6_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.P_f6_4.Location = New System.Drawing.Point(174, 50)
        Me.P_f6_4.Margin = New System.Windows.Forms.Padding(0)
        Me.P_f6_4.MaxLength = 100
        Me.P_f6_4.Name = "P_f6_4"
        Me.P_f6_4.ReadOnly = True
        Me.P_f6_4.Size = New System.Drawing.Size(175, 20)
        Me.P_f6_4.TabIndex = 4
        '
        'L_f6_4
        '
        Me.L_f6_4.BackColor = System.Drawing.Color.Transparent
        Me.L_f6_4.Location = New System.Drawing.Point(0, 50)
        Me.L_f6_4.Margin = New System.Windows.Forms.Padding(0)
        Me.L_f6_4.Name = "L_f6_4"
        Me.L_f6_4.Size = New System.Drawing.Size(170, 20)
        Me.L_f6_4.TabIndex = 4
        Me.L_f6_4.Text = "Blue, B (1 byte)"
        Me.L_f6_4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'P_f6_3
        '
        Me.P_f6_3.BackColor = System.Drawing.Color.White
        Me.P_f6_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.P_f6_3.Location = New System.Drawing.Point(174, 25)
        Me.P_f6_3.Margin = New System.Windows.Forms.Padding(0)
        Me.P_f6_3.MaxLength = 100
        Me.P_f6_3.Name = "P_f6_3"
        Me.P_f6_3.ReadOnly = True
        Me.P_f6_3.Size = New System.Drawing.Size(175, 20)
        Me.P_f6_3.TabIndex = 3
        '
        'L_f6_3
        '
        Me.L_f6_3.BackColor = System.Drawing.Color.Transparent
        Me.L_f6_3.Location = New System.Drawing.Point(0, 25)
        Me.L_f6_3.Margin = New System.Windows.Forms.Padding(0)
        Me.L_f6_3.Name = "L_f6_3"
        Me.L_f6_3.Size = New System.Drawing.Size(170, 20)
        Me.L_f6_3.TabIndex = 3
        Me.L_f6_3.Text = "Green, G (1 byte)"
        Me.L_f6_3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'L_f6_2
        '
        Me.L_f6_2.BackColor = System.Drawing.Color.Transparent
        Me.L_f6_2.Location = New System.Drawing.Point(0, 0)
        Me.L_f6_2.Margin = New System.Windows.Forms.Padding(0)
        Me.L_f6_2.Name = "L_f6_2"
        Me.L_f6_2.Size = New System.Drawing.Size(170, 20)
        Me.L_f6_2.TabIndex = 2
        Me.L_f6_2.Text = "Red, R (1 byte)"
        Me.L_f6_2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'P_f6_2
        '
        Me.P_f6_2.BackColor = System.Drawing.Color.White
        Me.P_f6_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.P_f6_2.Location = New System.Drawing.Point(174, 0)
        Me.P_f6_2.Margin = New System.Windows.Forms.Padding(0)
        Me.P_f6_2.MaxLength = 100
        Me.P_f6_2.Name = "P_f6_2"
        Me.P_f6_2.ReadOnly = True
        Me.P_f6_2.Size = New System.Drawing.Size(175, 20)
        Me.P_f6_2.TabIndex = 2
        '
        'gButton
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.P_f6)
        Me.Controls.Add(Me.L_1)
        Me.Controls.Add(Me.P_1)
        Me.Controls.Add(Me.P_f5)
        Me.Controls.Add(Me.P_f4)
        Me.Controls.Add(Me.P_f3)
        Me.Controls.Add(Me.P_f2)
        Me.Controls.Add(Me.P_f1)
        Me.Controls.Add(Me.P_0)
        Me.Controls.Add(Me.L_0)
        Me.Margin = New System.Windows.Forms.Padding(0)
        Me.Name = "gButton"
        Me.Size = New System.Drawing.Size(369, 600)
        Me.P_f1.ResumeLayout(False)
        Me.P_f1.PerformLayout()
        Me.P_f2.ResumeLayout(False)
        Me.P_f2.PerformLayout()
        Me.P_f3.ResumeLayout(False)
        Me.P_f3.PerformLayout()
        Me.P_f4.ResumeLayout(False)
        Me.P_f4.PerformLayout()
        Me.P_f4_4p.ResumeLayout(False)
        CType(Me.P_f4_3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.P_f5.ResumeLayout(False)
        Me.P_f5.PerformLayout()
        CType(Me.P_f5_4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.P_f6.ResumeLayout(False)
        Me.P_f6.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents L_0 As System.Windows.Forms.Label
    Friend WithEvents P_0 As System.Windows.Forms.ComboBox
    Friend WithEvents P_f1 As System.Windows.Forms.Panel
    Friend WithEvents P_f1_3 As System.Windows.Forms.ComboBox
    Friend WithEvents P_f1_2 As System.Windows.Forms.TextBox
    Friend WithEvents L_f1_2 As System.Windows.Forms.Label
    Friend WithEvents L_f1_3 As System.Windows.Forms.Label
    Friend WithEvents P_f2 As System.Windows.Forms.Panel
    Friend WithEvents L_f2_3 As System.Windows.Forms.Label
    Friend WithEvents L_f2_2 As System.Windows.Forms.Label
    Friend WithEvents P_f2_2 As System.Windows.Forms.TextBox
    Friend WithEvents P_f2_3 As System.Windows.Forms.TextBox
    Friend WithEvents P_f2_4 As System.Windows.Forms.TextBox
    Friend WithEvents L_f2_4 As System.Windows.Forms.Label
    Friend WithEvents P_f3 As System.Windows.Forms.Panel
    Friend WithEvents P_f3_3 As System.Windows.Forms.TextBox
    Friend WithEvents L_f3_3 As System.Windows.Forms.Label
    Friend WithEvents L_f3_2 As System.Windows.Forms.Label
    Friend WithEvents P_f3_2 As System.Windows.Forms.TextBox
    Friend WithEvents P_f3_4 As System.Windows.Forms.TextBox
    Friend WithEvents L_f3_4 As System.Windows.Forms.Label
    Friend WithEvents P_f4 As System.Windows.Forms.Panel
    Friend WithEvents L_f4_4 As System.Windows.Forms.Label
    Friend WithEvents L_f4_3a As System.Windows.Forms.Label
    Friend WithEvents L_f4_2 As System.Windows.Forms.Label
    Friend WithEvents P_f4_2 As System.Windows.Forms.TextBox
    Friend WithEvents L_f4_3b As System.Windows.Forms.Label
    Friend WithEvents P_f4_3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents P_f4_4p As System.Windows.Forms.Panel
    Friend WithEvents P_f4_4b As System.Windows.Forms.RadioButton
    Friend WithEvents P_f4_4a As System.Windows.Forms.RadioButton
    Friend WithEvents P_f5 As System.Windows.Forms.Panel
    Friend WithEvents L_f5_4 As System.Windows.Forms.Label
    Friend WithEvents L_f5_3 As System.Windows.Forms.Label
    Friend WithEvents L_f5_2 As System.Windows.Forms.Label
    Friend WithEvents P_f5_2 As System.Windows.Forms.TextBox
    Friend WithEvents P_f5_3 As System.Windows.Forms.ComboBox
    Friend WithEvents P_1 As System.Windows.Forms.TextBox
    Friend WithEvents L_1 As System.Windows.Forms.Label
    Friend WithEvents P_f5_4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents L_f5_4b As System.Windows.Forms.Label
    Friend WithEvents B_IO_1 As System.Windows.Forms.Label
    Friend WithEvents B_IO_3 As System.Windows.Forms.Label
    Friend WithEvents B_IO_2 As System.Windows.Forms.Label
    Friend WithEvents B_IO_4 As System.Windows.Forms.Label
    Friend WithEvents B_IO_7 As System.Windows.Forms.Label
    Friend WithEvents B_IO_6 As System.Windows.Forms.Label
    Friend WithEvents B_IO_5 As System.Windows.Forms.Label
    Friend WithEvents B_IO_8 As System.Windows.Forms.Label
    Friend WithEvents B_IO_9 As System.Windows.Forms.Label
    Friend WithEvents P_f6 As System.Windows.Forms.Panel
    Friend WithEvents B_IO_12 As System.Windows.Forms.Label
    Friend WithEvents B_IO_11 As System.Windows.Forms.Label
    Friend WithEvents B_IO_10 As System.Windows.Forms.Label
    Friend WithEvents P_f6_4 As System.Windows.Forms.TextBox
    Friend WithEvents L_f6_4 As System.Windows.Forms.Label
    Friend WithEvents P_f6_3 As System.Windows.Forms.TextBox
    Friend WithEvents L_f6_3 As System.Windows.Forms.Label
    Friend WithEvents L_f6_2 As System.Windows.Forms.Label
    Friend WithEvents P_f6_2 As System.Windows.Forms.TextBox

End Class
