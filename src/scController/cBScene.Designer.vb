<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class cBScene
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.L_button = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'L_button
        '
        Me.L_button.BackColor = System.Drawing.Color.Transparent
        Me.L_button.ForeColor = System.Drawing.Color.White
        Me.L_button.Location = New System.Drawing.Point(0, 0)
        Me.L_button.Margin = New System.Windows.Forms.Padding(0)
        Me.L_button.Name = "L_button"
        Me.L_button.Size = New System.Drawing.Size(130, 22)
        Me.L_button.TabIndex = 0
        Me.L_button.Text = "<namn>"
        Me.L_button.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cBValue
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.L_button)
        Me.Margin = New System.Windows.Forms.Padding(0)
        Me.Name = "cBValue"
        Me.Size = New System.Drawing.Size(130, 22)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents L_button As System.Windows.Forms.Label

End Class
