<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Meter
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Meter))
        Me.L_meterTitel = New System.Windows.Forms.Label()
        Me.L_currentMeter = New System.Windows.Forms.Label()
        Me.B_next = New System.Windows.Forms.Label()
        Me.B_prev = New System.Windows.Forms.Label()
        Me.L_recentTitel = New System.Windows.Forms.Label()
        Me.L_energyTitel = New System.Windows.Forms.Label()
        Me.L_powerTitel = New System.Windows.Forms.Label()
        Me.L_energyValue = New System.Windows.Forms.Label()
        Me.L_energyTime = New System.Windows.Forms.Label()
        Me.L_powerTime = New System.Windows.Forms.Label()
        Me.L_powerValue = New System.Windows.Forms.Label()
        Me.P_fault = New System.Windows.Forms.PictureBox()
        Me.SaveFilePath = New System.Windows.Forms.SaveFileDialog()
        Me.P_menu = New scAlarm.cMenu()
        Me.L_barMin = New System.Windows.Forms.Label()
        Me.L_barMax = New System.Windows.Forms.Label()
        Me.L_bar = New System.Windows.Forms.Label()
        CType(Me.P_fault, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'L_meterTitel
        '
        Me.L_meterTitel.BackColor = System.Drawing.Color.Transparent
        Me.L_meterTitel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_meterTitel.Location = New System.Drawing.Point(40, 20)
        Me.L_meterTitel.Name = "L_meterTitel"
        Me.L_meterTitel.Size = New System.Drawing.Size(225, 25)
        Me.L_meterTitel.TabIndex = 4
        Me.L_meterTitel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'L_currentMeter
        '
        Me.L_currentMeter.BackColor = System.Drawing.Color.Transparent
        Me.L_currentMeter.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_currentMeter.Location = New System.Drawing.Point(288, 20)
        Me.L_currentMeter.Name = "L_currentMeter"
        Me.L_currentMeter.Size = New System.Drawing.Size(50, 25)
        Me.L_currentMeter.TabIndex = 15
        Me.L_currentMeter.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'B_next
        '
        Me.B_next.BackColor = System.Drawing.Color.Transparent
        Me.B_next.Image = My.Resources.Icon_next_small
        Me.B_next.Location = New System.Drawing.Point(338, 22)
        Me.B_next.Margin = New System.Windows.Forms.Padding(0)
        Me.B_next.Name = "B_next"
        Me.B_next.Size = New System.Drawing.Size(22, 22)
        Me.B_next.TabIndex = 14
        Me.B_next.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.B_next.Visible = False
        '
        'B_prev
        '
        Me.B_prev.BackColor = System.Drawing.Color.Transparent
        Me.B_prev.Image = My.Resources.Icon_prev_small
        Me.B_prev.Location = New System.Drawing.Point(266, 22)
        Me.B_prev.Margin = New System.Windows.Forms.Padding(0)
        Me.B_prev.Name = "B_prev"
        Me.B_prev.Size = New System.Drawing.Size(22, 22)
        Me.B_prev.TabIndex = 13
        Me.B_prev.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.B_prev.Visible = False
        '
        'L_recentTitel
        '
        Me.L_recentTitel.BackColor = System.Drawing.Color.Transparent
        Me.L_recentTitel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_recentTitel.Location = New System.Drawing.Point(20, 135)
        Me.L_recentTitel.Name = "L_recentTitel"
        Me.L_recentTitel.Size = New System.Drawing.Size(200, 15)
        Me.L_recentTitel.TabIndex = 16
        Me.L_recentTitel.Text = "Recent power values"
        Me.L_recentTitel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'L_energyTitel
        '
        Me.L_energyTitel.BackColor = System.Drawing.Color.Transparent
        Me.L_energyTitel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_energyTitel.Location = New System.Drawing.Point(20, 55)
        Me.L_energyTitel.Name = "L_energyTitel"
        Me.L_energyTitel.Size = New System.Drawing.Size(200, 15)
        Me.L_energyTitel.TabIndex = 17
        Me.L_energyTitel.Text = "Meter reading"
        Me.L_energyTitel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'L_powerTitel
        '
        Me.L_powerTitel.BackColor = System.Drawing.Color.Transparent
        Me.L_powerTitel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_powerTitel.Location = New System.Drawing.Point(20, 95)
        Me.L_powerTitel.Name = "L_powerTitel"
        Me.L_powerTitel.Size = New System.Drawing.Size(200, 15)
        Me.L_powerTitel.TabIndex = 18
        Me.L_powerTitel.Text = "Instantaneous power"
        Me.L_powerTitel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'L_energyValue
        '
        Me.L_energyValue.BackColor = System.Drawing.Color.Transparent
        Me.L_energyValue.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_energyValue.Location = New System.Drawing.Point(25, 70)
        Me.L_energyValue.Name = "L_energyValue"
        Me.L_energyValue.Size = New System.Drawing.Size(150, 20)
        Me.L_energyValue.TabIndex = 19
        Me.L_energyValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'L_energyTime
        '
        Me.L_energyTime.BackColor = System.Drawing.Color.Transparent
        Me.L_energyTime.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_energyTime.Location = New System.Drawing.Point(247, 70)
        Me.L_energyTime.Name = "L_energyTime"
        Me.L_energyTime.Size = New System.Drawing.Size(110, 20)
        Me.L_energyTime.TabIndex = 20
        Me.L_energyTime.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'L_powerTime
        '
        Me.L_powerTime.BackColor = System.Drawing.Color.Transparent
        Me.L_powerTime.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_powerTime.Location = New System.Drawing.Point(247, 110)
        Me.L_powerTime.Name = "L_powerTime"
        Me.L_powerTime.Size = New System.Drawing.Size(110, 20)
        Me.L_powerTime.TabIndex = 22
        Me.L_powerTime.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'L_powerValue
        '
        Me.L_powerValue.BackColor = System.Drawing.Color.Transparent
        Me.L_powerValue.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_powerValue.Location = New System.Drawing.Point(25, 110)
        Me.L_powerValue.Name = "L_powerValue"
        Me.L_powerValue.Size = New System.Drawing.Size(150, 20)
        Me.L_powerValue.TabIndex = 21
        Me.L_powerValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'P_fault
        '
        Me.P_fault.BackColor = System.Drawing.Color.Transparent
        Me.P_fault.Image = My.Resources.Icon_indOk_small
        Me.P_fault.Location = New System.Drawing.Point(22, 25)
        Me.P_fault.Margin = New System.Windows.Forms.Padding(0)
        Me.P_fault.Name = "P_fault"
        Me.P_fault.Size = New System.Drawing.Size(16, 16)
        Me.P_fault.TabIndex = 23
        Me.P_fault.TabStop = False
        '
        'SaveFilePath
        '
        Me.SaveFilePath.DefaultExt = "xml"
        Me.SaveFilePath.Filter = "XML files|*.xml"
        '
        'P_menu
        '
        Me.P_menu.BackColor = System.Drawing.Color.Transparent
        Me.P_menu.BackgroundImage = CType(resources.GetObject("P_menu.BackgroundImage"), System.Drawing.Image)
        Me.P_menu.Location = New System.Drawing.Point(244, 141)
        Me.P_menu.Margin = New System.Windows.Forms.Padding(0)
        Me.P_menu.Name = "P_menu"
        Me.P_menu.Size = New System.Drawing.Size(84, 74)
        Me.P_menu.TabIndex = 24
        Me.P_menu.Visible = False
        '
        'L_barMin
        '
        Me.L_barMin.BackColor = System.Drawing.Color.Transparent
        Me.L_barMin.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_barMin.Location = New System.Drawing.Point(36, 155)
        Me.L_barMin.Name = "L_barMin"
        Me.L_barMin.Size = New System.Drawing.Size(100, 15)
        Me.L_barMin.TabIndex = 25
        Me.L_barMin.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'L_barMax
        '
        Me.L_barMax.BackColor = System.Drawing.Color.Transparent
        Me.L_barMax.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_barMax.Location = New System.Drawing.Point(260, 155)
        Me.L_barMax.Name = "L_barMax"
        Me.L_barMax.Size = New System.Drawing.Size(100, 15)
        Me.L_barMax.TabIndex = 26
        Me.L_barMax.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'L_bar
        '
        Me.L_bar.BackColor = System.Drawing.Color.Transparent
        Me.L_bar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_bar.Location = New System.Drawing.Point(41, 171)
        Me.L_bar.Name = "L_bar"
        Me.L_bar.Size = New System.Drawing.Size(300, 13)
        Me.L_bar.TabIndex = 27
        Me.L_bar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Meter
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DimGray
        Me.BackgroundImage = My.Resources.Bak_Meter_small
        Me.Controls.Add(Me.P_menu)
        Me.Controls.Add(Me.L_bar)
        Me.Controls.Add(Me.L_barMax)
        Me.Controls.Add(Me.L_barMin)
        Me.Controls.Add(Me.P_fault)
        Me.Controls.Add(Me.L_powerTime)
        Me.Controls.Add(Me.L_powerValue)
        Me.Controls.Add(Me.L_energyTime)
        Me.Controls.Add(Me.L_energyValue)
        Me.Controls.Add(Me.L_powerTitel)
        Me.Controls.Add(Me.L_energyTitel)
        Me.Controls.Add(Me.L_recentTitel)
        Me.Controls.Add(Me.L_currentMeter)
        Me.Controls.Add(Me.B_next)
        Me.Controls.Add(Me.B_prev)
        Me.Controls.Add(Me.L_meterTitel)
        Me.Margin = New System.Windows.Forms.Padding(0)
        Me.Name = "Meter"
        Me.Size = New System.Drawing.Size(382, 215)
        CType(Me.P_fault, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents L_meterTitel As System.Windows.Forms.Label
    Friend WithEvents L_currentMeter As System.Windows.Forms.Label
    Friend WithEvents B_next As System.Windows.Forms.Label
    Friend WithEvents B_prev As System.Windows.Forms.Label
    Friend WithEvents L_recentTitel As System.Windows.Forms.Label
    Friend WithEvents L_energyTitel As System.Windows.Forms.Label
    Friend WithEvents L_powerTitel As System.Windows.Forms.Label
    Friend WithEvents L_energyValue As System.Windows.Forms.Label
    Friend WithEvents L_energyTime As System.Windows.Forms.Label
    Friend WithEvents L_powerTime As System.Windows.Forms.Label
    Friend WithEvents L_powerValue As System.Windows.Forms.Label
    Friend WithEvents P_fault As System.Windows.Forms.PictureBox
    Friend WithEvents P_menu As scAlarm.cMenu
    Friend WithEvents SaveFilePath As System.Windows.Forms.SaveFileDialog
    Friend WithEvents L_barMin As System.Windows.Forms.Label
    Friend WithEvents L_barMax As System.Windows.Forms.Label
    Friend WithEvents L_bar As System.Windows.Forms.Label

End Class
