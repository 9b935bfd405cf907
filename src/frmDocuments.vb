''' <summary>
''' Shows lease masters in the upper grid and documents in the lower grid, and refills both from
''' LeaseMaster.load and Documents.load each time the window is activated or enabled again. Buttons
''' open frmEditDocument, frmLeases, frmEdit or frmImageEdit as modal dialogs and pass the selected
''' row's values through those forms' public members. Copy and import depend on a handshake through
''' the public copyFlag and newDocName. The file work runs only if copyFlag is still True after the
''' dialog returns, and it uses newDocName, which this class never assigns, as the new base name.
''' After copy, import and delete, the grids are rebuilt by calling the Activated handler directly.
''' </summary>
Public Class frmDocuments
    ''' <summary>
    ''' Public so another form can change it while a dialog is open; copy and import read it after
    ''' ShowDialog to decide whether to write the file.
    ''' </summary>
    Public copyFlag As Boolean
    Public newDocName As String
    ''' <summary>
    ''' True from Load until the first Activated pass finishes; while set, Activated keeps the
    ''' default sort column and selects the first row instead of lastDoc.
    ''' </summary>
    Public loading As Boolean
    ''' <summary>
    ''' Index of the document grid column to sort by; the default 2 is the column that holds the
    ''' document name.
    ''' </summary>
    Public sortColumn As Integer = 2
    Private meWidth As Integer = 769
    ''' <summary>
    ''' Row index remembered by the text-edit button so that the next refresh reselects the same
    ''' row.
    ''' </summary>
    Private lastDoc As Int16
    ''' <summary>
    ''' Guards against reentry, because the Resize handler assigns Me.Height, which raises Resize
    ''' again.
    ''' </summary>
    Private resizing As Boolean = False

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnDocumentAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDocumentAdd.Click
        frmEditDocument.newFlag = True
        frmEditDocument.ShowDialog()
    End Sub

    Private Sub btnDocumentEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDocumentEdit.Click
        Dim index As Int16
        Dim count As Int16
        ' Both the empty-selection check and the negative-index check lead to the same message and
        ' return before frmEditDocument is touched.
        If grdDocuments.SelectedRows.Count = 0 Then
            MsgBox("No document selected for editing")
            Return
        End If
        index = grdDocuments.SelectedRows(0).Index
        If index < 0 Then
            MsgBox("No document selected for editing")
            Return
        End If
        frmEditDocument.newFlag = False
        frmEditDocument.txtID.Text = grdDocuments.Rows(index).Cells(0).Value
        'determine type
        For count = 0 To UBound(docTypes) - 1
            If grdDocuments.Rows(index).Cells(1).Value.ToString = docTypes(count) Then
                Exit For
            End If
        Next

        ' If the type string never matches, count ends at UBound(docTypes), the value the For loop
        ' leaves after its last pass. With four types (UBound 3), the loop compares indexes 0 to
        ' 2, and a type that is unknown or is the fourth entry both select index 3.
        frmEditDocument.cmbType.SelectedIndex = count
        frmEditDocument.txtName.Text = grdDocuments.Rows(index).Cells(2).Value

        frmEditDocument.txtDescription.Text = grdDocuments.Rows(index).Cells(3).Value

        frmEditDocument.ShowDialog()
    End Sub

    Private Sub frmDocuments_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Dim x As Short
        If loading = False Then
            ' On later activations the user's current sort column is kept; the sort direction is
            ' not, because the rows are always re-sorted ascending below.
            sortColumn = grdDocuments.SortedColumn.Index
        Else
            ' On the first activation the UI thread blocks for one second before the grids are
            ' filled.
            Threading.Thread.Sleep(1000)
        End If

        Dim leases() = LeaseMaster.load()
        ' One five-slot buffer is reused for every row: leases fill slots 0 to 2 and documents
        ' fill slots 0 to 3.
        Dim row(4) As Object 'for filling grid

        grdMaster.Rows.Clear()
        If Not IsNothing(leases) Then
            For x = 0 To leases.Length - 1
                row(0) = leases(x).getId
                row(1) = leases(x).getName
                row(2) = leases(x).getDescription
                grdMaster.Rows.Add(row)
            Next
        End If        'fill the leases grid

        Dim docs() = Documents.load()
        grdDocuments.Rows.Clear()
        If Not IsNothing(docs) Then
            For x = 0 To docs.Length - 1
                row(0) = docs(x).getId
                row(1) = docs(x).getDocType
                row(2) = docs(x).getName
                row(3) = docs(x).getDescription
                grdDocuments.Rows.Add(row)
                ' A document with a non-blank extension is kept as a file of that type rather than
                ' as .rtf, so its name cell is coloured dark red.
                If docs(x).getExtension.Trim <> "" Then
                    grdDocuments.Rows(grdDocuments.RowCount - 1).Cells(2).Style.ForeColor = Color.DarkRed
                End If
            Next
        End If
        grdDocuments.Sort(grdDocuments.Columns(sortColumn), System.ComponentModel.ListSortDirection.Ascending)

        ' The first pass selects row 0 and ends loading mode. Later passes restore lastDoc only
        ' while that index still exists after rows are removed.
        If loading Then
            If grdDocuments.Rows.Count > 0 Then
                grdDocuments.Rows(0).Selected = True
            End If
            loading = False
        Else
            If lastDoc < grdDocuments.Rows.Count Then
                grdDocuments.Rows(lastDoc).Selected = True
            End If
        End If
        grdDocuments.Refresh()
    End Sub

    ' Mono raises no Activated when a dialog over this window closes; it enables the window again.
    Private Sub frmDocuments_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.EnabledChanged
        If Enabled And IsHandleCreated Then
            ' BeginInvoke runs the refresh after the current event has finished. The handle check
            ' is required before BeginInvoke can be called, and IsDisposed skips the refresh if
            ' the form closed before the queued call ran.
            BeginInvoke(New MethodInvoker(Sub()
                                              If Not IsDisposed Then frmDocuments_Activated(sender, e)
                                          End Sub))
        End If
    End Sub

    Private Sub btnLeaseAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLeaseAdd.Click
        frmLeases.ShowDialog()
    End Sub

    Private Sub btnLeaseEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLeaseEdit.Click
        If grdMaster.SelectedRows.Count = 0 Then
            MsgBox("No lease selected for editing")
            Return
        End If
        Dim selIndex As Int16 = grdMaster.SelectedRows(0).Index
        If selIndex < 0 Then
            MsgBox("No lease selected for editing")
            Return
        End If
        ' The lease is identified to frmLeases only through curLeaseId, taken from the first cell
        ' of the selected row.
        frmLeases.curLeaseId = grdMaster.Rows(selIndex).Cells(0).Value
        frmLeases.ShowDialog()
    End Sub

    Private Sub frmDocuments_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate
        ' The form is saved through saveForm each time it loses focus; Load later restores
        ' position and size from the Rectangle that getForm returns.
        saveForm(Me)
    End Sub

    Private Sub frmDocuments_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Set before the first Activated event, which follows Load.
        loading = True
        Dim r As Rectangle = getForm(Me)
        Me.Location = New System.Drawing.Point(r.Left, r.Top)
        Me.Size = New System.Drawing.Size(r.Width, r.Height)
        Me.Refresh()
    End Sub
    
    Private Sub btnDocumentEditText_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDocumentEditText.Click
        Dim docId As Integer
        Dim tempDoc As Documents
        If grdDocuments.SelectedRows.Count <> 1 Then
            MsgBox("Select one Document for editing")
            Return
        End If
        docId = grdDocuments.SelectedRows(0).Cells(0).Value

        ' Str puts a leading space before non-negative numbers, so the key passed here for id 5 is
        ' " 5".
        tempDoc = Documents.load(Str(docId))
        lastDoc = grdDocuments.SelectedRows(0).Index
        ' A blank extension means an RTF document, which opens in frmEdit; any other extension
        ' opens in frmImageEdit. Both receive the id and name from cells 0 and 2.
        If tempDoc.getExtension.Trim = "" Then
            frmEdit.curDocId = grdDocuments.SelectedRows(0).Cells(0).Value
            frmEdit.curFilename = grdDocuments.SelectedRows(0).Cells(2).Value
            frmEdit.ShowDialog()
        Else
            frmImageEdit.curDocId = grdDocuments.SelectedRows(0).Cells(0).Value
            frmImageEdit.curFilename = grdDocuments.SelectedRows(0).Cells(2).Value
            frmImageEdit.ShowDialog()
        End If

    End Sub

    Private Sub cmdCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCopy.Click
        Dim docId As Integer
        Dim tempDoc As Documents
        'validations
        'one document selected
        If grdDocuments.SelectedRows.Count <> 1 Then
            MsgBox("Select one Document for copying")
            Return
        End If
        'get ID
        docId = grdDocuments.SelectedRows(0).Cells(0).Value
        tempDoc = Documents.load(Str(docId))
        copyFlag = True
        frmEditDocument.extension = tempDoc.getExtension
        Dim extent As String
        ' The source extension is captured before the dialog opens, so both file names below use
        ' it even if the dialog changes frmEditDocument.extension.
        extent = frmEditDocument.extension
        frmEditDocument.Text = "Making a new dcoument from: " & tempDoc.getName
        frmEditDocument.newFlag = True
        frmEditDocument.copyFlag = True
        frmEditDocument.txtName.Text = tempDoc.getName
        frmEditDocument.txtDescription.Text = tempDoc.getDescription
        Dim count As Int16
        For count = 0 To UBound(docTypes) - 1
            If tempDoc.getDocType = docTypes(count) Then
                Exit For
            End If
        Next
        frmEditDocument.cmbType.SelectedIndex = count
        ' The same item is set again through SelectedItem, in addition to SelectedIndex, before
        ' the dialog is shown.
        frmEditDocument.cmbType.SelectedItem = frmEditDocument.cmbType.Items(count)
        frmEditDocument.ShowDialog()
        ' Paths are datPath plus a backslash if it lacks one, plus the name and the extension,
        ' with .rtf used when the extension is blank. For example, datPath "docs", name "Lease"
        ' and no extension give "docs\Lease.rtf", copied to "docs\" & newDocName & ".rtf".
        If copyFlag Then
            'copy document and format file by obtaining file names
            My.Computer.FileSystem.CopyFile(datPath & IIf(datPath.EndsWith("\"), "", "\").ToString & tempDoc.getName & IIf(extent.Trim = "", ".rtf", "." & extent), _
                                             datPath & IIf(datPath.EndsWith("\"), "", "\").ToString & newDocName & IIf(extent.Trim = "", ".rtf", "." & extent))
            Try
                My.Computer.FileSystem.CopyFile(datPath & IIf(datPath.EndsWith("\"), "", "\").ToString & tempDoc.getName & Documents.DOCUMENT_FORMAT_EXTENSION, _
                                     datPath & IIf(datPath.EndsWith("\"), "", "\").ToString & newDocName & Documents.DOCUMENT_FORMAT_EXTENSION)
            Catch ex As Exception
                'if no fmt file exists
            End Try
            ' Reset so that a later dialog that leaves the flag alone does not trigger another
            ' copy.
            copyFlag = False
        End If
        frmDocuments_Activated(sender, e)
    End Sub

    Private Sub cmdImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdImport.Click
        Dim extent As String
        Dim pl As Integer
        dlgOpen.Filter = "RichText (*.rtf)|*.rtf|Text (*.txt)|*.txt|Image Files (*.bmp, *.jpg, *.gif, *.tif, *.tiff, *.png)|*.bmp;*.jpg;*.gif;*.tif;*.tiff;*.png|All Files (*.*)|*.*"
        dlgOpen.FileName = "*.rtf"
        Dim answer As DialogResult = dlgOpen.ShowDialog
        If answer = Windows.Forms.DialogResult.Cancel Then
            Return
        End If
        'we have a filename, test type
        Dim f As String
        f = dlgOpen.FileName
        If f.Trim = "" Then
            Return
        End If
        ' LastIndexOf is zero-based and Mid is one-based, so Mid(f, pl + 2) is the text after the
        ' last dot. For "notes.txt", pl is 5 and Mid(f, 7) is "txt". A name ending in ".rtf", or
        ' one with no dot (pl is -1), gives a blank extension.
        pl = f.LastIndexOf(".")
        If pl > 0 And LCase(Mid(f, pl + 2)) <> "rtf" Then
            extent = Mid(f, pl + 2)
        Else
            extent = ""
        End If
        frmEditDocument.extension = extent
        copyFlag = True

        frmEditDocument.newFlag = True
        frmEditDocument.copyFlag = True
        frmEditDocument.Text = "Importing a new dcoument from: " & f
        frmEditDocument.newFlag = True
        frmEditDocument.copyFlag = True
        frmEditDocument.ShowDialog()
        Try
            If copyFlag Then
                ' RTF and extensionless files are read into a hidden RichTextBox and written back
                ' as .rtf. LoadFile with only a path expects RTF content, so a file that is not
                ' RTF raises an error, which the Catch below reports.
                If LCase(extent) = "rtf" Or extent.Trim = "" Then
                    Dim rtb As New System.Windows.Forms.RichTextBox
                    rtb.LoadFile(f)
                    rtb.SaveFile(datPath & IIf(datPath.EndsWith("\"), "", "\").ToString & newDocName & ".rtf")
                    rtb.Dispose()
                    rtb = Nothing
                Else
                    ' Any other file type is copied byte for byte and keeps its own extension.
                    My.Computer.FileSystem.CopyFile(f, datPath & IIf(datPath.EndsWith("\"), "", "\").ToString & newDocName & "." & extent)
                End If
                copyFlag = False
            End If
        Catch ex As Exception
            MsgBox("File not imported: " & ex.Message)
        End Try

        frmDocuments_Activated(sender, e)
    End Sub

    Private Sub btnDocumentDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDocumentDelete.Click
        Dim docId As Integer
        Dim tempDoc As Documents

        If grdDocuments.SelectedRows.Count <> 1 Then
            MsgBox("Select one Document to delete")
            Return
        End If
        docId = grdDocuments.SelectedRows(0).Cells(0).Value

        tempDoc = Documents.load(Str(docId))
        If IsNothing(tempDoc) Then
            MsgBox("Could not load document")
            Return
        End If
        ' Yes deletes the file and then the record, and still deletes the record if the file
        ' deletion fails and is reported. No deletes only the record. Cancel changes nothing but
        ' still refreshes the grids.
        Select Case MsgBox("Delete (" & grdDocuments.SelectedRows(0).Cells(2).Value.ToString & ") and it's file? Yes to delete all, No to delete only document record", MsgBoxStyle.YesNoCancel)
            Case MsgBoxResult.Yes
                Try
                    My.Computer.FileSystem.DeleteFile(datPath & IIf(datPath.EndsWith("\"), "", "\").ToString & tempDoc.getName & IIf(tempDoc.getExtension.Trim = "", ".rtf", "." & tempDoc.getExtension))
                Catch ex As Exception
                    MsgBox("File not deleted: " & ex.Message)
                End Try
                tempDoc.delete(Str(docId))
            Case MsgBoxResult.No
                tempDoc.delete(Str(docId))
            Case Else
                'do nothing
        End Select

        frmDocuments_Activated(sender, e)
    End Sub

    Private Sub frmDocuments_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        If resizing = True Then
            Return
        Else
            resizing = True
        End If
        ' The two grids split the form height. For a height of 600, grdMaster becomes 250 high,
        ' grdDocuments starts at 300 and is 230 high, and lblLegend sits at 535. The buttons stack
        ' downward from 10 pixels above the document grid.
        grdMaster.Height = (Me.Height / 2) - 50
        lblDocuments.Top = grdMaster.Height + 35
        grdDocuments.Top = grdMaster.Height + 50
        grdDocuments.Height = (Me.Height / 2) - 70
        lblLegend.Top = grdDocuments.Top + grdDocuments.Height + 5
        btnDocumentAdd.Top = grdDocuments.Top - 10
        btnDocumentEdit.Top = btnDocumentAdd.Top + btnDocumentAdd.Height
        cmdCopy.Top = btnDocumentEdit.Top + btnDocumentEdit.Height
        cmdImport.Top = cmdCopy.Top + cmdCopy.Height
        btnDocumentEditText.Top = cmdImport.Top + cmdImport.Height
        btnDocumentDelete.Top = btnDocumentEditText.Top + btnDocumentEditText.Height
        cmdConvert.Top = btnDocumentDelete.Top + btnDocumentDelete.Height
        btnClose.Top = cmdConvert.Top + cmdConvert.Height + 10

        ' The form is set 50 pixels below whichever reaches lower, the button column or the
        ' legend. That assignment raises Resize again, and the resizing flag turns the nested call
        ' away.
        If btnClose.Top + btnClose.Height > lblLegend.Top + lblLegend.Height Then
            Me.Height = btnClose.Top + btnClose.Height + 50
        Else
            Me.Height = lblLegend.Top + lblLegend.Height + 50
        End If

        resizing = False
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        frmImageEdit.ShowDialog()
    End Sub

    Private Sub cmdConvert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdConvert.Click
        Dim docId As Integer
        Dim tempDoc As Documents

        If grdDocuments.SelectedRows.Count <> 1 Then
            MsgBox("Select one Document to convert")
            Return
        End If
        docId = grdDocuments.SelectedRows(0).Cells(0).Value

        tempDoc = Documents.load(Str(docId))
        If IsNothing(tempDoc) Then
            MsgBox("Could not load document")
            Return
        End If
        Dim ans As MsgBoxResult = MsgBox("Convert (" & grdDocuments.SelectedRows(0).Cells(2).Value.ToString & ")", MsgBoxStyle.YesNo)
        If ans = MsgBoxResult.Yes Then
            Try
                ' The full data file path, built the same way as for delete, is passed to
                ' convertText.convertFields; any error is shown, and the grids are not refreshed
                ' afterwards.
                convertText.convertFields(datPath & IIf(datPath.EndsWith("\"), "", "\").ToString & tempDoc.getName & IIf(tempDoc.getExtension.Trim = "", ".rtf", "." & tempDoc.getExtension))
            Catch ex As Exception
                MsgBox("File not converted: " & ex.Message)
            End Try
        End If


    End Sub

    Private Sub btnLeaseDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLeaseDelete.Click
        If grdMaster.SelectedRows.Count = 0 Then
            MsgBox("No lease selected to delete")
            Return
        End If
        Dim index As Int16 = grdMaster.SelectedRows(0).Index
        If index < 0 Then
            MsgBox("No lease selected to delete")
            Return
        End If
        ' The master record is deleted first, then every Leases entry loaded with the same id.
        ' CStr, unlike Str, adds no leading space. The index variable is reused as the loop
        ' counter, and neither grid is refreshed here.
        If MsgBox("Delete this Standard Lease?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Dim leaseId As Long
            leaseId = grdMaster.Rows(index).Cells(0).Value
            Dim l As LeaseMaster = LeaseMaster.load(CStr(leaseId))
            l.delete(CStr(leaseId))
            Dim leaseList() As Leases = Leases.load(CStr(leaseId))
            If Not IsNothing(leaseList) Then
                If leaseList.Length > 0 Then
                    For index = 0 To leaseList.Length - 1
                        leaseList(index).delete()
                    Next
                End If
            End If

        End If
    End Sub
End Class
