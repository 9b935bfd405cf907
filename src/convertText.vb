' Rewrites a text file in place. It reads the whole file, strips every \line, and turns each
' ^name> marker into an RTF MERGEFIELD built by createNewFld. Page-break and page-number markers
' are removed instead, and the text is then written back over the same file.
Imports System.IO

Module convertText
    Public Sub convertFields(ByVal fileName As String)
        Dim readert As TextReader = New StreamReader(fileName)
        Dim text As String = readert.ReadToEnd
        readert.Close()
        readert.Dispose()
        'remove "end line and line break"
        text = text.Replace("\line", "")
        'Look for content to replace
        Dim pos2 As Integer
        Dim pos3 As Integer
        Dim fldtext As String
        Dim searchFrom As Integer = 1
        pos2 = InStr(text, "^")
        Do While pos2 > 0
            pos3 = InStr(pos2, text, ">") 'Find the next instance
            ' A marker counts only when a > follows within 63 characters; otherwise searchFrom
            ' moves past this ^.
            If pos3 > 0 And (pos3 - pos2) < 64 Then
                ' InStr positions are 1-based but Substring is 0-based, so this starts just after
                ' the ^: for "ab^X>", pos2 is 3, pos3 is 5 and the name is "X".
                fldtext = text.Substring(pos2, pos3 - pos2 - 1)
                If fldtext.Equals(PRINT_FIELD_PAGE_BREAK) Or fldtext.Equals(PRINT_FIELD_PAGE_NUMBER) Then
                    text = text.Replace("^" & fldtext & ">", "")
                Else
                    text = text.Replace("^" & fldtext & ">", createNewFld(fldtext))
                End If
            Else
                searchFrom = pos2 + 1
            End If
            pos2 = InStr(searchFrom, text, "^")
        Loop
        Dim writert As TextWriter = New StreamWriter(fileName)
        writert.Write(text)
        writert.Flush()
        writert.Close()
        writert.Dispose()
    End Sub
    Public Function createNewFld(ByVal intxt As String) As String
        Dim outtxt As String = ""
        outtxt = "{\field{\*\fldinst{MERGEFIELD " & intxt & "}}{\*\wpfldparam{" & intxt & "}}{\fldrslt{" & intxt & "}}}"
        Return outtxt
    End Function
End Module
