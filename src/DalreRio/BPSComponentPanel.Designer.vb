<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BPSComponentPanel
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
        Me.P_icon = New System.Windows.Forms.PictureBox()
        Me.L_name = New System.Windows.Forms.Label()
        Me.C_antal = New System.Windows.Forms.ComboBox()
        CType(Me.P_icon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'P_icon
        '
        Me.P_icon.Location = New System.Drawing.Point(4, 4)
        Me.P_icon.Margin = New System.Windows.Forms.Padding(0)
        Me.P_icon.Name = "P_icon"
        Me.P_icon.Size = New System.Drawing.Size(32, 32)
        Me.P_icon.TabIndex = 0
        Me.P_icon.TabStop = False
        '
        'L_name
        '
        Me.L_name.BackColor = System.Drawing.Color.Transparent
        Me.L_name.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_name.Location = New System.Drawing.Point(40, 4)
        Me.L_name.Name = "L_name"
        Me.L_name.Size = New System.Drawing.Size(99, 32)
        Me.L_name.TabIndex = 1
        Me.L_name.Text = "< name >"
        Me.L_name.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'C_antal
        '
        Me.C_antal.DropDownHeight = 150
        Me.C_antal.FormattingEnabled = True
        Me.C_antal.IntegralHeight = False
        Me.C_antal.Items.AddRange(New Object() {"0", "5", "10", "50", "100", "500"})
        Me.C_antal.Location = New System.Drawing.Point(145, 10)
        Me.C_antal.Name = "C_antal"
        Me.C_antal.Size = New System.Drawing.Size(50, 21)
        Me.C_antal.TabIndex = 2
        '
        'BPSComponentPanel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.C_antal)
        Me.Controls.Add(Me.L_name)
        Me.Controls.Add(Me.P_icon)
        Me.Margin = New System.Windows.Forms.Padding(0)
        Me.Name = "BPSComponentPanel"
        Me.Size = New System.Drawing.Size(200, 40)
        CType(Me.P_icon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents P_icon As System.Windows.Forms.PictureBox
    Friend WithEvents L_name As System.Windows.Forms.Label
    Friend WithEvents C_antal As System.Windows.Forms.ComboBox

End Class
