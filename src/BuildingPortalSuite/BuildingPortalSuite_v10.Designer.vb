<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BuildingPortalSuite
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BuildingPortalSuite))
        Me.Bs_home = New System.Windows.Forms.Label()
        Me.Pan = New System.Windows.Forms.Panel()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.Bs_prev = New System.Windows.Forms.Label()
        Me.Bs_next = New System.Windows.Forms.Label()
        Me.Bs_tabNotify = New System.Windows.Forms.Label()
        Me.Bs_status = New System.Windows.Forms.Label()
        Me.Bs_zoom = New System.Windows.Forms.Label()
        Me.Bs_tabMenu = New System.Windows.Forms.Label()
        Me.Bs_settings = New System.Windows.Forms.Label()
        Me.Bs_om = New System.Windows.Forms.Label()
        Me.TaskIcon = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.TaskMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.TaskMenuHide = New System.Windows.Forms.ToolStripMenuItem()
        Me.TaskMenuOpen = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.TaskMenuClose = New System.Windows.Forms.ToolStripMenuItem()
        Me.L_titel = New System.Windows.Forms.Label()
        Me.TopTitel = New System.Windows.Forms.Label()
        Me.TopPane = New System.Windows.Forms.Panel()
        Me.TopIcon = New System.Windows.Forms.PictureBox()
        Me.TaskMenu.SuspendLayout()
        Me.TopPane.SuspendLayout()
        CType(Me.TopIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Bs_home
        '
        Me.Bs_home.BackColor = System.Drawing.Color.Transparent
        Me.Bs_home.Image = Global.BuildingPortalSuite.My.Resources.Resources.Icon_home_small
        Me.Bs_home.Location = New System.Drawing.Point(333, 55)
        Me.Bs_home.Margin = New System.Windows.Forms.Padding(0)
        Me.Bs_home.Name = "Bs_home"
        Me.Bs_home.Size = New System.Drawing.Size(22, 22)
        Me.Bs_home.TabIndex = 23
        Me.Bs_home.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip.SetToolTip(Me.Bs_home, "Home")
        Me.Bs_home.Visible = False
        '
        'Pan
        '
        Me.Pan.BackColor = System.Drawing.Color.Transparent
        Me.Pan.Location = New System.Drawing.Point(1, 80)
        Me.Pan.Margin = New System.Windows.Forms.Padding(0)
        Me.Pan.Name = "Pan"
        Me.Pan.Size = New System.Drawing.Size(382, 50)
        Me.Pan.TabIndex = 22
        '
        'ToolTip
        '
        Me.ToolTip.ForeColor = System.Drawing.Color.White
        '
        'Bs_prev
        '
        Me.Bs_prev.BackColor = System.Drawing.Color.Transparent
        Me.Bs_prev.Image = Global.BuildingPortalSuite.My.Resources.Resources.Icon_prev_small
        Me.Bs_prev.Location = New System.Drawing.Point(309, 55)
        Me.Bs_prev.Margin = New System.Windows.Forms.Padding(0)
        Me.Bs_prev.Name = "Bs_prev"
        Me.Bs_prev.Size = New System.Drawing.Size(22, 22)
        Me.Bs_prev.TabIndex = 21
        Me.Bs_prev.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip.SetToolTip(Me.Bs_prev, "Previous page")
        Me.Bs_prev.Visible = False
        '
        'Bs_next
        '
        Me.Bs_next.BackColor = System.Drawing.Color.Transparent
        Me.Bs_next.Image = Global.BuildingPortalSuite.My.Resources.Resources.Icon_next_small
        Me.Bs_next.Location = New System.Drawing.Point(357, 55)
        Me.Bs_next.Margin = New System.Windows.Forms.Padding(0)
        Me.Bs_next.Name = "Bs_next"
        Me.Bs_next.Size = New System.Drawing.Size(22, 22)
        Me.Bs_next.TabIndex = 20
        Me.Bs_next.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip.SetToolTip(Me.Bs_next, "Next page")
        Me.Bs_next.Visible = False
        '
        'Bs_tabNotify
        '
        Me.Bs_tabNotify.BackColor = System.Drawing.Color.Transparent
        Me.Bs_tabNotify.Image = Global.BuildingPortalSuite.My.Resources.Resources.Icon_tabNotify_small
        Me.Bs_tabNotify.Location = New System.Drawing.Point(181, 297)
        Me.Bs_tabNotify.Margin = New System.Windows.Forms.Padding(0)
        Me.Bs_tabNotify.Name = "Bs_tabNotify"
        Me.Bs_tabNotify.Size = New System.Drawing.Size(22, 22)
        Me.Bs_tabNotify.TabIndex = 19
        Me.Bs_tabNotify.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip.SetToolTip(Me.Bs_tabNotify, "Jump to tab")
        Me.Bs_tabNotify.Visible = False
        '
        'Bs_status
        '
        Me.Bs_status.BackColor = System.Drawing.Color.Transparent
        Me.Bs_status.Image = Global.BuildingPortalSuite.My.Resources.Resources.Icon_con_small
        Me.Bs_status.Location = New System.Drawing.Point(5, 297)
        Me.Bs_status.Margin = New System.Windows.Forms.Padding(0)
        Me.Bs_status.Name = "Bs_status"
        Me.Bs_status.Size = New System.Drawing.Size(22, 22)
        Me.Bs_status.TabIndex = 18
        Me.Bs_status.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip.SetToolTip(Me.Bs_status, "Open log")
        '
        'Bs_zoom
        '
        Me.Bs_zoom.BackColor = System.Drawing.Color.Transparent
        Me.Bs_zoom.Image = Global.BuildingPortalSuite.My.Resources.Resources.Icon_zoomUpp
        Me.Bs_zoom.Location = New System.Drawing.Point(357, 297)
        Me.Bs_zoom.Margin = New System.Windows.Forms.Padding(0)
        Me.Bs_zoom.Name = "Bs_zoom"
        Me.Bs_zoom.Size = New System.Drawing.Size(22, 22)
        Me.Bs_zoom.TabIndex = 16
        Me.Bs_zoom.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip.SetToolTip(Me.Bs_zoom, "Scale up")
        '
        'Bs_tabMenu
        '
        Me.Bs_tabMenu.BackColor = System.Drawing.Color.Transparent
        Me.Bs_tabMenu.Image = Global.BuildingPortalSuite.My.Resources.Resources.Icon_tabMenu_small
        Me.Bs_tabMenu.Location = New System.Drawing.Point(276, 297)
        Me.Bs_tabMenu.Margin = New System.Windows.Forms.Padding(0)
        Me.Bs_tabMenu.Name = "Bs_tabMenu"
        Me.Bs_tabMenu.Size = New System.Drawing.Size(22, 22)
        Me.Bs_tabMenu.TabIndex = 17
        Me.Bs_tabMenu.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip.SetToolTip(Me.Bs_tabMenu, "Menu for current tab")
        Me.Bs_tabMenu.Visible = False
        '
        'Bs_settings
        '
        Me.Bs_settings.BackColor = System.Drawing.Color.Transparent
        Me.Bs_settings.Image = Global.BuildingPortalSuite.My.Resources.Resources.Icon_settings_small
        Me.Bs_settings.Location = New System.Drawing.Point(309, 297)
        Me.Bs_settings.Margin = New System.Windows.Forms.Padding(0)
        Me.Bs_settings.Name = "Bs_settings"
        Me.Bs_settings.Size = New System.Drawing.Size(22, 22)
        Me.Bs_settings.TabIndex = 15
        Me.Bs_settings.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip.SetToolTip(Me.Bs_settings, "Settings")
        '
        'Bs_om
        '
        Me.Bs_om.BackColor = System.Drawing.Color.Transparent
        Me.Bs_om.Image = Global.BuildingPortalSuite.My.Resources.Resources.Icon_om_small
        Me.Bs_om.Location = New System.Drawing.Point(333, 297)
        Me.Bs_om.Margin = New System.Windows.Forms.Padding(0)
        Me.Bs_om.Name = "Bs_om"
        Me.Bs_om.Size = New System.Drawing.Size(22, 22)
        Me.Bs_om.TabIndex = 14
        Me.Bs_om.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip.SetToolTip(Me.Bs_om, "About BuildingPortalSuiteSuite")
        '
        'TaskIcon
        '
        Me.TaskIcon.BalloonTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.TaskIcon.BalloonTipText = "BuildingPortalSuite is hidden but still running." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "All communication with KNX are still open."
        Me.TaskIcon.BalloonTipTitle = "BuildingPortalSuite"
        Me.TaskIcon.ContextMenuStrip = Me.TaskMenu
        Me.TaskIcon.Icon = CType(resources.GetObject("TaskIcon.Icon"), System.Drawing.Icon)
        Me.TaskIcon.Text = "BuildingPortalSuite"
        Me.TaskIcon.Visible = True
        '
        'TaskMenu
        '
        Me.TaskMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TaskMenuHide, Me.TaskMenuOpen, Me.ToolStripSeparator1, Me.TaskMenuClose})
        Me.TaskMenu.Name = "TaskMenu"
        Me.TaskMenu.Size = New System.Drawing.Size(208, 76)
        '
        'TaskMenuHide
        '
        Me.TaskMenuHide.Image = Global.BuildingPortalSuite.My.Resources.Resources.Icon_taskHide
        Me.TaskMenuHide.Name = "TaskMenuHide"
        Me.TaskMenuHide.Size = New System.Drawing.Size(207, 22)
        Me.TaskMenuHide.Text = "Hide BuildingPortalSuite"
        '
        'TaskMenuOpen
        '
        Me.TaskMenuOpen.Enabled = False
        Me.TaskMenuOpen.Image = Global.BuildingPortalSuite.My.Resources.Resources.Icon_taskShow
        Me.TaskMenuOpen.Name = "TaskMenuOpen"
        Me.TaskMenuOpen.Size = New System.Drawing.Size(207, 22)
        Me.TaskMenuOpen.Text = "Show BuildingPortalSuite"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(204, 6)
        '
        'TaskMenuClose
        '
        Me.TaskMenuClose.Image = Global.BuildingPortalSuite.My.Resources.Resources.Icon_taskClose
        Me.TaskMenuClose.Name = "TaskMenuClose"
        Me.TaskMenuClose.Size = New System.Drawing.Size(207, 22)
        Me.TaskMenuClose.Text = "Close BuildingPortalSuite"
        '
        'L_titel
        '
        Me.L_titel.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_titel.ForeColor = System.Drawing.Color.White
        Me.L_titel.Location = New System.Drawing.Point(5, 55)
        Me.L_titel.Margin = New System.Windows.Forms.Padding(0)
        Me.L_titel.Name = "L_titel"
        Me.L_titel.Size = New System.Drawing.Size(200, 20)
        Me.L_titel.TabIndex = 2
        Me.L_titel.Text = "Home"
        Me.L_titel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TopTitel
        '
        Me.TopTitel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TopTitel.ForeColor = System.Drawing.Color.LightGray
        Me.TopTitel.Location = New System.Drawing.Point(24, 5)
        Me.TopTitel.Name = "TopTitel"
        Me.TopTitel.Size = New System.Drawing.Size(105, 16)
        Me.TopTitel.TabIndex = 1
        Me.TopTitel.Text = "BuildingPortalSuite"
        Me.TopTitel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TopPane
        '
        Me.TopPane.BackColor = System.Drawing.Color.Transparent
        Me.TopPane.Controls.Add(Me.L_titel)
        Me.TopPane.Controls.Add(Me.TopTitel)
        Me.TopPane.Controls.Add(Me.TopIcon)
        Me.TopPane.Location = New System.Drawing.Point(2, 2)
        Me.TopPane.Name = "TopPane"
        Me.TopPane.Size = New System.Drawing.Size(380, 76)
        Me.TopPane.TabIndex = 13
        '
        'TopIcon
        '
        Me.TopIcon.BackgroundImage = Global.BuildingPortalSuite.My.Resources.Resources.Icon_BuildingPortalSuite_32
        Me.TopIcon.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TopIcon.Location = New System.Drawing.Point(5, 5)
        Me.TopIcon.Margin = New System.Windows.Forms.Padding(0)
        Me.TopIcon.Name = "TopIcon"
        Me.TopIcon.Size = New System.Drawing.Size(16, 16)
        Me.TopIcon.TabIndex = 0
        Me.TopIcon.TabStop = False
        '
        'BuildingPortalSuite
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImage = Global.BuildingPortalSuite.My.Resources.Resources.Bak_sv_small
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ClientSize = New System.Drawing.Size(384, 320)
        Me.ControlBox = False
        Me.Controls.Add(Me.Bs_home)
        Me.Controls.Add(Me.Pan)
        Me.Controls.Add(Me.Bs_prev)
        Me.Controls.Add(Me.Bs_next)
        Me.Controls.Add(Me.Bs_tabNotify)
        Me.Controls.Add(Me.Bs_status)
        Me.Controls.Add(Me.Bs_zoom)
        Me.Controls.Add(Me.Bs_tabMenu)
        Me.Controls.Add(Me.Bs_settings)
        Me.Controls.Add(Me.Bs_om)
        Me.Controls.Add(Me.TopPane)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "BuildingPortalSuite"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "BuildingPortalSuite"
        Me.TaskMenu.ResumeLayout(False)
        Me.TopPane.ResumeLayout(False)
        CType(Me.TopIcon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Bs_home As System.Windows.Forms.Label
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents Pan As System.Windows.Forms.Panel
    Friend WithEvents Bs_prev As System.Windows.Forms.Label
    Friend WithEvents Bs_next As System.Windows.Forms.Label
    Friend WithEvents Bs_tabNotify As System.Windows.Forms.Label
    Friend WithEvents Bs_status As System.Windows.Forms.Label
    Friend WithEvents Bs_zoom As System.Windows.Forms.Label
    Friend WithEvents Bs_tabMenu As System.Windows.Forms.Label
    Friend WithEvents Bs_settings As System.Windows.Forms.Label
    Friend WithEvents Bs_om As System.Windows.Forms.Label
    Friend WithEvents TaskIcon As System.Windows.Forms.NotifyIcon
    Friend WithEvents TaskMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents TaskMenuOpen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TaskMenuClose As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents L_titel As System.Windows.Forms.Label
    Friend WithEvents TopTitel As System.Windows.Forms.Label
    Friend WithEvents TopPane As System.Windows.Forms.Panel
    Friend WithEvents TopIcon As System.Windows.Forms.PictureBox
    Friend WithEvents TaskMenuHide As System.Windows.Forms.ToolStripMenuItem
End Class
