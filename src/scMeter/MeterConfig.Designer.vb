<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MeterConfig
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
        Me.Pan_set = New System.Windows.Forms.Panel()
        Me.L_settings = New System.Windows.Forms.Label()
        Me.L_group = New System.Windows.Forms.Label()
        Me.Pan_grp_scroll = New System.Windows.Forms.Panel()
        Me.Pan_grp = New System.Windows.Forms.Panel()
        Me.P_scroll = New System.Windows.Forms.Panel()
        Me.B_scrollUp = New System.Windows.Forms.Label()
        Me.L_scroll = New System.Windows.Forms.Label()
        Me.B_scrollDown = New System.Windows.Forms.Label()
        Me.Pan_grp_scroll.SuspendLayout()
        Me.P_scroll.SuspendLayout()
        Me.SuspendLayout()
        '
        'Pan_set
        '
        Me.Pan_set.BackColor = System.Drawing.Color.Transparent
        Me.Pan_set.Location = New System.Drawing.Point(249, 40)
        Me.Pan_set.Margin = New System.Windows.Forms.Padding(0)
        Me.Pan_set.Name = "Pan_set"
        Me.Pan_set.Size = New System.Drawing.Size(369, 375)
        Me.Pan_set.TabIndex = 7
        '
        'L_settings
        '
        Me.L_settings.BackColor = System.Drawing.Color.Transparent
        Me.L_settings.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_settings.ForeColor = System.Drawing.Color.Black
        Me.L_settings.Location = New System.Drawing.Point(249, 10)
        Me.L_settings.Name = "L_settings"
        Me.L_settings.Size = New System.Drawing.Size(374, 15)
        Me.L_settings.TabIndex = 6
        Me.L_settings.Text = "Settings"
        Me.L_settings.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'L_group
        '
        Me.L_group.BackColor = System.Drawing.Color.Transparent
        Me.L_group.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_group.ForeColor = System.Drawing.Color.Black
        Me.L_group.Location = New System.Drawing.Point(18, 10)
        Me.L_group.Name = "L_group"
        Me.L_group.Size = New System.Drawing.Size(225, 15)
        Me.L_group.TabIndex = 4
        Me.L_group.Text = "Group"
        Me.L_group.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Pan_grp_scroll
        '
        Me.Pan_grp_scroll.BackColor = System.Drawing.Color.Transparent
        Me.Pan_grp_scroll.Controls.Add(Me.Pan_grp)
        Me.Pan_grp_scroll.Location = New System.Drawing.Point(24, 40)
        Me.Pan_grp_scroll.Margin = New System.Windows.Forms.Padding(0)
        Me.Pan_grp_scroll.Name = "Pan_grp_scroll"
        Me.Pan_grp_scroll.Size = New System.Drawing.Size(220, 350)
        Me.Pan_grp_scroll.TabIndex = 10
        '
        'Pan_grp
        '
        Me.Pan_grp.BackColor = System.Drawing.Color.Transparent
        Me.Pan_grp.Location = New System.Drawing.Point(0, 0)
        Me.Pan_grp.Margin = New System.Windows.Forms.Padding(0)
        Me.Pan_grp.Name = "Pan_grp"
        Me.Pan_grp.Size = New System.Drawing.Size(220, 350)
        Me.Pan_grp.TabIndex = 1
        '
        'P_scroll
        '
        Me.P_scroll.BackColor = System.Drawing.Color.Transparent
        Me.P_scroll.Controls.Add(Me.B_scrollUp)
        Me.P_scroll.Controls.Add(Me.L_scroll)
        Me.P_scroll.Controls.Add(Me.B_scrollDown)
        Me.P_scroll.Location = New System.Drawing.Point(84, 393)
        Me.P_scroll.Name = "P_scroll"
        Me.P_scroll.Size = New System.Drawing.Size(100, 22)
        Me.P_scroll.TabIndex = 9
        Me.P_scroll.Visible = False
        '
        'B_scrollUp
        '
        Me.B_scrollUp.BackColor = System.Drawing.Color.Transparent
        Me.B_scrollUp.Enabled = False
        Me.B_scrollUp.Image = Global.scMeter.My.Resources.Resources.Icon_up_small
        Me.B_scrollUp.Location = New System.Drawing.Point(78, 0)
        Me.B_scrollUp.Margin = New System.Windows.Forms.Padding(0)
        Me.B_scrollUp.Name = "B_scrollUp"
        Me.B_scrollUp.Size = New System.Drawing.Size(22, 22)
        Me.B_scrollUp.TabIndex = 12
        Me.B_scrollUp.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'L_scroll
        '
        Me.L_scroll.BackColor = System.Drawing.Color.Transparent
        Me.L_scroll.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_scroll.ForeColor = System.Drawing.Color.Black
        Me.L_scroll.Location = New System.Drawing.Point(25, 0)
        Me.L_scroll.Name = "L_scroll"
        Me.L_scroll.Size = New System.Drawing.Size(50, 22)
        Me.L_scroll.TabIndex = 11
        Me.L_scroll.Text = "Scroll"
        Me.L_scroll.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'B_scrollDown
        '
        Me.B_scrollDown.BackColor = System.Drawing.Color.Transparent
        Me.B_scrollDown.Image = Global.scMeter.My.Resources.Resources.Icon_down_small
        Me.B_scrollDown.Location = New System.Drawing.Point(0, 0)
        Me.B_scrollDown.Margin = New System.Windows.Forms.Padding(0)
        Me.B_scrollDown.Name = "B_scrollDown"
        Me.B_scrollDown.Size = New System.Drawing.Size(22, 22)
        Me.B_scrollDown.TabIndex = 9
        Me.B_scrollDown.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'MeterConfig
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DimGray
        Me.BackgroundImage = Global.scMeter.My.Resources.Resources.Bak_Meter_config
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Controls.Add(Me.Pan_grp_scroll)
        Me.Controls.Add(Me.P_scroll)
        Me.Controls.Add(Me.Pan_set)
        Me.Controls.Add(Me.L_settings)
        Me.Controls.Add(Me.L_group)
        Me.DoubleBuffered = True
        Me.Margin = New System.Windows.Forms.Padding(0)
        Me.Name = "MeterConfig"
        Me.Size = New System.Drawing.Size(636, 430)
        Me.Pan_grp_scroll.ResumeLayout(False)
        Me.P_scroll.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Pan_set As System.Windows.Forms.Panel
    Friend WithEvents L_settings As System.Windows.Forms.Label
    Friend WithEvents L_group As System.Windows.Forms.Label
    Friend WithEvents Pan_grp_scroll As System.Windows.Forms.Panel
    Friend WithEvents Pan_grp As System.Windows.Forms.Panel
    Friend WithEvents P_scroll As System.Windows.Forms.Panel
    Friend WithEvents B_scrollUp As System.Windows.Forms.Label
    Friend WithEvents L_scroll As System.Windows.Forms.Label
    Friend WithEvents B_scrollDown As System.Windows.Forms.Label

End Class
