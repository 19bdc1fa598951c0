<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SysFrame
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
        Me.B_close = New System.Windows.Forms.Label()
        Me.B_min = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'B_close
        '
        Me.B_close.BackColor = System.Drawing.Color.Transparent
        Me.B_close.Location = New System.Drawing.Point(33, 1)
        Me.B_close.Margin = New System.Windows.Forms.Padding(0)
        Me.B_close.Name = "B_close"
        Me.B_close.Size = New System.Drawing.Size(41, 17)
        Me.B_close.TabIndex = 3
        '
        'B_min
        '
        Me.B_min.BackColor = System.Drawing.Color.Transparent
        Me.B_min.Location = New System.Drawing.Point(8, 1)
        Me.B_min.Margin = New System.Windows.Forms.Padding(0)
        Me.B_min.Name = "B_min"
        Me.B_min.Size = New System.Drawing.Size(25, 17)
        Me.B_min.TabIndex = 2
        '
        'SysFrame
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.BackgroundImage = My.Resources.Resources.Sys_std_small
        Me.Controls.Add(Me.B_close)
        Me.Controls.Add(Me.B_min)
        Me.Margin = New System.Windows.Forms.Padding(0)
        Me.Name = "SysFrame"
        Me.Size = New System.Drawing.Size(82, 26)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents B_close As System.Windows.Forms.Label
    Friend WithEvents B_min As System.Windows.Forms.Label
End Class
