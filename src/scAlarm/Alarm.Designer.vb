<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Alarm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Alarm))
        Me.L_listTitel = New System.Windows.Forms.Label()
        Me.A_prev = New System.Windows.Forms.Label()
        Me.A_next = New System.Windows.Forms.Label()
        Me.L_currentAlarm = New System.Windows.Forms.Label()
        Me.B_ack = New System.Windows.Forms.Label()
        Me.SaveFilePath = New System.Windows.Forms.SaveFileDialog()
        Me.L_list = New System.Windows.Forms.Label()
        Me.P_menu = New scAlarm.cMenu()
        Me.P_alarm = New scAlarm.cAlarmPanel()
        Me.SuspendLayout()
        '
        'L_listTitel
        '
        Me.L_listTitel.BackColor = System.Drawing.Color.Transparent
        Me.L_listTitel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_listTitel.Location = New System.Drawing.Point(20, 105)
        Me.L_listTitel.Name = "L_listTitel"
        Me.L_listTitel.Size = New System.Drawing.Size(120, 25)
        Me.L_listTitel.TabIndex = 3
        Me.L_listTitel.Text = "Recent alarms"
        Me.L_listTitel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'A_prev
        '
        Me.A_prev.BackColor = System.Drawing.Color.Transparent
        Me.A_prev.Image = My.Resources.Icon_up_small
        Me.A_prev.Location = New System.Drawing.Point(142, 107)
        Me.A_prev.Margin = New System.Windows.Forms.Padding(0)
        Me.A_prev.Name = "A_prev"
        Me.A_prev.Size = New System.Drawing.Size(22, 22)
        Me.A_prev.TabIndex = 10
        Me.A_prev.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A_prev.Visible = False
        '
        'A_next
        '
        Me.A_next.BackColor = System.Drawing.Color.Transparent
        Me.A_next.Image = My.Resources.Icon_down_small
        Me.A_next.Location = New System.Drawing.Point(214, 107)
        Me.A_next.Margin = New System.Windows.Forms.Padding(0)
        Me.A_next.Name = "A_next"
        Me.A_next.Size = New System.Drawing.Size(22, 22)
        Me.A_next.TabIndex = 11
        Me.A_next.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.A_next.Visible = False
        '
        'L_currentAlarm
        '
        Me.L_currentAlarm.BackColor = System.Drawing.Color.Transparent
        Me.L_currentAlarm.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_currentAlarm.Location = New System.Drawing.Point(164, 105)
        Me.L_currentAlarm.Name = "L_currentAlarm"
        Me.L_currentAlarm.Size = New System.Drawing.Size(50, 25)
        Me.L_currentAlarm.TabIndex = 12
        Me.L_currentAlarm.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'B_ack
        '
        Me.B_ack.BackColor = System.Drawing.Color.Transparent
        Me.B_ack.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_ack.ForeColor = System.Drawing.Color.White
        Me.B_ack.Location = New System.Drawing.Point(280, 107)
        Me.B_ack.Margin = New System.Windows.Forms.Padding(0)
        Me.B_ack.Name = "B_ack"
        Me.B_ack.Size = New System.Drawing.Size(80, 22)
        Me.B_ack.TabIndex = 13
        Me.B_ack.Text = "Acknowledge"
        Me.B_ack.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.B_ack.Visible = False
        '
        'SaveFilePath
        '
        Me.SaveFilePath.DefaultExt = "xml"
        Me.SaveFilePath.Filter = "XML files|*.xml"
        '
        'L_list
        '
        Me.L_list.BackColor = System.Drawing.Color.Transparent
        Me.L_list.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_list.Location = New System.Drawing.Point(20, 130)
        Me.L_list.Name = "L_list"
        Me.L_list.Size = New System.Drawing.Size(342, 75)
        Me.L_list.TabIndex = 15
        '
        'P_menu
        '
        Me.P_menu.BackColor = System.Drawing.Color.DarkGray
        Me.P_menu.BackgroundImage = CType(resources.GetObject("P_menu.BackgroundImage"), System.Drawing.Image)
        Me.P_menu.Location = New System.Drawing.Point(244, 141)
        Me.P_menu.Margin = New System.Windows.Forms.Padding(0)
        Me.P_menu.Name = "P_menu"
        Me.P_menu.Size = New System.Drawing.Size(84, 74)
        Me.P_menu.TabIndex = 14
        Me.P_menu.Visible = False
        '
        'P_alarm
        '
        Me.P_alarm.BackColor = System.Drawing.Color.Transparent
        Me.P_alarm.Location = New System.Drawing.Point(20, 10)
        Me.P_alarm.Margin = New System.Windows.Forms.Padding(0)
        Me.P_alarm.Name = "P_alarm"
        Me.P_alarm.Size = New System.Drawing.Size(342, 90)
        Me.P_alarm.TabIndex = 0
        '
        'Alarm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DimGray
        Me.BackgroundImage = My.Resources.Bak_Alarm_small
        Me.Controls.Add(Me.P_menu)
        Me.Controls.Add(Me.L_list)
        Me.Controls.Add(Me.B_ack)
        Me.Controls.Add(Me.L_currentAlarm)
        Me.Controls.Add(Me.A_next)
        Me.Controls.Add(Me.A_prev)
        Me.Controls.Add(Me.L_listTitel)
        Me.Controls.Add(Me.P_alarm)
        Me.Margin = New System.Windows.Forms.Padding(0)
        Me.Name = "Alarm"
        Me.Size = New System.Drawing.Size(382, 215)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents P_alarm As scAlarm.cAlarmPanel
    Friend WithEvents L_listTitel As System.Windows.Forms.Label
    Friend WithEvents A_prev As System.Windows.Forms.Label
    Friend WithEvents A_next As System.Windows.Forms.Label
    Friend WithEvents L_currentAlarm As System.Windows.Forms.Label
    Friend WithEvents B_ack As System.Windows.Forms.Label
    Friend WithEvents M_menu As scAlarm.cMenu
    Friend WithEvents P_menu As scAlarm.cMenu
    Friend WithEvents SaveFilePath As System.Windows.Forms.SaveFileDialog
    Friend WithEvents L_list As System.Windows.Forms.Label

End Class
