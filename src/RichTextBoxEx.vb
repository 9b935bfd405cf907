Imports System.Drawing.Printing

''' <summary>
''' A RichTextBox that lays its text out on printed pages.
''' </summary>
Public Class RichTextBoxEx
    Inherits RichTextBox

    ' Kept from one page to the next until FormatRangeDone.
    Private pageFormat As StringFormat

    ''' <summary>
    ''' Draws, or only measures when measureOnly is True, the text from charFrom up to charTo that
    ''' fits inside the page's margins, and returns the index of the first character that did not
    ''' fit.
    ''' </summary>
    Public Function FormatRange(ByVal measureOnly As Boolean, ByVal e As PrintPageEventArgs, ByVal charFrom As Integer, ByVal charTo As Integer) As Integer
        If pageFormat Is Nothing Then pageFormat = New StringFormat(StringFormat.GenericDefault)
        Dim page As String = Me.Text.Substring(charFrom, charTo - charFrom)
        Dim fitted, lines As Integer
        e.Graphics.MeasureString(page, Me.Font, e.MarginBounds.Size, pageFormat, fitted, lines)
        If Not measureOnly Then
            e.Graphics.DrawString(page.Substring(0, fitted), Me.Font, Brushes.Black, e.MarginBounds, pageFormat)
        End If
        Return charFrom + fitted
    End Function

    Public Sub FormatRangeDone()
        If pageFormat IsNot Nothing Then pageFormat.Dispose()
        pageFormat = Nothing
    End Sub
End Class
