<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class About1x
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.L_version = New System.Windows.Forms.Label()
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
        Me.L_titel.TabIndex = 3
        Me.L_titel.Text = "< titel >"
        Me.L_titel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'L_text
        '
        Me.L_text.BackColor = System.Drawing.Color.Transparent
        Me.L_text.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_text.ForeColor = System.Drawing.Color.White
        Me.L_text.Location = New System.Drawing.Point(10, 25)
        Me.L_text.Name = "L_text"
        Me.L_text.Size = New System.Drawing.Size(230, 30)
        Me.L_text.TabIndex = 4
        Me.L_text.Text = "< infotext >"
        '
        'B_ok
        '
        Me.B_ok.BackColor = System.Drawing.Color.Transparent
        Me.B_ok.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_ok.ForeColor = System.Drawing.Color.White
        Me.B_ok.Image = My.Resources.Resources.Knapp60x22_std
        Me.B_ok.Location = New System.Drawing.Point(180, 79)
        Me.B_ok.Margin = New System.Windows.Forms.Padding(0)
        Me.B_ok.Name = "B_ok"
        Me.B_ok.Size = New System.Drawing.Size(60, 22)
        Me.B_ok.TabIndex = 5
        Me.B_ok.Text = "Ok"
        Me.B_ok.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Image = My.Resources.Resources.TB_logo_small
        Me.Label1.Location = New System.Drawing.Point(10, 80)
        Me.Label1.Margin = New System.Windows.Forms.Padding(0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(127, 21)
        Me.Label1.TabIndex = 6
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'L_version
        '
        Me.L_version.BackColor = System.Drawing.Color.Transparent
        Me.L_version.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_version.ForeColor = System.Drawing.Color.White
        Me.L_version.Location = New System.Drawing.Point(10, 60)
        Me.L_version.Name = "L_version"
        Me.L_version.Size = New System.Drawing.Size(230, 15)
        Me.L_version.TabIndex = 7
        Me.L_version.Text = "< version >"
        Me.L_version.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'About1x
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.Bak_infobox_small
        Me.ClientSize = New System.Drawing.Size(250, 103)
        Me.Controls.Add(Me.L_version)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.B_ok)
        Me.Controls.Add(Me.L_text)
        Me.Controls.Add(Me.L_titel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "About1x"
        Me.Opacity = 0.95R
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "About1x"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents L_titel As System.Windows.Forms.Label
    Friend WithEvents L_text As System.Windows.Forms.Label
    Friend WithEvents B_ok As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents L_version As System.Windows.Forms.Label

End Class
