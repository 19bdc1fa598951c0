<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AddressControl
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.B_ok = New System.Windows.Forms.Label()
        Me.B_cancel = New System.Windows.Forms.Label()
        Me.L_titel = New System.Windows.Forms.Label()
        Me.L_text = New System.Windows.Forms.Label()
        Me.M = New System.Windows.Forms.NumericUpDown()
        Me.Mi = New System.Windows.Forms.NumericUpDown()
        Me.S = New System.Windows.Forms.NumericUpDown()
        Me.List = New System.Windows.Forms.ListBox()
        Me.B_add = New System.Windows.Forms.Label()
        Me.B_del = New System.Windows.Forms.Label()
        CType(Me.M, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Mi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.S, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'B_ok
        '
        Me.B_ok.BackColor = System.Drawing.Color.Transparent
        Me.B_ok.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_ok.ForeColor = System.Drawing.Color.White
        Me.B_ok.Image = Global.toolLib.My.Resources.Resources.Knapp60x22_std
        Me.B_ok.Location = New System.Drawing.Point(180, 79)
        Me.B_ok.Margin = New System.Windows.Forms.Padding(0)
        Me.B_ok.Name = "B_ok"
        Me.B_ok.Size = New System.Drawing.Size(60, 22)
        Me.B_ok.TabIndex = 7
        Me.B_ok.Text = "Ok"
        Me.B_ok.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'B_cancel
        '
        Me.B_cancel.BackColor = System.Drawing.Color.Transparent
        Me.B_cancel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.B_cancel.ForeColor = System.Drawing.Color.White
        Me.B_cancel.Image = Global.toolLib.My.Resources.Resources.Knapp60x22_std
        Me.B_cancel.Location = New System.Drawing.Point(116, 79)
        Me.B_cancel.Margin = New System.Windows.Forms.Padding(0)
        Me.B_cancel.Name = "B_cancel"
        Me.B_cancel.Size = New System.Drawing.Size(60, 22)
        Me.B_cancel.TabIndex = 6
        Me.B_cancel.Text = "Cancel"
        Me.B_cancel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'L_titel
        '
        Me.L_titel.BackColor = System.Drawing.Color.Transparent
        Me.L_titel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_titel.ForeColor = System.Drawing.Color.LightGray
        Me.L_titel.Location = New System.Drawing.Point(5, 5)
        Me.L_titel.Name = "L_titel"
        Me.L_titel.Size = New System.Drawing.Size(240, 16)
        Me.L_titel.TabIndex = 7
        Me.L_titel.Text = "< titel >"
        Me.L_titel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'L_text
        '
        Me.L_text.BackColor = System.Drawing.Color.Transparent
        Me.L_text.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_text.ForeColor = System.Drawing.Color.White
        Me.L_text.Location = New System.Drawing.Point(10, 30)
        Me.L_text.Name = "L_text"
        Me.L_text.Size = New System.Drawing.Size(120, 16)
        Me.L_text.TabIndex = 8
        Me.L_text.Text = "  M     /    Mi     /     S"
        Me.L_text.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'M
        '
        Me.M.Location = New System.Drawing.Point(10, 48)
        Me.M.Maximum = New Decimal(New Integer() {31, 0, 0, 0})
        Me.M.Name = "M"
        Me.M.Size = New System.Drawing.Size(40, 20)
        Me.M.TabIndex = 0
        '
        'Mi
        '
        Me.Mi.Location = New System.Drawing.Point(50, 48)
        Me.Mi.Maximum = New Decimal(New Integer() {7, 0, 0, 0})
        Me.Mi.Name = "Mi"
        Me.Mi.Size = New System.Drawing.Size(40, 20)
        Me.Mi.TabIndex = 1
        '
        'S
        '
        Me.S.Location = New System.Drawing.Point(90, 48)
        Me.S.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.S.Name = "S"
        Me.S.Size = New System.Drawing.Size(40, 20)
        Me.S.TabIndex = 2
        Me.S.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'List
        '
        Me.List.FormattingEnabled = True
        Me.List.Location = New System.Drawing.Point(166, 12)
        Me.List.Name = "List"
        Me.List.Size = New System.Drawing.Size(74, 56)
        Me.List.TabIndex = 5
        '
        'B_add
        '
        Me.B_add.BackColor = System.Drawing.Color.Transparent
        Me.B_add.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.B_add.ForeColor = System.Drawing.Color.White
        Me.B_add.Image = Global.toolLib.My.Resources.Resources.Knapp22x22_std
        Me.B_add.Location = New System.Drawing.Point(137, 47)
        Me.B_add.Margin = New System.Windows.Forms.Padding(0)
        Me.B_add.Name = "B_add"
        Me.B_add.Size = New System.Drawing.Size(22, 22)
        Me.B_add.TabIndex = 4
        Me.B_add.Text = "u"
        Me.B_add.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'B_del
        '
        Me.B_del.BackColor = System.Drawing.Color.Transparent
        Me.B_del.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.B_del.ForeColor = System.Drawing.Color.White
        Me.B_del.Image = Global.toolLib.My.Resources.Resources.Knapp22x22_std
        Me.B_del.Location = New System.Drawing.Point(137, 23)
        Me.B_del.Margin = New System.Windows.Forms.Padding(0)
        Me.B_del.Name = "B_del"
        Me.B_del.Size = New System.Drawing.Size(22, 22)
        Me.B_del.TabIndex = 3
        Me.B_del.Text = "t"
        Me.B_del.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'AddressControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImage = Global.toolLib.My.Resources.Resources.Bak_infobox_small
        Me.ClientSize = New System.Drawing.Size(250, 103)
        Me.Controls.Add(Me.B_del)
        Me.Controls.Add(Me.B_add)
        Me.Controls.Add(Me.List)
        Me.Controls.Add(Me.S)
        Me.Controls.Add(Me.Mi)
        Me.Controls.Add(Me.M)
        Me.Controls.Add(Me.L_text)
        Me.Controls.Add(Me.L_titel)
        Me.Controls.Add(Me.B_cancel)
        Me.Controls.Add(Me.B_ok)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AddressControl"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "AddressControl"
        Me.TopMost = True
        CType(Me.M, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Mi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.S, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents B_ok As System.Windows.Forms.Label
    Friend WithEvents B_cancel As System.Windows.Forms.Label
    Friend WithEvents L_titel As System.Windows.Forms.Label
    Friend WithEvents L_text As System.Windows.Forms.Label
    Friend WithEvents M As System.Windows.Forms.NumericUpDown
    Friend WithEvents Mi As System.Windows.Forms.NumericUpDown
    Friend WithEvents S As System.Windows.Forms.NumericUpDown
    Friend WithEvents List As System.Windows.Forms.ListBox
    Friend WithEvents B_add As System.Windows.Forms.Label
    Friend WithEvents B_del As System.Windows.Forms.Label
End Class
