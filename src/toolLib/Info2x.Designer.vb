<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Info2x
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
        Me.L_titel = New System.Windows.Forms.Label
        Me.L_text = New System.Windows.Forms.Label
        Me.B_ok = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'L_titel
        '
        Me.L_titel.BackColor = System.Drawing.Color.Transparent
        Me.L_titel.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_titel.ForeColor = System.Drawing.Color.LightGray
        Me.L_titel.Location = New System.Drawing.Point(6, 6)
        Me.L_titel.Name = "L_titel"
        Me.L_titel.Size = New System.Drawing.Size(488, 32)
        Me.L_titel.TabIndex = 3
        Me.L_titel.Text = "< titel >"
        Me.L_titel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'L_text
        '
        Me.L_text.BackColor = System.Drawing.Color.Transparent
        Me.L_text.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_text.ForeColor = System.Drawing.Color.White
        Me.L_text.Location = New System.Drawing.Point(20, 50)
        Me.L_text.Name = "L_text"
        Me.L_text.Size = New System.Drawing.Size(460, 90)
        Me.L_text.TabIndex = 4
        Me.L_text.Text = "< infotext >"
        '
        'B_ok
        '
        Me.B_ok.BackColor = System.Drawing.Color.Transparent
        Me.B_ok.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_ok.ForeColor = System.Drawing.Color.White
        Me.B_ok.Image = My.Resources.Resources.Knapp120x44_std
        Me.B_ok.Location = New System.Drawing.Point(360, 159)
        Me.B_ok.Margin = New System.Windows.Forms.Padding(0)
        Me.B_ok.Name = "B_ok"
        Me.B_ok.Size = New System.Drawing.Size(120, 44)
        Me.B_ok.TabIndex = 5
        Me.B_ok.Text = "Ok"
        Me.B_ok.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Info2x
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.Bak_infobox_big
        Me.ClientSize = New System.Drawing.Size(500, 206)
        Me.Controls.Add(Me.B_ok)
        Me.Controls.Add(Me.L_text)
        Me.Controls.Add(Me.L_titel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Info2x"
        Me.Opacity = 0.95
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Info2x"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents L_titel As System.Windows.Forms.Label
    Friend WithEvents L_text As System.Windows.Forms.Label
    Friend WithEvents B_ok As System.Windows.Forms.Label
End Class
