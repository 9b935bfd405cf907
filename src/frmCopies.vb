''' <summary>
''' Shows the template and rider documents of one lease in a grid, each with a copy count, and
''' writes edited counts back. The caller sets leaseId before showing the form, and Load fills the
''' grid and keeps the LeaseMaster and Leases records that Save later updates. An edit to Copies is
''' checked against the 0 to 9 range and sets the dirty flag. Save, Cancel and FormClosing use that
''' flag to decide whether to save, prompt or just close. Save finds the Leases entry for each rider
''' row by the document ID in that row.
''' </summary>
Public Class frmCopies
	''' <summary>
	''' The caller must set this above zero before the form loads, or Load shows a message and
	''' closes the form.
	''' </summary>
	Public leaseId As Integer
	Private leaseMstr As LeaseMaster
	Private leaseDocs() As Leases
    ''' <summary>
    ''' Stays True while Load adds rows, so CellValueChanged ignores those rows and they do not mark
    ''' the form dirty.
    ''' </summary>
    Private loading As Boolean = True
    Private dirty As Boolean = False

    Private Sub frmCopies_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If dirty Then
            ' Closing the form by other means with unsaved edits goes through the same save
            ' prompt, and its Cancel keeps the form open.
            cmdCancel_Click(sender, e)
            ' cmdCancel_Click clears dirty on Yes (by saving) and on No, but leaves it set on
            ' Cancel. So a dirty form here means the user chose to stay.
            e.Cancel = dirty
            If e.Cancel Then Exit Sub
        End If
        grdDocuments.Rows.Clear()
    End Sub

    Private Sub frmCopies_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        If leaseId <= 0 Then
            MsgBox("No document ID passed.")
            Me.Close()
            Exit Sub
        End If
        Dim docMstr As Documents
        Dim i As Integer = 0
        ' One array is reused for every row, with its values in the order Type, Name, Copies, ID.
        Dim row(3) As Object

        leaseMstr = LeaseMaster.load(leaseId)

        If Not IsNothing(leaseMstr) Then
            txtLease.Text = leaseMstr.getName

            docMstr = Documents.load(Str(leaseMstr.getTemplateId))
            If Not IsNothing(docMstr) Then
                row(0) = "Template"
                row(1) = docMstr.getName
                row(2) = leaseMstr.getCopies
                row(3) = leaseMstr.getId()
                grdDocuments.Rows.Add(row)
            End If

            ' Rider rows follow the template row, in the order the records are returned.
            leaseDocs = Leases.load(leaseId)
            If Not IsNothing(leaseDocs) AndAlso leaseDocs.Length > 0 Then
                For i = 0 To leaseDocs.Length - 1
                    docMstr = Documents.load(Str(leaseDocs(i).getDocumentId))
                    If Not IsNothing(docMstr) Then
                        row(0) = "Rider"
                        row(1) = docMstr.getName
                        row(2) = leaseDocs(i).getCopies
                        ' A rider's ID cell holds its document ID, which Save compares with
                        ' getDocumentId.
                        row(3) = Str(leaseDocs(i).getDocumentId)
                        grdDocuments.Rows.Add(row)
                    End If
                Next
            End If
        End If
        loading = False
    End Sub

    Private Sub grdDocuments_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdDocuments.CellValueChanged
        If loading Then
            Exit Sub
        End If

        Dim dgv As DataGridView = sender

        ' Column 2 is the Copies column, which is read by name below.
        If e.ColumnIndex = 2 Then ' Copies
            Dim r As Integer = e.RowIndex
            If r >= 0 Then
                Dim cells As DataGridViewCellCollection = dgv.Rows(r).Cells
                If IsNumeric(cells.Item("Copies").Value) Then
                    ' For example, "3" gives 3 and is kept, while "12" gives 12, fails the range
                    ' check and resets the cell to 1. That reset raises this event again, and
                    ' because 1 passes, the second pass marks the form dirty.
                    Dim n As Integer = Val(cells.Item("Copies").Value)
                    If n < 0 Or n > 9 Then
                        MsgBox("Only numbers in the range of 0 to 9 are permitted.")
                        cells.Item("Copies").Value = 1
                        Exit Sub
                    End If
                Else
                    MsgBox("Only numbers in the range of 0 to 9 are permitted.")
                    cells.Item("Copies").Value = 1
                    Exit Sub
                End If
            End If
        End If
        ' An edit in any other column also marks the form dirty, without a check.
        dirty = True
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        If dirty Then
            Dim i As Integer = 0
            Dim j As Integer
            Dim numCopies As Integer
            Dim docId As Integer

            For i = 0 To grdDocuments.Rows.Count - 1
                ' The template row, which Load adds first when the template loads; its ID cell
                ' holds the lease ID, not a document ID.
                If grdDocuments.Rows(i).Cells.Item("Type").Value = "Template" Then
                    numCopies = grdDocuments.Rows(i).Cells.Item("Copies").Value
                    leaseMstr.setCopies(numCopies)
                    leaseMstr.save()
                Else
                    docId = grdDocuments.Rows(i).Cells.Item("ID").Value
                    numCopies = grdDocuments.Rows(i).Cells.Item("Copies").Value

                    ' This is a linear search that stops at the first match, so if two entries
                    ' share a document ID, only the first one is updated.
                    For j = 0 To leaseDocs.Length - 1
                        If leaseDocs(j).getDocumentId = docId Then
                            leaseDocs(j).setCopies(numCopies)
                            leaseDocs(j).save()
                            Exit For
                        End If
                    Next

                End If
            Next

            ' Cleared before closing so FormClosing does not prompt again.
            dirty = False
        End If

        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        If dirty Then
            Select Case MsgBox("Do you want to save your changes?", MsgBoxStyle.YesNoCancel)
                Case MsgBoxResult.Yes
                    cmdSave_Click(sender, e)
                Case MsgBoxResult.Cancel
                    Exit Sub
                Case MsgBoxResult.No
                    ' Cleared so the FormClosing handler does not prompt a second time.
                    dirty = False
            End Select
        End If

        ' The loaded records are dropped before the form closes.
        leaseMstr = Nothing
        leaseDocs = Nothing

        Me.Close()
        Me.Dispose()
    End Sub

End Class
