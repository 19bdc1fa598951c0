<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ColorWheel1x
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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
        Me.L_titel = New System.Windows.Forms.Label()
        Me.L_text = New System.Windows.Forms.Label()
        Me.B_ok = New System.Windows.Forms.Label()
        Me.B_cancel = New System.Windows.Forms.Label()
        Me.P_wheel = New System.Windows.Forms.PictureBox()
        Me.L_color = New System.Windows.Forms.Label()
        CType(Me.P_wheel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'L_titel
        '
        Me.L_titel.BackColor = System.Drawing.Color.Transparent
        Me.L_titel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_titel.ForeColor = System.Drawing.Color.LightGray
        Me.L_titel.Location = New System.Drawing.Point(5, 5)
        Me.L_titel.Name = "L_titel"
        Me.L_titel.Size = New System.Drawing.Size(240, 16)
        Me.L_titel.TabIndex = 2
        Me.L_titel.Text = "< titel >"
        Me.L_titel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'L_text
        '
        Me.L_text.BackColor = System.Drawing.Color.Transparent
        Me.L_text.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_text.ForeColor = System.Drawing.Color.White
        Me.L_text.Location = New System.Drawing.Point(95, 194)
        Me.L_text.Name = "L_text"
        Me.L_text.Size = New System.Drawing.Size(60, 11)
        Me.L_text.TabIndex = 3
        Me.L_text.Text = "< info >"
        Me.L_text.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'B_ok
        '
        Me.B_ok.BackColor = System.Drawing.Color.Transparent
        Me.B_ok.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_ok.ForeColor = System.Drawing.Color.White
        Me.B_ok.Image = My.Resources.Resources.Knapp60x22_std
        Me.B_ok.Location = New System.Drawing.Point(180, 194)
        Me.B_ok.Margin = New System.Windows.Forms.Padding(0)
        Me.B_ok.Name = "B_ok"
        Me.B_ok.Size = New System.Drawing.Size(60, 22)
        Me.B_ok.TabIndex = 4
        Me.B_ok.Text = "Ok"
        Me.B_ok.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'B_cancel
        '
        Me.B_cancel.BackColor = System.Drawing.Color.Transparent
        Me.B_cancel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_cancel.ForeColor = System.Drawing.Color.White
        Me.B_cancel.Image = My.Resources.Resources.Knapp60x22_std
        Me.B_cancel.Location = New System.Drawing.Point(10, 194)
        Me.B_cancel.Margin = New System.Windows.Forms.Padding(0)
        Me.B_cancel.Name = "B_cancel"
        Me.B_cancel.Size = New System.Drawing.Size(60, 22)
        Me.B_cancel.TabIndex = 5
        Me.B_cancel.Text = "Cancel"
        Me.B_cancel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'P_wheel
        '
        Me.P_wheel.BackColor = System.Drawing.Color.Transparent
        Me.P_wheel.BackgroundImage = My.Resources.Resources.ColorWheel_small
        Me.P_wheel.Cursor = System.Windows.Forms.Cursors.Default
        Me.P_wheel.Location = New System.Drawing.Point(40, 23)
        Me.P_wheel.Name = "P_wheel"
        Me.P_wheel.Size = New System.Drawing.Size(170, 170)
        Me.P_wheel.TabIndex = 6
        Me.P_wheel.TabStop = False
        '
        'L_color
        '
        Me.L_color.BackColor = System.Drawing.Color.Transparent
        Me.L_color.Location = New System.Drawing.Point(95, 206)
        Me.L_color.Name = "L_color"
        Me.L_color.Size = New System.Drawing.Size(60, 8)
        Me.L_color.TabIndex = 7
        '
        'ColorWheel1x
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImage = My.Resources.Resources.Bak_colorwheel_small
        Me.ClientSize = New System.Drawing.Size(250, 218)
        Me.Controls.Add(Me.L_color)
        Me.Controls.Add(Me.P_wheel)
        Me.Controls.Add(Me.B_cancel)
        Me.Controls.Add(Me.B_ok)
        Me.Controls.Add(Me.L_text)
        Me.Controls.Add(Me.L_titel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ColorWheel1x"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " ColorWheel1x"
        Me.TopMost = True
        CType(Me.P_wheel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents L_titel As System.Windows.Forms.Label
    Friend WithEvents L_text As System.Windows.Forms.Label
    Friend WithEvents B_ok As System.Windows.Forms.Label
    Friend WithEvents B_cancel As System.Windows.Forms.Label
    Friend WithEvents P_wheel As System.Windows.Forms.PictureBox
    Friend WithEvents L_color As System.Windows.Forms.Label

End Class
