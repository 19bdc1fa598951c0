<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Configuration
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.L_pages = New System.Windows.Forms.ListView()
        Me.Icons = New System.Windows.Forms.ImageList(Me.components)
        Me.Pan = New System.Windows.Forms.Panel()
        Me.SuspendLayout()
        '
        'L_pages
        '
        Me.L_pages.HideSelection = False
        Me.L_pages.Location = New System.Drawing.Point(5, 5)
        Me.L_pages.MultiSelect = False
        Me.L_pages.Name = "L_pages"
        Me.L_pages.Size = New System.Drawing.Size(200, 430)
        Me.L_pages.SmallImageList = Me.Icons
        Me.L_pages.TabIndex = 0
        Me.L_pages.View = System.Windows.Forms.View.List
        '
        'Icons
        '
        Me.Icons.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.Icons.ImageSize = New System.Drawing.Size(32, 32)
        '
        'Pan
        '
        Me.Pan.Location = New System.Drawing.Point(210, 5)
        Me.Pan.Name = "Pan"
        Me.Pan.Size = New System.Drawing.Size(636, 430)
        Me.Pan.TabIndex = 1
        '
        'Configuration
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(851, 440)
        Me.Controls.Add(Me.Pan)
        Me.Controls.Add(Me.L_pages)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "Configuration"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "BuildingPortalSuite settings"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents L_pages As System.Windows.Forms.ListView
    Friend WithEvents Icons As System.Windows.Forms.ImageList
    Friend WithEvents Pan As System.Windows.Forms.Panel
End Class
