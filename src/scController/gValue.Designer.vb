<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class gValue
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
        Me.L_0 = New System.Windows.Forms.Label()
        Me.L_1 = New System.Windows.Forms.Label()
        Me.P_0p = New System.Windows.Forms.Panel()
        Me.P_0b = New System.Windows.Forms.RadioButton()
        Me.P_0a = New System.Windows.Forms.RadioButton()
        Me.P_1 = New System.Windows.Forms.TextBox()
        Me.B_IO_1 = New System.Windows.Forms.Label()
        Me.P_0p.SuspendLayout()
        Me.SuspendLayout()
        '
        'L_0
        '
        Me.L_0.BackColor = System.Drawing.Color.Transparent
        Me.L_0.Location = New System.Drawing.Point(0, 0)
        Me.L_0.Margin = New System.Windows.Forms.Padding(0)
        Me.L_0.Name = "L_0"
        Me.L_0.Size = New System.Drawing.Size(170, 20)
        Me.L_0.TabIndex = 2
        Me.L_0.Text = "Show < name >"
        Me.L_0.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'L_1
        '
        Me.L_1.BackColor = System.Drawing.Color.Transparent
        Me.L_1.Enabled = False
        Me.L_1.Location = New System.Drawing.Point(0, 25)
        Me.L_1.Margin = New System.Windows.Forms.Padding(0)
        Me.L_1.Name = "L_1"
        Me.L_1.Size = New System.Drawing.Size(170, 20)
        Me.L_1.TabIndex = 8
        Me.L_1.Text = "Value address (2 byte)"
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
        'P_1
        '
        Me.P_1.BackColor = System.Drawing.SystemColors.Window
        Me.P_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.P_1.Enabled = False
        Me.P_1.Location = New System.Drawing.Point(174, 25)
        Me.P_1.Margin = New System.Windows.Forms.Padding(0)
        Me.P_1.MaxLength = 100
        Me.P_1.Name = "P_1"
        Me.P_1.ReadOnly = True
        Me.P_1.Size = New System.Drawing.Size(175, 20)
        Me.P_1.TabIndex = 1
        '
        'B_IO_1
        '
        Me.B_IO_1.BackColor = System.Drawing.Color.Transparent
        Me.B_IO_1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_IO_1.ForeColor = System.Drawing.Color.Black
        Me.B_IO_1.Image = Global.scController.My.Resources.Resources.Icon_objectI_small
        Me.B_IO_1.Location = New System.Drawing.Point(349, 25)
        Me.B_IO_1.Name = "B_IO_1"
        Me.B_IO_1.Size = New System.Drawing.Size(20, 20)
        Me.B_IO_1.TabIndex = 10
        Me.B_IO_1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'gValue
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.B_IO_1)
        Me.Controls.Add(Me.P_1)
        Me.Controls.Add(Me.P_0p)
        Me.Controls.Add(Me.L_1)
        Me.Controls.Add(Me.L_0)
        Me.Margin = New System.Windows.Forms.Padding(0)
        Me.Name = "gValue"
        Me.Size = New System.Drawing.Size(369, 375)
        Me.P_0p.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents L_0 As System.Windows.Forms.Label
    Friend WithEvents L_1 As System.Windows.Forms.Label
    Friend WithEvents P_0p As System.Windows.Forms.Panel
    Friend WithEvents P_0b As System.Windows.Forms.RadioButton
    Friend WithEvents P_0a As System.Windows.Forms.RadioButton
    Friend WithEvents P_1 As System.Windows.Forms.TextBox
    Friend WithEvents B_IO_1 As System.Windows.Forms.Label

End Class
