' Edits one named controller object's row in a settings panel. The constructor stores the object
' name and builds translated captions, with the address size set to 1 bit for "Rain" and 2 byte
' for any other name. showMe fills the panel from an array, using para(1) for the function and
' para(3) for the address. Clicking the address box opens an address dialog, and getSQLUpdate
' writes the values back to the row keyed by the stored name. The panel stays hidden until showMe
' runs.
Option Strict On

Public Class gValue

    Private objName As String
    ''' <summary>
    ''' These English defaults are passed to the address dialog on click, and they are replaced with
    ''' translations when the language is not English.
    ''' </summary>
    Private adrArr() As String = New String() {"Address input", "Cancel"}

    Public Sub New(ByVal obj As String, ByVal l As langLib.Translation)
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        objName = obj

        ' The object name also serves as a translation key here and is lower-cased for the
        ' caption.
        L_0.Text = l.word("Show") & " " & l.word(objName).ToLower
        If objName = "Rain" Then
            Me.L_1.Text = l.word("Value") & " " & l.word("address") & " (1 bit)"
        Else
            Me.L_1.Text = l.word("Value") & " " & l.word("address") & " (2 byte)"
        End If
        If l.getLang <> "English" Then
            Me.P_0a.Text = l.word("Yes")
            Me.P_0b.Text = l.word("No")

            adrArr(0) = l.word("Address input")
            adrArr(1) = l.word("Cancel")

        End If

        SetBounds(0, 0, 369, 375)
        Me.Visible = False
    End Sub

    Public Function getSQLUpdate() As String
        Dim sql As String = "UPDATE Controller_object SET "
        If P_0a.Checked Then
            sql &= "Function='Enabled', "
        Else
            sql &= "Function='Disabled', "
        End If
        sql &= "Parameter1='" & Replace(P_1.Text, "'", "''") & "' "
        ' The escaped object name is the WHERE key, so only that object's row changes.
        sql &= " WHERE ObjectName='" & Replace(objName, "'", "''") & "'"
        Return sql
    End Function

    Public Sub showMe(ByVal para() As String)
        ' Any value other than exactly "Enabled" selects No.
        If para(1) = "Enabled" Then
            P_0a.Checked = True
            P_1.Enabled = True
            L_1.Enabled = True
        Else
            P_0b.Checked = True
            P_1.Enabled = False
            L_1.Enabled = False
        End If
        P_1.Text = para(3)
        Me.Visible = True
    End Sub

    Private Sub P_0_Control(ByVal sender As Object, ByVal e As System.EventArgs) Handles P_0a.CheckedChanged, P_0b.CheckedChanged
        If P_0a.Checked Then
            P_1.Enabled = True
            L_1.Enabled = True
        Else
            P_1.Enabled = False
            L_1.Enabled = False
        End If
    End Sub

    Private Sub P_1_Control(ByVal sender As Object, ByVal e As System.EventArgs) Handles P_1.Click

        Dim aC As New toolLib.AddressControl("softDesk", adrArr(0), 1, adrArr(1), P_1.Text)
        ' The address is replaced only on an OK result, so any other result keeps the previous
        ' text.
        If aC.DialogResult = Windows.Forms.DialogResult.OK Then
            P_1.Text = aC.getInput
        End If
        ' The dialog is disposed only after its input has been read.
        aC.Dispose()
    End Sub
End Class
