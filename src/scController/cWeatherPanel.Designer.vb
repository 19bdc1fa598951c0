<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class cWeatherPanel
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
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel
        Me.I_temp = New System.Windows.Forms.Label
        Me.L_temp = New System.Windows.Forms.Label
        Me.I_wind = New System.Windows.Forms.Label
        Me.L_wind = New System.Windows.Forms.Label
        Me.I_light = New System.Windows.Forms.Label
        Me.L_light = New System.Windows.Forms.Label
        Me.I_rain = New System.Windows.Forms.Label
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.BackColor = System.Drawing.Color.Transparent
        Me.FlowLayoutPanel1.Controls.Add(Me.I_temp)
        Me.FlowLayoutPanel1.Controls.Add(Me.L_temp)
        Me.FlowLayoutPanel1.Controls.Add(Me.I_wind)
        Me.FlowLayoutPanel1.Controls.Add(Me.L_wind)
        Me.FlowLayoutPanel1.Controls.Add(Me.I_light)
        Me.FlowLayoutPanel1.Controls.Add(Me.L_light)
        Me.FlowLayoutPanel1.Controls.Add(Me.I_rain)
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(262, 25)
        Me.FlowLayoutPanel1.TabIndex = 11
        '
        'I_temp
        '
        Me.I_temp.BackColor = System.Drawing.Color.Transparent
        Me.I_temp.Image = My.Resources.Resources.Icon_temp_small
        Me.I_temp.Location = New System.Drawing.Point(5, 0)
        Me.I_temp.Margin = New System.Windows.Forms.Padding(0)
        Me.I_temp.Name = "I_temp"
        Me.I_temp.Size = New System.Drawing.Size(9, 25)
        Me.I_temp.TabIndex = 10
        Me.I_temp.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'L_temp
        '
        Me.L_temp.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_temp.ForeColor = System.Drawing.Color.White
        Me.L_temp.Location = New System.Drawing.Point(17, 0)
        Me.L_temp.Name = "L_temp"
        Me.L_temp.Size = New System.Drawing.Size(50, 25)
        Me.L_temp.TabIndex = 11
        Me.L_temp.Text = "??*C"
        Me.L_temp.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'I_wind
        '
        Me.I_wind.BackColor = System.Drawing.Color.Transparent
        Me.I_wind.Image = My.Resources.Resources.Icon_wind_small
        Me.I_wind.Location = New System.Drawing.Point(70, 0)
        Me.I_wind.Margin = New System.Windows.Forms.Padding(0)
        Me.I_wind.Name = "I_wind"
        Me.I_wind.Size = New System.Drawing.Size(13, 25)
        Me.I_wind.TabIndex = 12
        Me.I_wind.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'L_wind
        '
        Me.L_wind.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_wind.ForeColor = System.Drawing.Color.White
        Me.L_wind.Location = New System.Drawing.Point(86, 0)
        Me.L_wind.Name = "L_wind"
        Me.L_wind.Size = New System.Drawing.Size(50, 25)
        Me.L_wind.TabIndex = 13
        Me.L_wind.Text = "?? m/s"
        Me.L_wind.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'I_light
        '
        Me.I_light.BackColor = System.Drawing.Color.Transparent
        Me.I_light.Image = My.Resources.Resources.Icon_sun_small
        Me.I_light.Location = New System.Drawing.Point(139, 0)
        Me.I_light.Margin = New System.Windows.Forms.Padding(0)
        Me.I_light.Name = "I_light"
        Me.I_light.Size = New System.Drawing.Size(16, 25)
        Me.I_light.TabIndex = 14
        Me.I_light.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'L_light
        '
        Me.L_light.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_light.ForeColor = System.Drawing.Color.White
        Me.L_light.Location = New System.Drawing.Point(158, 0)
        Me.L_light.Name = "L_light"
        Me.L_light.Size = New System.Drawing.Size(65, 25)
        Me.L_light.TabIndex = 15
        Me.L_light.Text = "?? lux"
        Me.L_light.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'I_rain
        '
        Me.I_rain.BackColor = System.Drawing.Color.Transparent
        Me.I_rain.Image = My.Resources.Resources.Icon_rain_small
        Me.I_rain.Location = New System.Drawing.Point(226, 0)
        Me.I_rain.Margin = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.I_rain.Name = "I_rain"
        Me.I_rain.Size = New System.Drawing.Size(12, 25)
        Me.I_rain.TabIndex = 16
        Me.I_rain.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cWeatherPanel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.BackgroundImage = My.Resources.Resources.Controller_panelWS
        Me.Controls.Add(Me.FlowLayoutPanel1)
        Me.Margin = New System.Windows.Forms.Padding(0)
        Me.Name = "cWeatherPanel"
        Me.Size = New System.Drawing.Size(262, 25)
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents I_temp As System.Windows.Forms.Label
    Friend WithEvents L_temp As System.Windows.Forms.Label
    Friend WithEvents I_wind As System.Windows.Forms.Label
    Friend WithEvents L_wind As System.Windows.Forms.Label
    Friend WithEvents I_light As System.Windows.Forms.Label
    Friend WithEvents L_light As System.Windows.Forms.Label
    Friend WithEvents I_rain As System.Windows.Forms.Label

End Class
