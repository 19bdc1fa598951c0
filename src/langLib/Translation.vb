' Translates English words into a chosen language using a lookup file in the Language folder
' beside the application. init must be called first with the matching key, which loads two
' parallel lists where each English word and its translation share an index. word looks keys up in
' these lists and records each untranslated key once, and close writes those keys to a dated file.
' getSupport finds languages by scanning the same folder.
Imports System.IO

Public Class Translation

    Private appPath As String
    Private pKey As String = "UNLOCK_KEY_PLACEHOLDER"
    Private unlocked As Boolean = False
    Private lang As String = "English"
    Private supportedLang As String = "English"
    Private refArr As ArrayList
    Private langArr As ArrayList

    ''' <summary>
    ''' English keys that word could not translate, kept without duplicates in the order first
    ''' requested.
    ''' </summary>
    Private lost As New ArrayList

    'only allow authorised programs
    Sub init(ByVal key As String, ByVal language As String)
        ' With a wrong key nothing is loaded and the object stays locked, so word returns every
        ' key unchanged.
        If key = pKey Then
            unlocked = True
            appPath = My.Application.Info.DirectoryPath & "\"
            lang = language
            Try
                readLangSupport()
            Catch ex As Exception
                MsgBox(ex.Message)
                Throw New Exception("Error reading language file")
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Writes nothing when no keys were missed; failures are shown in a message box rather than
    ''' thrown.
    ''' </summary>
    Sub writeLostList()

        Dim m_xmlw As IO.StreamWriter
        Dim temp As String
        Try
            If lost.Count > 0 Then
                ' StreamWriter replaces an existing file, so a later write on the same day
                ' replaces the earlier list.
                m_xmlw = New IO.StreamWriter(appPath & "Language\LostWordList_" & Now.Date.ToString("yyyy-MM-dd") & ".xml")
                'add line end
                m_xmlw.WriteLine("<?xml version=""1.0"" encoding=""UTF-8"" ?> ")
                m_xmlw.WriteLine("<!--" + "  Diagnostic result for Northwind Lab software " + "  -->")
                m_xmlw.WriteLine("<LANGUAGE_TRANSLATION>")


                For Each temp In lost
                    m_xmlw.WriteLine("<WORD><ENGLISH>" + temp + "</ENGLISH></WORD>")
                Next

                m_xmlw.WriteLine("</LANGUAGE_TRANSLATION>")
                m_xmlw.Flush()
                m_xmlw.Close()
                m_xmlw.Dispose()
            End If

        Catch ex As Exception
            MsgBox("Error printing translation" & vbNewLine & "- " & ex.Message)
        End Try

    End Sub

    Sub close()
        writeLostList()
    End Sub

    Private Sub readLangSupport()
        refArr = New ArrayList
        langArr = New ArrayList

        Dim streamR As StreamReader = New StreamReader(appPath & "Language\LangSupport_" & lang & ".xml")
        ' The file is closed even when a line cannot be read.
        Try
            While Not streamR.EndOfStream
                Dim line, word, translated As String
                Dim startAt, endAt As Integer

                word = ""
                translated = ""

                line = streamR.ReadLine()

                ' Lines are matched as text, not parsed as XML: a line must start with the WORD
                ' and ENGLISH tags and also hold the upper-cased language tag, e.g. <FRENCH> for
                ' "French".
                If line.StartsWith("<WORD><ENGLISH>") And line.Contains("<" + lang.ToUpper + ">") Then

                    ' 9 is the length of "<ENGLISH>", so startAt lands on the first character of
                    ' the English text.
                    startAt = line.IndexOf("<ENGLISH>") + 9
                    endAt = line.IndexOf("</ENGLISH>")
                    word = line.Substring(startAt, endAt - startAt)

                    ' Adding 2 covers the angle brackets: "<FRENCH>" is 8 characters, 6 for
                    ' "French" plus 2.
                    startAt = line.IndexOf("<" + lang.ToUpper + ">") + lang.Length + 2
                    endAt = line.IndexOf("</" + lang.ToUpper + ">")
                    translated = line.Substring(startAt, endAt - startAt)

                End If

                ' A repeated English word is added again, but IndexOf in word only ever finds its
                ' first entry.
                If word <> "" And translated <> "" Then
                    refArr.Add(word)
                    langArr.Add(translated)
                End If
            End While
        Finally
            streamR.Close()
        End Try

    End Sub

    Function word(ByVal key As String) As String
        If unlocked = True Then
            If refArr.Contains(key) Then
                Return langArr.Item(refArr.IndexOf(key))
            Else
                If Not lost.Contains(key) Then lost.Add(key)
                Return key 'initial word
            End If
        End If
        Return key
    End Function

    Public Function getUnlocked() As Boolean
        Return unlocked
    End Function

    Public Function getLang() As String
        Return lang
    End Function

    Public Function getSupport() As String

        Dim di As New IO.DirectoryInfo(appPath & "Language")
        Dim fiArr As IO.FileInfo() = di.GetFiles("*.xml")
        Dim fri As IO.FileInfo
        Dim sIn As String

        supportedLang = "#"

        For Each fri In fiArr
            sIn = fri.Name
            If sIn.StartsWith("LangSupport_") Then
                ' For "LangSupport_French.xml" (22 characters), this skips the 12-character prefix
                ' and drops ".xml", giving Substring(12, 6) = "French".
                sIn = sIn.Substring(12, sIn.Length - 16) 'save language
                supportedLang += "|" & sIn
            End If
        Next
        ' Names are built as "#|A|B", and removing "#|" leaves "A|B"; with no matching files the
        ' result stays "#".
        supportedLang = supportedLang.Replace("#|", "")
        Return supportedLang
    End Function

End Class
