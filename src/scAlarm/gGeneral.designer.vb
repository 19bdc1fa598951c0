<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class gGeneral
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
        Me.L_3 = New System.Windows.Forms.Label
        Me.P_3p = New System.Windows.Forms.Panel
        Me.P_3b = New System.Windows.Forms.RadioButton
        Me.P_3a = New System.Windows.Forms.RadioButton
        Me.P_0p.SuspendLayout()
        Me.P_3p.SuspendLayout()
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
        Me.P_1.TabIndex = 12
        '
        'L_1
        '
        Me.L_1.BackColor = System.Drawing.Color.Transparent
        Me.L_1.Enabled = False
        Me.L_1.Location = New System.Drawing.Point(0, 25)
        Me.L_1.Margin = New System.Windows.Forms.Padding(0)
        Me.L_1.Name = "L_1"
        Me.L_1.Size = New System.Drawing.Size(170, 20)
        Me.L_1.TabIndex = 14
        Me.L_1.Text = "Titel"
        Me.L_1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'P_0p
        '
        Me.P_0p.Controls.Add(Me.P_0b)
        Me.P_0p.Controls.Add(Me.P_0a)
        Me.P_0p.Location = New System.Drawing.Point(174, 0)
        Me.P_0p.Name = "P_0p"
        Me.P_0p.Size = New System.Drawing.Size(175, 20)
        Me.P_0p.TabIndex = 10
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
        Me.L_0.TabIndex = 11
        Me.L_0.Text = "Enabled"
        Me.L_0.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'L_3
        '
        Me.L_3.BackColor = System.Drawing.Color.Transparent
        Me.L_3.Enabled = False
        Me.L_3.Location = New System.Drawing.Point(0, 50)
        Me.L_3.Margin = New System.Windows.Forms.Padding(0)
        Me.L_3.Name = "L_3"
        Me.L_3.Size = New System.Drawing.Size(170, 20)
        Me.L_3.TabIndex = 3
        Me.L_3.Text = "Allow auto jump"
        Me.L_3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.L_3.Visible = False
        '
        'P_3p
        '
        Me.P_3p.Controls.Add(Me.P_3b)
        Me.P_3p.Controls.Add(Me.P_3a)
        Me.P_3p.Enabled = False
        Me.P_3p.Location = New System.Drawing.Point(174, 50)
        Me.P_3p.Name = "P_3p"
        Me.P_3p.Size = New System.Drawing.Size(175, 20)
        Me.P_3p.TabIndex = 16
        Me.P_3p.Visible = False
        '
        'P_3b
        '
        Me.P_3b.Checked = True
        Me.P_3b.Location = New System.Drawing.Point(80, 0)
        Me.P_3b.Margin = New System.Windows.Forms.Padding(0)
        Me.P_3b.Name = "P_3b"
        Me.P_3b.Size = New System.Drawing.Size(80, 20)
        Me.P_3b.TabIndex = 2
        Me.P_3b.TabStop = True
        Me.P_3b.Text = "No"
        Me.P_3b.UseVisualStyleBackColor = True
        '
        'P_3a
        '
        Me.P_3a.Location = New System.Drawing.Point(0, 0)
        Me.P_3a.Margin = New System.Windows.Forms.Padding(0)
        Me.P_3a.Name = "P_3a"
        Me.P_3a.Size = New System.Drawing.Size(80, 20)
        Me.P_3a.TabIndex = 2
        Me.P_3a.Text = "Yes"
        Me.P_3a.UseVisualStyleBackColor = True
        '
        'gGeneral
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.P_3p)
        Me.Controls.Add(Me.L_3)
        Me.Controls.Add(Me.P_1)
        Me.Controls.Add(Me.L_1)
        Me.Controls.Add(Me.P_0p)
        Me.Controls.Add(Me.L_0)
        Me.Margin = New System.Windows.Forms.Padding(0)
        Me.Name = "gGeneral"
        Me.Size = New System.Drawing.Size(369, 375)
        Me.P_0p.ResumeLayout(False)
        Me.P_3p.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents P_1 As System.Windows.Forms.TextBox
    Friend WithEvents L_1 As System.Windows.Forms.Label
    Friend WithEvents P_0p As System.Windows.Forms.Panel
    Friend WithEvents P_0b As System.Windows.Forms.RadioButton
    Friend WithEvents P_0a As System.Windows.Forms.RadioButton
    Friend WithEvents L_0 As System.Windows.Forms.Label
    Friend WithEvents L_3 As System.Windows.Forms.Label
    Friend WithEvents P_3p As System.Windows.Forms.Panel
    Friend WithEvents P_3b As System.Windows.Forms.RadioButton
    Friend WithEvents P_3a As System.Windows.Forms.RadioButton
End Class
