''' <summary>
''' Adds, copies, imports (newFlag True) or edits (newFlag False, the ID in txtID) a document's
''' record. frmDocuments sets the flags and fields before showing it, and reads back its own
''' copyFlag and newDocName afterwards.
''' </summary>
Public Class frmEditDocument
    Public newFlag As Boolean
    Public copyFlag As Boolean
    ' The stored file's extension, blank for rich text.
    Public extension As String = ""
    Private saved As Boolean = False

    Public Sub New()
        InitializeComponent()
        ' One item per docNames entry, so SelectedIndex can be set to a docTypes index at once.
        cmbType.Items.AddRange(docNames)
        cmbType.SelectedIndex = 0
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Dim doc As Documents
        Dim oldName As String = ""
        If newFlag Then
            doc = New Documents(docTypes(cmbType.SelectedIndex), txtName.Text, txtDescription.Text, extension)
            ' The constructor has shown its message and left the document unnamed.
            If IsNothing(doc.getName) Then
                Exit Sub
            End If
        Else
            doc = Documents.load(txtID.Text)
            oldName = doc.getName
            doc.setType(docTypes(cmbType.SelectedIndex))
            doc.setName(txtName.Text)
            doc.setDescription(txtDescription.Text)
        End If
        If Not doc.save() Then
            MsgBox("Could not save record")
            Exit Sub
        End If
        ' The other commands find a document's files by its name, so a renamed document's files
        ' follow it.
        If Not newFlag AndAlso doc.getName <> oldName Then
            For Each ext As String In {IIf(doc.getExtension.Trim = "", ".rtf", "." & doc.getExtension), Documents.DOCUMENT_FORMAT_EXTENSION, ".fld"}
                If IO.File.Exists(datPath & "\" & oldName & ext) Then IO.File.Move(datPath & "\" & oldName & ext, datPath & "\" & doc.getName & ext)
            Next
        End If
        frmDocuments.newDocName = doc.getName
        saved = True
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    ' Closing without SAVE is a CANCEL: no file is copied or stored for it.
    Private Sub frmEditDocument_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If Not saved Then
            frmDocuments.copyFlag = False
        End If
        Me.Dispose()
    End Sub
End Class
