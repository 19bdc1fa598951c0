''' <summary>
''' Holds the settings panel for one meter object. The constructor stores the object name,
''' translates labels and dialog captions when the language is not English, then sizes and hides the
''' panel. showMe fills the controls from a string array and makes the panel visible, while
''' getSQLUpdate reads the same controls back into an UPDATE statement for the row of the stored
''' object name. The Yes/No radio pair enables or disables every field with its labels, and clicking
''' any of the three address boxes opens an address input dialog.
''' </summary>
Public Class gMeter
    Private objName As String                               'Objektname
    ''' <summary>
    ''' Title and cancel caption for the address dialog; the constructor may overwrite both with
    ''' translations, and P_2_Control reads them.
    ''' </summary>
    Private adrArr() As String = {"Address input", "Cancel"}

    'Konstruktor
    Public Sub New(ByVal obj As String, ByVal l As langLib.Translation)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        objName = obj

        'Translate
        If l.getLang <> "English" Then              'No English? Then translate
            ' Each caption is looked up by its English key, so English needs no lookup.
            L_0.Text = l.word("Enabled")
            P_0a.Text = l.word("Yes")
            P_0b.Text = l.word("No")
            L_1.Text = l.word("Name")
            L_2.Text = l.word("Energy") & " " & l.word("address")
            L_3.Text = "DPT (" & l.word("energy") & ")"
            L_4.Text = l.word("Power") & " " & l.word("address")
            L_5.Text = "DPT (" & l.word("power") & ")"
            L_6.Text = l.word("Error") & " " & l.word("address") & " (1 bit)"
            L_7.Text = l.word("Value bar") & " " & l.word("green")
            L_8.Text = l.word("Value bar") & " " & l.word("red")
            adrArr(0) = l.word("Address input")
            adrArr(1) = l.word("Cancel")
        End If

        ' Fixed size at the parent's origin; the panel stays hidden until showMe fills it.
        Me.SetBounds(0, 0, 369, 375)
        Me.Visible = False
    End Sub

    'Datenbank
    Public Function getSQLUpdate() As String
        'erzeugt UPDATE befehl für TB_sql
        Dim cmd As String = "UPDATE Meter_object SET "


        ' Enable is stored as the text True or False, the same text showMe compares para(1)
        ' against.
        If P_0a.Checked Then
            cmd += "Enable='True', "
        Else : cmd += "Enable='False', "
        End If
        ' Doubling single quotes keeps the text inside the SQL literal, so O'Neil is written as
        ' O''Neil.
        cmd += "MeterName='" & Replace(P_1.Text, "'", "''") & "', "
        cmd += "EnergyAddress='" & Replace(P_2.Text, "'", "''") & "', "
        cmd += "EnergyDPT='" & P_3.SelectedItem & "', "
        cmd += "PowerAddress='" & Replace(P_4.Text, "'", "''") & "', "
        cmd += "PowerDPT='" & P_5.SelectedItem & "', "
        cmd += "FaultAddress='" & Replace(P_6.Text, "'", "''") & "', "
        cmd += "BarMin='" & P_7.Text & "', "
        cmd += "BarMax='" & P_8.Text & "' "
        ' Only the row whose ObjectName equals the name given to the constructor is updated.
        cmd += " WHERE ObjectName='" & Replace(objName, "'", "''") & "'"
        Return cmd
    End Function

    'GUI
    Public Sub showMe(ByVal para() As String)
        'zeigt daten mode stats
        'para() = {id, ON/OFF, name, eAd, eDPT, pAd, pDPT, faultAd, green, red}

        If para(1) = "True" Then
            ' Checking the radio raises CheckedChanged, so P_0_Control also runs and sets the same
            ' enabled states.
            P_0a.Checked = True

            P_1.Enabled = True
            L_1.Enabled = True
            P_2.Enabled = True
            L_2.Enabled = True
            P_3.Enabled = True
            L_3.Enabled = True
            P_4.Enabled = True
            L_4.Enabled = True
            P_5.Enabled = True
            L_5.Enabled = True
            P_6.Enabled = True
            L_6.Enabled = True
            P_7.Enabled = True
            L_7.Enabled = True
            L_7b.Enabled = True
            P_8.Enabled = True
            L_8.Enabled = True
            L_8b.Enabled = True


        Else
            ' Any value other than exactly True, including an empty string, loads the meter as
            ' disabled.
            P_0b.Checked = True

            P_1.Enabled = False
            L_1.Enabled = False
            P_2.Enabled = False
            L_2.Enabled = False
            P_3.Enabled = False
            L_3.Enabled = False
            P_4.Enabled = False
            L_4.Enabled = False
            P_5.Enabled = False
            L_5.Enabled = False
            P_6.Enabled = False
            L_6.Enabled = False
            P_7.Enabled = False
            L_7.Enabled = False
            L_7b.Enabled = False
            P_8.Enabled = False
            L_8.Enabled = False
            L_8b.Enabled = False

        End If
        'name
        P_1.Text = para(2)
        'eAd
        P_2.Text = para(3)
        'eDPT
        Select Case para(4)
            ' The indices assume the combo box lists the three DPT texts in this order; unknown or
            ' empty text falls back to index 0.
            Case "DPT 7.001 (2 byte)"
                P_3.SelectedIndex = 0
            Case "DPT 12.001 (4 byte)"
                P_3.SelectedIndex = 1
            Case "DPT 14.056 (4 byte)"
                P_3.SelectedIndex = 2
            Case Else
                P_3.SelectedIndex = 0
        End Select
        'pAd
        P_4.Text = para(5)
        'pDPT
        Select Case para(6)
            Case "DPT 7.001 (2 byte)"
                P_5.SelectedIndex = 0
            Case "DPT 12.001 (4 byte)"
                P_5.SelectedIndex = 1
            Case "DPT 14.056 (4 byte)"
                P_5.SelectedIndex = 2
            Case Else
                P_5.SelectedIndex = 0
        End Select
        'faultAd
        P_6.Text = para(7)
        'minBar
        Try
            ' Any exception, from a non-numeric string or from the assignment itself, gives 0;
            ' CInt rounds, so 12.6 becomes 13.
            P_7.Value = CInt(para(8))
        Catch ex As Exception
            P_7.Value = 0
        End Try
        'maxBar
        Try
            P_8.Value = CInt(para(9))
        Catch ex As Exception
            ' A missing or unreadable maximum falls back to 10000.
            P_8.Value = 10000
        End Try

        ' Shown only after every control is filled.
        Me.Visible = True
    End Sub

    ''' <summary>
    ''' Both radios share this handler, so a switch runs it twice, once for the unchecked and once
    ''' for the checked button; each pass reads P_0a, so both give the same result.
    ''' </summary>
    Private Sub P_0_Control(ByVal sender As Object, ByVal e As System.EventArgs) Handles P_0a.CheckedChanged, P_0b.CheckedChanged
        'enable/disable
        If P_0a.Checked Then
            ' Setting an unchanged Checked value raises no further CheckedChanged, so this does
            ' not loop.
            P_0a.Checked = True

            P_1.Enabled = True
            L_1.Enabled = True
            P_2.Enabled = True
            L_2.Enabled = True
            P_3.Enabled = True
            L_3.Enabled = True
            P_4.Enabled = True
            L_4.Enabled = True
            P_5.Enabled = True
            L_5.Enabled = True
            P_6.Enabled = True
            L_6.Enabled = True
            P_7.Enabled = True
            L_7.Enabled = True
            L_7b.Enabled = True
            P_8.Enabled = True
            L_8.Enabled = True
            L_8b.Enabled = True
        Else
            P_0b.Checked = True

            P_1.Enabled = False
            L_1.Enabled = False
            P_2.Enabled = False
            L_2.Enabled = False
            P_3.Enabled = False
            L_3.Enabled = False
            P_4.Enabled = False
            L_4.Enabled = False
            P_5.Enabled = False
            L_5.Enabled = False
            P_6.Enabled = False
            L_6.Enabled = False
            P_7.Enabled = False
            L_7.Enabled = False
            L_7b.Enabled = False
            P_8.Enabled = False
            L_8.Enabled = False
            L_8b.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Shared by the three address boxes; sender is used late-bound through its Text property,
    ''' which is passed in as the current address.
    ''' </summary>
    Private Sub P_2_Control(ByVal sender As Object, ByVal e As System.EventArgs) Handles P_2.Click, P_4.Click, P_6.Click
        'Starte Adresseingabe
        Dim adr As New toolLib.AddressControl("softDesk", adrArr(0), 1, adrArr(1), sender.Text)
        ' The box keeps its old address unless the dialog ends with OK.
        If adr.DialogResult = Windows.Forms.DialogResult.OK Then
            sender.Text = adr.getInput()
        End If
        ' The dialog is disposed whether or not the input was taken.
        adr.Dispose()
    End Sub

End Class
