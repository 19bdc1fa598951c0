<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class cAlarmPanel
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
        Me.L_time = New System.Windows.Forms.Label
        Me.L_text = New System.Windows.Forms.Label
        Me.L_name = New System.Windows.Forms.Label
        Me.L_titel = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'L_time
        '
        Me.L_time.BackColor = System.Drawing.Color.Transparent
        Me.L_time.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_time.ForeColor = System.Drawing.Color.Gainsboro
        Me.L_time.Location = New System.Drawing.Point(91, 67)
        Me.L_time.Name = "L_time"
        Me.L_time.Size = New System.Drawing.Size(160, 22)
        Me.L_time.TabIndex = 10
        Me.L_time.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'L_text
        '
        Me.L_text.BackColor = System.Drawing.Color.Transparent
        Me.L_text.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_text.ForeColor = System.Drawing.Color.White
        Me.L_text.Location = New System.Drawing.Point(0, 36)
        Me.L_text.Name = "L_text"
        Me.L_text.Size = New System.Drawing.Size(342, 30)
        Me.L_text.TabIndex = 9
        Me.L_text.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'L_name
        '
        Me.L_name.BackColor = System.Drawing.Color.Transparent
        Me.L_name.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_name.ForeColor = System.Drawing.Color.White
        Me.L_name.Location = New System.Drawing.Point(0, 16)
        Me.L_name.Name = "L_name"
        Me.L_name.Size = New System.Drawing.Size(342, 20)
        Me.L_name.TabIndex = 8
        Me.L_name.Text = "No active alarms"
        Me.L_name.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'L_titel
        '
        Me.L_titel.BackColor = System.Drawing.Color.Transparent
        Me.L_titel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_titel.ForeColor = System.Drawing.Color.Gainsboro
        Me.L_titel.Location = New System.Drawing.Point(0, 0)
        Me.L_titel.Margin = New System.Windows.Forms.Padding(0)
        Me.L_titel.Name = "L_titel"
        Me.L_titel.Size = New System.Drawing.Size(342, 16)
        Me.L_titel.TabIndex = 7
        Me.L_titel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cAlarmPanel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.L_name)
        Me.Controls.Add(Me.L_time)
        Me.Controls.Add(Me.L_text)
        Me.Controls.Add(Me.L_titel)
        Me.Margin = New System.Windows.Forms.Padding(0)
        Me.Name = "cAlarmPanel"
        Me.Size = New System.Drawing.Size(342, 90)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents L_time As System.Windows.Forms.Label
    Friend WithEvents L_text As System.Windows.Forms.Label
    Friend WithEvents L_name As System.Windows.Forms.Label
    Friend WithEvents L_titel As System.Windows.Forms.Label

End Class
