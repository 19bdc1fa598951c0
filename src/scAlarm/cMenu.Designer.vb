<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class cMenu
    Inherits System.Windows.Forms.UserControl

    'UserControl esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.M_show = New System.Windows.Forms.Label()
        Me.M_export = New System.Windows.Forms.Label()
        Me.M_delete = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'M_show
        '
        Me.M_show.BackColor = System.Drawing.Color.Transparent
        Me.M_show.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.M_show.ForeColor = System.Drawing.Color.White
        Me.M_show.Location = New System.Drawing.Point(2, 2)
        Me.M_show.Margin = New System.Windows.Forms.Padding(0)
        Me.M_show.Name = "M_show"
        Me.M_show.Size = New System.Drawing.Size(80, 22)
        Me.M_show.TabIndex = 14
        Me.M_show.Text = "Show data"
        Me.M_show.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'M_export
        '
        Me.M_export.BackColor = System.Drawing.Color.Transparent
        Me.M_export.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.M_export.ForeColor = System.Drawing.Color.White
        Me.M_export.Location = New System.Drawing.Point(2, 26)
        Me.M_export.Margin = New System.Windows.Forms.Padding(0)
        Me.M_export.Name = "M_export"
        Me.M_export.Size = New System.Drawing.Size(80, 22)
        Me.M_export.TabIndex = 15
        Me.M_export.Text = "Export data"
        Me.M_export.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'M_delete
        '
        Me.M_delete.BackColor = System.Drawing.Color.Transparent
        Me.M_delete.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.M_delete.ForeColor = System.Drawing.Color.White
        Me.M_delete.Location = New System.Drawing.Point(2, 50)
        Me.M_delete.Margin = New System.Windows.Forms.Padding(0)
        Me.M_delete.Name = "M_delete"
        Me.M_delete.Size = New System.Drawing.Size(80, 22)
        Me.M_delete.TabIndex = 16
        Me.M_delete.Text = "Delete data"
        Me.M_delete.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cMenu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.BackgroundImage = Global.scAlarm.My.Resources.Resources.Bak_menu
        Me.Controls.Add(Me.M_delete)
        Me.Controls.Add(Me.M_export)
        Me.Controls.Add(Me.M_show)
        Me.Margin = New System.Windows.Forms.Padding(0)
        Me.Name = "cMenu"
        Me.Size = New System.Drawing.Size(84, 74)
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents M_show As System.Windows.Forms.Label
    Public WithEvents M_export As System.Windows.Forms.Label
    Public WithEvents M_delete As System.Windows.Forms.Label

End Class
