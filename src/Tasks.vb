Imports System.Drawing.Printing

Public Enum TextEncoding
    Hex
    Base32
End Enum

Public Class Tasks
    Friend inText As String

    Friend pageSettings As PageSettings
    Friend retval As String

    ''' <summary>
    ''' Rewraps the rich-text body after the "\viewkind" keyword so that no line's plain text is
    ''' wider than the printable width. It copies control words unchanged, tracks font changes to
    ''' measure each character, and inserts "\line " before any word that would overflow. The result
    ''' goes to retval.
    ''' </summary>
    Public Sub formatPage()
        Dim inLen As Long, n As Long, m As Long
        Dim fontSize As Single, fontFace As String
        Dim doBold As Boolean, [char] As Char, lineWid As Single
        Dim resultStr As String = ""
        Dim nextWord As String = "", nextWidth As Single = 0
        Dim fm As Font
        Dim inCommand As Boolean, doWrap As Boolean, testGr As Graphics
        Dim defaultPrinter As String, ps As Printing.PrinterSettings, maxWidth As Single
        Dim doc As Printing.PrintDocument
        [char] = Chr(0)
        lineWid = 0
        fontFace = "Times New Roman"
        fontSize = 20
        doBold = False
        doWrap = True
        inCommand = False
        ps = New PrinterSettings()
        defaultPrinter = ps.PrinterName
        doc = New PrintDocument
        ' The Do ... Loop While False body runs exactly once.
        Do
            If inText <> "" Then
                resultStr = ""
                nextWord = ""
                [char] = Chr(0)
                lineWid = 0
                nextWidth = 0
                fontFace = "Times New Roman"
                fontSize = 20
                doBold = False
                doWrap = True
                inCommand = False
                ' The default width of 650 hundredths of an inch gives 6.5 inches when no page
                ' settings are set. With settings, a page 850 wide with left and right margins of
                ' 100 each also gives 650, which becomes 6.5 after the division below.
                maxWidth = 650
                If Not IsNothing(pageSettings) Then
                    defaultPrinter = pageSettings.PrinterSettings.PrinterName
                    maxWidth = pageSettings.Bounds.Width
                    maxWidth -= pageSettings.Margins.Left
                    maxWidth -= pageSettings.Margins.Right
                End If
                maxWidth /= 100
                fm = New Font(fontFace, fontSize, FontStyle.Regular, GraphicsUnit.Point)
                doc.PrinterSettings.PrinterName = defaultPrinter

                ' Measuring in inches keeps character widths in the same unit as maxWidth.
                testGr = doc.PrinterSettings.CreateMeasurementGraphics
                testGr.PageUnit = GraphicsUnit.Inch
                inLen = InStr(inText, "\viewkind")
                ' Text without "\viewkind" is returned unchanged, with nothing wrapped.
                If inLen = 0 Then
                    retval = inText
                    fm.Dispose()
                    testGr.Dispose()
                    Exit Sub
                End If

                ' The 9-character keyword and the one character after it are copied as a header.
                ' The scan starts just past that character.
                resultStr = Mid(inText, 1, inLen + 9)

                ' Starting in command mode copies any remaining header text verbatim until the
                ' next space.
                inCommand = True

                For n = inLen + 10 To Len(inText)
                    [char] = CChar(Mid(inText, n, 1))
                    ' A backslash first flushes the pending word, breaking the line before it if
                    ' the word would overflow, so a word is never split from its width count.
                    If [char] = "\" Then
                        If Not inCommand And nextWord > "" And nextWidth > 0 Then
                            If lineWid + nextWidth > maxWidth Then
                                resultStr &= "\line "
                                lineWid = 0
                            End If
                            resultStr &= nextWord
                            nextWord = ""
                            lineWid += nextWidth
                            nextWidth = 0
                            doWrap = False
                        End If
                        inCommand = True
                        ' "\par" starts a new line, so the running width returns to zero.
                        If Mid(inText, n + 1, 3) = "par" Then
                            lineWid = 0
                            doWrap = False
                        End If
                        If Mid(inText, n + 1, 2) = "fs" Then
                            ' Val reads the leading digits after "fs", and that number is used
                            ' directly as the point size.
                            fontSize = Val(Mid(inText, n + 3))
                        ElseIf Mid(inText, n + 1, 1) = "f" Then
                            Dim m2 As Long
                            ' The font number runs up to the next space or backslash and indexes
                            ' Main.fonts for the face name.
                            For m2 = n + 2 To Len(inText)
                                If Mid(inText, m2, 1) = " " Or Mid(inText, m2, 1) = "\" Then
                                    fontFace = Main.fonts(Val(Mid(inText, n + 2, m2 - (n + 2)))).name
                                    Exit For
                                End If
                            Next
                        End If
                        ' "b0" must be tested before plain "b", because "b" would also match it.
                        If Mid(inText, n + 1, 2) = "b0" Then
                            doBold = False
                            fm = New Font(fontFace, fontSize, FontStyle.Regular, GraphicsUnit.Point)
                        ElseIf Mid(inText, n + 1, 1) = "b" Then
                            doBold = True
                            fm = New Font(fontFace, fontSize, FontStyle.Bold, GraphicsUnit.Point)
                        End If
                    End If
                    If [char] = "{" Then
                        ' A brace group is copied whole, up to and including its "}". After n +=
                        ' m, the loop's increment lands on the backslash that follows, so the next
                        ' control word is still parsed.
                        m = InStr(Mid(inText, n + 1), "}\")
                        If m > 0 Then
                            resultStr &= Mid(inText, n, m + 1)
                            n += m
                            Continue For
                        End If
                    End If
                    If inCommand Then
                        resultStr &= [char]
                        ' A space ends a control word. The font is then rebuilt from the face,
                        ' size and bold state gathered while the word was read.
                        If [char] = " " Then
                            Try
                                fm.Dispose()
                            Catch ex As Exception
                                'do nothing
                            End Try
                            fm = New Font(fontFace, fontSize, CInt(IIf(doBold, FontStyle.Bold, FontStyle.Regular)), GraphicsUnit.Point)
                            inCommand = False
                        End If
                    Else
                        doWrap = True
                        nextWord &= [char]
                        ' Each character's measured width is divided by 3 before it is added to
                        ' the pending word's width.
                        nextWidth += testGr.MeasureString([char], fm).Width / 3
                        ' A space ends a word. The word's width, including the space, decides
                        ' whether "\line " goes before it.
                        If doWrap And [char] = " " Then
                            If lineWid + nextWidth > maxWidth Then
                                resultStr &= "\line "
                                lineWid = 0
                            End If
                            resultStr &= nextWord
                            nextWord = ""
                            lineWid += nextWidth
                            nextWidth = 0
                            doWrap = False
                        End If
                    End If
                Next
                ' Text left after the last space or backslash is flushed with the same overflow
                ' check.
                If nextWidth > 0 And lineWid + nextWidth > maxWidth Then
                    resultStr &= "\line "
                    lineWid = 0
                End If
                If nextWidth > 0 Then
                    resultStr &= nextWord
                End If
                retval = resultStr
                fm.Dispose()
                testGr.Dispose()
            Else
                retval = inText
            End If
        Loop While False
    End Sub
End Class
