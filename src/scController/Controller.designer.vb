<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Controller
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Controller))
        Me.P_controls = New System.Windows.Forms.Panel()
        Me.P_scroll = New System.Windows.Forms.Panel()
        Me.B_nextPage = New System.Windows.Forms.Label()
        Me.L_currentPage = New System.Windows.Forms.Label()
        Me.B_prevPage = New System.Windows.Forms.Label()
        Me.P_controlsScroll = New System.Windows.Forms.Panel()
        Me.P_ws = New scController.cWeatherPanel()
        Me.P_scroll.SuspendLayout()
        Me.P_controlsScroll.SuspendLayout()
        Me.SuspendLayout()
        '
        'P_controls
        '
        Me.P_controls.BackColor = System.Drawing.Color.Transparent
        Me.P_controls.Location = New System.Drawing.Point(0, 0)
        Me.P_controls.Name = "P_controls"
        Me.P_controls.Size = New System.Drawing.Size(382, 140)
        Me.P_controls.TabIndex = 1
        '
        'P_scroll
        '
        Me.P_scroll.BackColor = System.Drawing.Color.Transparent
        Me.P_scroll.BackgroundImage = My.Resources.Resources.Controller_panelWS
        Me.P_scroll.Controls.Add(Me.B_nextPage)
        Me.P_scroll.Controls.Add(Me.L_currentPage)
        Me.P_scroll.Controls.Add(Me.B_prevPage)
        Me.P_scroll.Location = New System.Drawing.Point(272, 20)
        Me.P_scroll.Name = "P_scroll"
        Me.P_scroll.Size = New System.Drawing.Size(90, 25)
        Me.P_scroll.TabIndex = 2
        '
        'B_nextPage
        '
        Me.B_nextPage.BackColor = System.Drawing.Color.Transparent
        Me.B_nextPage.Image = My.Resources.Resources.Icon_next_small
        Me.B_nextPage.Location = New System.Drawing.Point(67, 1)
        Me.B_nextPage.Margin = New System.Windows.Forms.Padding(0)
        Me.B_nextPage.Name = "B_nextPage"
        Me.B_nextPage.Size = New System.Drawing.Size(22, 22)
        Me.B_nextPage.TabIndex = 19
        Me.B_nextPage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.B_nextPage.Visible = False
        '
        'L_currentPage
        '
        Me.L_currentPage.BackColor = System.Drawing.Color.Transparent
        Me.L_currentPage.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_currentPage.ForeColor = System.Drawing.Color.White
        Me.L_currentPage.Location = New System.Drawing.Point(22, 0)
        Me.L_currentPage.Margin = New System.Windows.Forms.Padding(0)
        Me.L_currentPage.Name = "L_currentPage"
        Me.L_currentPage.Size = New System.Drawing.Size(45, 25)
        Me.L_currentPage.TabIndex = 18
        Me.L_currentPage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.L_currentPage.Visible = False
        '
        'B_prevPage
        '
        Me.B_prevPage.BackColor = System.Drawing.Color.Transparent
        Me.B_prevPage.Image = My.Resources.Resources.Icon_prev_small
        Me.B_prevPage.Location = New System.Drawing.Point(0, 1)
        Me.B_prevPage.Margin = New System.Windows.Forms.Padding(0)
        Me.B_prevPage.Name = "B_prevPage"
        Me.B_prevPage.Size = New System.Drawing.Size(22, 22)
        Me.B_prevPage.TabIndex = 17
        Me.B_prevPage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.B_prevPage.Visible = False
        '
        'P_controlsScroll
        '
        Me.P_controlsScroll.BackColor = System.Drawing.Color.Transparent
        Me.P_controlsScroll.Controls.Add(Me.P_controls)
        Me.P_controlsScroll.Location = New System.Drawing.Point(0, 55)
        Me.P_controlsScroll.Margin = New System.Windows.Forms.Padding(0)
        Me.P_controlsScroll.Name = "P_controlsScroll"
        Me.P_controlsScroll.Size = New System.Drawing.Size(382, 140)
        Me.P_controlsScroll.TabIndex = 3
        '
        'P_ws
        '
        Me.P_ws.BackColor = System.Drawing.Color.Transparent
        Me.P_ws.BackgroundImage = CType(resources.GetObject("P_ws.BackgroundImage"), System.Drawing.Image)
        Me.P_ws.Location = New System.Drawing.Point(20, 20)
        Me.P_ws.Margin = New System.Windows.Forms.Padding(0)
        Me.P_ws.Name = "P_ws"
        Me.P_ws.Size = New System.Drawing.Size(262, 25)
        Me.P_ws.TabIndex = 0
        '
        'Controller
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DimGray
        Me.BackgroundImage = My.Resources.Resources.Bak_Controller_small
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Controls.Add(Me.P_controlsScroll)
        Me.Controls.Add(Me.P_scroll)
        Me.Controls.Add(Me.P_ws)
        Me.DoubleBuffered = True
        Me.Margin = New System.Windows.Forms.Padding(0)
        Me.Name = "Controller"
        Me.Size = New System.Drawing.Size(382, 215)
        Me.P_scroll.ResumeLayout(False)
        Me.P_controlsScroll.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents P_ws As scController.cWeatherPanel
    Friend WithEvents P_controls As System.Windows.Forms.Panel
    Friend WithEvents P_scroll As System.Windows.Forms.Panel
    Friend WithEvents B_prevPage As System.Windows.Forms.Label
    Friend WithEvents L_currentPage As System.Windows.Forms.Label
    Friend WithEvents B_nextPage As System.Windows.Forms.Label
    Friend WithEvents P_controlsScroll As System.Windows.Forms.Panel

End Class
