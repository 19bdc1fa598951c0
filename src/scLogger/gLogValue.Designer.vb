<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class gLogValue
    Inherits System.Windows.Forms.UserControl

    'UserControl überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.P_1 = New System.Windows.Forms.TextBox()
        Me.L_1 = New System.Windows.Forms.Label()
        Me.P_0p = New System.Windows.Forms.Panel()
        Me.P_0b = New System.Windows.Forms.RadioButton()
        Me.P_0a = New System.Windows.Forms.RadioButton()
        Me.L_0 = New System.Windows.Forms.Label()
        Me.P_2 = New System.Windows.Forms.TextBox()
        Me.L_2 = New System.Windows.Forms.Label()
        Me.L_3 = New System.Windows.Forms.Label()
        Me.L_4 = New System.Windows.Forms.Label()
        Me.P_4 = New System.Windows.Forms.TextBox()
        Me.P_3a = New System.Windows.Forms.ComboBox()
        Me.P_3b = New System.Windows.Forms.ComboBox()
        Me.L_3b = New System.Windows.Forms.Label()
        Me.B_IO_1 = New System.Windows.Forms.Label()
        Me.P_0p.SuspendLayout()
        Me.SuspendLayout()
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
        Me.L_2.Text = "Value address"
        Me.L_2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        Me.L_3.Text = "DPT"
        Me.L_3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        Me.L_4.Text = "Unit"
        Me.L_4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'P_4
        '
        Me.P_4.BackColor = System.Drawing.SystemColors.Window
        Me.P_4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.P_4.Enabled = False
        Me.P_4.Location = New System.Drawing.Point(174, 100)
        Me.P_4.Margin = New System.Windows.Forms.Padding(0)
        Me.P_4.MaxLength = 5
        Me.P_4.Name = "P_4"
        Me.P_4.Size = New System.Drawing.Size(80, 20)
        Me.P_4.TabIndex = 4
        '
        'P_3a
        '
        Me.P_3a.BackColor = System.Drawing.SystemColors.Window
        Me.P_3a.FormattingEnabled = True
        Me.P_3a.Location = New System.Drawing.Point(174, 75)
        Me.P_3a.Margin = New System.Windows.Forms.Padding(0)
        Me.P_3a.MaxDropDownItems = 6
        Me.P_3a.Name = "P_3a"
        Me.P_3a.Size = New System.Drawing.Size(50, 21)
        Me.P_3a.TabIndex = 3
        '
        'P_3b
        '
        Me.P_3b.BackColor = System.Drawing.SystemColors.Window
        Me.P_3b.FormattingEnabled = True
        Me.P_3b.Location = New System.Drawing.Point(234, 75)
        Me.P_3b.Margin = New System.Windows.Forms.Padding(0)
        Me.P_3b.MaxDropDownItems = 6
        Me.P_3b.Name = "P_3b"
        Me.P_3b.Size = New System.Drawing.Size(75, 21)
        Me.P_3b.TabIndex = 5
        '
        'L_3b
        '
        Me.L_3b.BackColor = System.Drawing.Color.Transparent
        Me.L_3b.Enabled = False
        Me.L_3b.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_3b.Location = New System.Drawing.Point(224, 75)
        Me.L_3b.Margin = New System.Windows.Forms.Padding(0)
        Me.L_3b.Name = "L_3b"
        Me.L_3b.Size = New System.Drawing.Size(10, 20)
        Me.L_3b.TabIndex = 6
        Me.L_3b.Text = "."
        Me.L_3b.TextAlign = System.Drawing.ContentAlignment.BottomCenter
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
        'gLogValue
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.B_IO_1)
        Me.Controls.Add(Me.L_3b)
        Me.Controls.Add(Me.P_3b)
        Me.Controls.Add(Me.P_3a)
        Me.Controls.Add(Me.P_4)
        Me.Controls.Add(Me.L_4)
        Me.Controls.Add(Me.L_3)
        Me.Controls.Add(Me.P_2)
        Me.Controls.Add(Me.L_2)
        Me.Controls.Add(Me.P_1)
        Me.Controls.Add(Me.L_1)
        Me.Controls.Add(Me.P_0p)
        Me.Controls.Add(Me.L_0)
        Me.Margin = New System.Windows.Forms.Padding(0)
        Me.Name = "gLogValue"
        Me.Size = New System.Drawing.Size(369, 375)
        Me.P_0p.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents P_1 As System.Windows.Forms.TextBox
    Friend WithEvents L_1 As System.Windows.Forms.Label
    Friend WithEvents P_0p As System.Windows.Forms.Panel
    Friend WithEvents P_0b As System.Windows.Forms.RadioButton
    Friend WithEvents P_0a As System.Windows.Forms.RadioButton
    Friend WithEvents L_0 As System.Windows.Forms.Label
    Friend WithEvents P_2 As System.Windows.Forms.TextBox
    Friend WithEvents L_2 As System.Windows.Forms.Label
    Friend WithEvents L_3 As System.Windows.Forms.Label
    Friend WithEvents L_4 As System.Windows.Forms.Label
    Friend WithEvents P_4 As System.Windows.Forms.TextBox
    Friend WithEvents P_3a As System.Windows.Forms.ComboBox
    Friend WithEvents P_3b As System.Windows.Forms.ComboBox
    Friend WithEvents L_3b As System.Windows.Forms.Label
    Friend WithEvents B_IO_1 As System.Windows.Forms.Label

End Class
