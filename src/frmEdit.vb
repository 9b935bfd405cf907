Imports System.Drawing.Printing
Imports System.Text.RegularExpressions

''' <summary>
''' Edits a rich-text document's pages. The caller sets curDocId and curFilename (the document's
''' name) before showing it; the text is kept in datPath\curFilename.rtf and the page settings in
''' its .fmt file.
''' </summary>
Public Class frmEdit
    Public curDocId As Integer
    Public curFilename As String
    Private find As New FindResults
    ' Mono's RichTextBox drops a whole {\field ...} group when it reads RTF. So each merge field, as
    ' convertText.createNewFld writes it, is shown as its ^name> marker and saved as a field again.
    Private Shared ReadOnly mergeField As New Regex("\{\\field\{\\\*\\fldinst\{MERGEFIELD ([^}]*)\}\}\{\\\*\\wpfldparam\{\1\}\}\{\\fldrslt\{\1\}\}\}")
    Private fields As New List(Of String)

    Private Function fileName() As String
        Return datPath & IIf(datPath.EndsWith("\"), "", "\").ToString & curFilename & ".rtf"
    End Function

    Private Sub frmEdit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Text = "Editing Document: " & curFilename
        cmbFields.DataSource = insertionFields
        cmbFields.DisplayMember = "Name"
        cmbFields.ValueMember = "Display"
        ' A new document has no file yet and starts as an empty page.
        If IO.File.Exists(fileName()) Then
            Dim rtf As String = mergeField.Replace(IO.File.ReadAllText(fileName()), Function(m As Match)
                                                                                      fields.Add(m.Groups(1).Value)
                                                                                      Return startDelim & m.Groups(1).Value & endDelim
                                                                                  End Function)
            rtbText.LoadFile(New IO.MemoryStream(System.Text.Encoding.UTF8.GetBytes(rtf)), RichTextBoxStreamType.RichText)
        End If
        rtbText.Modified = False
    End Sub

    ''' <summary>
    ''' Puts the chosen field's marker at the cursor. A renter field takes the renter's number from
    ''' frmRenterInfo, as frmImageEdit does: "^renter>" for renter 2 becomes "^renter:2>".
    ''' </summary>
    Private Sub cmdInsert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdInsert.Click
        Dim fld As String = cmbFields.SelectedValue
        If IsNothing(fld) Then
            Exit Sub
        End If
        If InStr(LCase(fld), "renter") > 0 Then
            frmRenterInfo.ShowDialog()
            If numOfRenter < 0 Then
                Exit Sub
            End If
            fld = Mid(fld, 1, fld.Length - 1) & ":" & Format(numOfRenter, "##") & Mid(fld, fld.Length, 1)
        End If
        rtbText.SelectedText = fld
        rtbText.Focus()
    End Sub

    Private Sub cmdFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFind.Click
        find = New FindResults(rtbText, txtFind.Text, chkWhole.Checked, chkCase.Checked, chkReverse.Checked)
        ' Positions count from 1; a reverse search starts from the end of the text.
        find.setPosition(IIf(chkReverse.Checked, rtbText.TextLength + 1, 1))
        findNext()
    End Sub

    Private Sub cmdFindNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFindNext.Click
        If IsNothing(find.getRTF) Then
            cmdFind_Click(sender, e)
        Else
            findNext()
        End If
    End Sub

    Private Sub findNext()
        Dim p As Integer = -1
        Try
            If find.getOptReverse Then
                p = find.getRTF.Find(find.getFindString, 0, find.getPosition - 1, find.getOptions)
            Else
                p = find.getRTF.Find(find.getFindString, find.getPosition - 1, find.getOptions)
            End If
        Catch ex As IndexOutOfRangeException
            ' Mono's Find throws on an empty string, which is found nowhere.
        End Try
        If p < 0 Then
            MsgBox("""" & find.getFindString & """ not found")
            Exit Sub
        End If
        find.setPosition(IIf(find.getOptReverse, p + 1, p + find.getFindString.Length + 1))
        find.setOptFindNext(True)
        rtbText.Focus()
        rtbText.Select(p, find.getFindString.Length)
    End Sub

    Private Sub cmdPageSetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPageSetup.Click
        Dim st As strPageSetup = getPageSettings(curFilename)
        If IsNothing(st.pag) Then
            st.prt = New PrinterSettings
            st.pag = New PageSettings(st.prt)
        End If
        dlgPageSetup.PrinterSettings = st.prt
        dlgPageSetup.PageSettings = st.pag
        If dlgPageSetup.ShowDialog() = DialogResult.OK Then
            putPageSettings(curFilename, st)
        End If
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Dim text As String = rtbText.Rtf
        For Each name As String In fields
            text = text.Replace(startDelim & name & endDelim, createNewFld(name))
        Next
        IO.File.WriteAllText(fileName(), text)
        rtbText.Modified = False
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub frmEdit_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If rtbText.Modified Then
            Select Case MsgBox("Save your changes to " & curFilename & "?", MsgBoxStyle.YesNoCancel)
                Case MsgBoxResult.Yes
                    cmdSave_Click(sender, e)
                Case MsgBoxResult.Cancel
                    e.Cancel = True
            End Select
        End If
    End Sub

    Private Sub frmEdit_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub
End Class
