<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class cBShutter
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
        Me.B_down = New System.Windows.Forms.Label()
        Me.B_up = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'L_button
        '
        Me.L_button.BackColor = System.Drawing.Color.Transparent
        Me.L_button.ForeColor = System.Drawing.Color.White
        Me.L_button.Location = New System.Drawing.Point(22, 0)
        Me.L_button.Margin = New System.Windows.Forms.Padding(0)
        Me.L_button.Name = "L_button"
        Me.L_button.Size = New System.Drawing.Size(86, 22)
        Me.L_button.TabIndex = 0
        Me.L_button.Text = "<namn>"
        Me.L_button.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'B_down
        '
        Me.B_down.BackColor = System.Drawing.Color.Transparent
        Me.B_down.ForeColor = System.Drawing.Color.White
        Me.B_down.Image = Global.scController.My.Resources.Resources.Icon_down_small
        Me.B_down.Location = New System.Drawing.Point(0, 0)
        Me.B_down.Margin = New System.Windows.Forms.Padding(0)
        Me.B_down.Name = "B_down"
        Me.B_down.Size = New System.Drawing.Size(22, 22)
        Me.B_down.TabIndex = 1
        Me.B_down.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'B_up
        '
        Me.B_up.BackColor = System.Drawing.Color.Transparent
        Me.B_up.ForeColor = System.Drawing.Color.White
        Me.B_up.Image = Global.scController.My.Resources.Resources.Icon_up_small
        Me.B_up.Location = New System.Drawing.Point(108, 0)
        Me.B_up.Margin = New System.Windows.Forms.Padding(0)
        Me.B_up.Name = "B_up"
        Me.B_up.Size = New System.Drawing.Size(22, 22)
        Me.B_up.TabIndex = 2
        Me.B_up.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cBShutter
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.BackgroundImage = Global.scController.My.Resources.Resources.Knapp130x22_std
        Me.Controls.Add(Me.B_up)
        Me.Controls.Add(Me.B_down)
        Me.Controls.Add(Me.L_button)
        Me.Margin = New System.Windows.Forms.Padding(0)
        Me.Name = "cBShutter"
        Me.Size = New System.Drawing.Size(130, 22)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents L_button As System.Windows.Forms.Label
    Friend WithEvents B_down As System.Windows.Forms.Label
    Friend WithEvents B_up As System.Windows.Forms.Label

End Class
