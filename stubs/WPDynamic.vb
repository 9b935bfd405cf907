' Stand-in for the WPDynamic text engine (WPTextDLL01.DLL), which cannot be had here: only the
' members that Main and Documents call. Loading an .rtf and merging its MERGEFIELDs are real; the
' printing lays out the merged document's text plainly, in paragraphs and pages.
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Text
Imports System.Text.RegularExpressions

Namespace Global.WPDynamic

    Public Enum EditorMode
        emGeneral
    End Enum

    Public Enum EditorXMode
        emxNone
    End Enum

    Public Enum EditorGUI
        egShowPageBreaks
        egHideLineNumber
    End Enum

    Public Enum SpecialTextSel
        hsSpecialHidden
    End Enum

    Public Interface IWPFieldContents
        Property StringValue() As String
        Sub DeleteField()
    End Interface

    Public Class WPSpecialTextAttr
        Public Hidden As Boolean
    End Class

    Public Class WPPrintParameter
        ' 2 prints on both sides, 1 on one.
        Public DuplexMode As Integer
    End Class

    Friend Class WPFieldContents
        Implements IWPFieldContents
        Friend Deleted As Boolean
        Public Property StringValue() As String = "" Implements IWPFieldContents.StringValue

        Public Sub DeleteField() Implements IWPFieldContents.DeleteField
            Deleted = True
        End Sub
    End Class

    Public Class WPMemo
        Public ReadOnly PrintParameter As New WPPrintParameter
        Friend Rtf As String = ""
        Private owner As WPDLLInt

        Friend Sub New(ByVal owner As WPDLLInt)
            Me.owner = owner
        End Sub

        Public Sub LoadFromFile(ByVal fileName As String, ByVal insert As Boolean, ByVal format As String)
            Rtf = IO.File.ReadAllText(fileName)
        End Sub

        ''' <summary>
        ''' Raises OnFieldGetText for each MERGEFIELD whose name fits the mask ("" fits all) and puts
        ''' the RTF the handler sets in its place: as the field's result, or instead of the whole
        ''' field when the handler deletes it.
        ''' </summary>
        Public Sub MergeText(ByVal mask As String)
            Dim pos As Integer = Rtf.IndexOf("{\field", StringComparison.Ordinal)
            While pos >= 0
                Dim field As String = Rtf.Substring(pos, groupEnd(Rtf, pos) - pos + 1)
                Dim m As Match = Regex.Match(field, "\\fldinst\s*\{?\s*MERGEFIELD\s+([^}\\]*)")
                Dim name As String = m.Groups(1).Value.Trim()
                Dim merged As String = field
                If m.Success AndAlso (mask = "" OrElse LCase(name) Like LCase(mask)) Then
                    Dim contents As New WPFieldContents
                    owner.fieldGetText(name, contents)
                    merged = If(contents.StringValue, "")
                    If Not contents.Deleted Then
                        merged = "{\field{\*\fldinst{MERGEFIELD " & name & "}}{\fldrslt{" & merged & "}}}"
                    End If
                    Rtf = Rtf.Remove(pos, field.Length).Insert(pos, merged)
                End If
                pos = Rtf.IndexOf("{\field", pos + merged.Length, StringComparison.Ordinal)
            End While
        End Sub

        ' The index of the brace that closes the group opened at start.
        Private Shared Function groupEnd(ByVal s As String, ByVal start As Integer) As Integer
            Dim depth As Integer = 0
            Dim i As Integer = start
            While i < s.Length
                Select Case s(i)
                    Case "\"c : i += 1
                    Case "{"c : depth += 1
                    Case "}"c
                        depth -= 1
                        If depth = 0 Then Return i
                End Select
                i += 1
            End While
            Return s.Length - 1
        End Function

        ''' <summary>
        ''' The document's text: paragraphs end in a line feed, and a page break is a form feed.
        ''' </summary>
        Friend Function Text() As String
            Dim sb As New StringBuilder
            Dim depth As Integer = 0
            Dim skipFrom As Integer = 0
            Dim i As Integer = 0
            While i < Rtf.Length
                Dim c As Char = Rtf(i)
                If c = "{"c Then
                    depth += 1
                    If skipFrom = 0 AndAlso Regex.IsMatch(Rtf.Substring(i + 1, Math.Min(12, Rtf.Length - i - 1)), "^\\(\*|fonttbl|colortbl|stylesheet|info|pict)") Then skipFrom = depth
                ElseIf c = "}"c Then
                    If depth = skipFrom Then skipFrom = 0
                    depth -= 1
                ElseIf c = "\"c Then
                    Dim m As Match = Regex.Match(Rtf.Substring(i, Math.Min(40, Rtf.Length - i)), "^\\([a-z]+)(-?\d+)? ?|^\\'([0-9a-fA-F]{2})|^\\(.)")
                    Dim s As String = ""
                    Select Case m.Groups(1).Value
                        Case "par", "line" : s = vbLf
                        Case "tab" : s = vbTab
                        Case "page" : s = Chr(12)
                        Case "u" : s = ChrW(CInt(m.Groups(2).Value) And &HFFFF)
                        Case ""
                            If m.Groups(3).Success Then s = Chr(Convert.ToInt32(m.Groups(3).Value, 16))
                            If m.Groups(4).Success AndAlso "\{}".Contains(m.Groups(4).Value) Then s = m.Groups(4).Value
                    End Select
                    If skipFrom = 0 Then sb.Append(s)
                    i += Math.Max(m.Length, 1)
                    ' \uN is followed by one character for readers without Unicode.
                    If m.Groups(1).Value = "u" AndAlso i < Rtf.Length Then i += 1
                    Continue While
                ElseIf skipFrom = 0 AndAlso c <> vbCr AndAlso c <> vbLf Then
                    sb.Append(c)
                End If
                i += 1
            End While
            Return sb.ToString()
        End Function
    End Class

    Public Class WPDLLInt
        Private Shared dllName As String
        Private printerName As String = ""
        Private hidden As New WPSpecialTextAttr
        Public ReadOnly Memo As WPMemo

        Public Event OnFieldGetText(ByVal Sender As Object, ByVal Editor As Int32, ByVal FieldName As String, ByVal Contents As IWPFieldContents)

        Public Sub New()
            Memo = New WPMemo(Me)
        End Sub

        Public Shared Sub SetDLLName(ByVal name As String)
            dllName = name
        End Sub

        Public Sub EditorStart(ByVal licenseName As String, ByVal licenseKey As String)
        End Sub

        Public Sub SetEditorMode(ByVal mode As EditorMode, ByVal xmode As EditorXMode, ByVal gui As EditorGUI, ByVal gui2 As EditorGUI)
        End Sub

        Public Function SpecialTextAttr(ByVal which As SpecialTextSel) As WPSpecialTextAttr
            Return hidden
        End Function

        Friend Sub fieldGetText(ByVal name As String, ByVal contents As IWPFieldContents)
            RaiseEvent OnFieldGetText(Me, 0, name, contents)
        End Sub

        Public Sub SelectPrinter(ByVal name As String)
            printerName = name
        End Sub

        ''' <summary>
        ''' "Print" prints the merged document on the selected printer.
        ''' </summary>
        Public Function wpaProcess(ByVal action As String, ByVal param As String) As Boolean
            If LCase(action) <> "print" Then Return False
            Dim text As String = Memo.Text()
            Dim pos As Integer = 0
            Dim font As New Font("Times New Roman", 12)
            ' Whole lines only, which fit the rectangle, so nothing need be clipped: Mono clips the text
            ' drawn in a rectangle short of its right edge.
            Dim format As New StringFormat(StringFormatFlags.LineLimit Or StringFormatFlags.NoClip)
            ' The margins are in hundredths of an inch; Mono's printer Graphics draws one unit as one point.
            Dim scale As Single = IIf(Type.GetType("Mono.Runtime") Is Nothing, 1, 0.72)
            Using doc As New PrintDocument
                If printerName <> "" Then doc.PrinterSettings.PrinterName = printerName
                doc.PrinterSettings.Duplex = IIf(Memo.PrintParameter.DuplexMode = 2, Duplex.Vertical, Duplex.Simplex)
                AddHandler doc.PrintPage, Sub(sender As Object, e As PrintPageEventArgs)
                                              Dim pageEnd As Integer = text.IndexOf(Chr(12), pos)
                                              If pageEnd < 0 Then pageEnd = text.Length
                                              Dim page As String = text.Substring(pos, pageEnd - pos)
                                              Dim area As New RectangleF(e.MarginBounds.X * scale, e.MarginBounds.Y * scale, e.MarginBounds.Width * scale, e.MarginBounds.Height * scale)
                                              Dim fitted, lines As Integer
                                              e.Graphics.MeasureString(page, font, area.Size, format, fitted, lines)
                                              If page.Length > 0 Then fitted = Math.Max(fitted, 1)
                                              e.Graphics.DrawString(page.Substring(0, fitted), font, Brushes.Black, area, format)
                                              pos += fitted
                                              If pos = pageEnd AndAlso pageEnd < text.Length Then pos += 1
                                              e.HasMorePages = pos < text.Length
                                          End Sub
                doc.Print()
            End Using
            Return True
        End Function

        Public Sub DisposeEditor()
            Memo.Rtf = ""
        End Sub
    End Class
End Namespace
