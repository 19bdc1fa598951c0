<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Logger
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Logger))
        Me.L_listTitel = New System.Windows.Forms.Label()
        Me.L_list = New System.Windows.Forms.Label()
        Me.SaveFilePath = New System.Windows.Forms.SaveFileDialog()
        Me.P_menu = New scAlarm.cMenu()
        Me.SuspendLayout()
        '
        'L_listTitel
        '
        Me.L_listTitel.BackColor = System.Drawing.Color.Transparent
        Me.L_listTitel.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_listTitel.Location = New System.Drawing.Point(20, 20)
        Me.L_listTitel.Name = "L_listTitel"
        Me.L_listTitel.Size = New System.Drawing.Size(200, 15)
        Me.L_listTitel.TabIndex = 4
        Me.L_listTitel.Text = "Recent logged values"
        Me.L_listTitel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'L_list
        '
        Me.L_list.BackColor = System.Drawing.Color.Transparent
        Me.L_list.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_list.Location = New System.Drawing.Point(20, 35)
        Me.L_list.Name = "L_list"
        Me.L_list.Size = New System.Drawing.Size(342, 170)
        Me.L_list.TabIndex = 16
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
        Me.P_menu.TabIndex = 17
        Me.P_menu.Visible = False
        '
        'Logger
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DimGray
        Me.BackgroundImage = Global.scLogger.My.Resources.Resources.Bak_Logger_small
        Me.Controls.Add(Me.P_menu)
        Me.Controls.Add(Me.L_list)
        Me.Controls.Add(Me.L_listTitel)
        Me.DoubleBuffered = True
        Me.Margin = New System.Windows.Forms.Padding(0)
        Me.Name = "Logger"
        Me.Size = New System.Drawing.Size(382, 215)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents L_listTitel As System.Windows.Forms.Label
    Friend WithEvents L_list As System.Windows.Forms.Label
    Friend WithEvents SaveFilePath As System.Windows.Forms.SaveFileDialog
    Friend WithEvents P_menu As scAlarm.cMenu
End Class
