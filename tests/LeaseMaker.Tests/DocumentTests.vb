Imports System.IO

<TestFixture>
Public Class DocumentTests
    Inherits ProgramTest

    ''' <summary>
    ''' Saves a document record and writes its file into Data as name plus extension, using rtf when
    ''' the extension is empty. For example, document("T", "Scan", "png") writes Scan.png. Each body
    ''' contains the markers ^apartment&gt; and ^renter:2&gt;, which the conversion test expects to
    ''' become merge fields.
    ''' </summary>
    Private Function document(ByVal type As String, ByVal name As String, Optional ByVal extension As String = "") As Documents
        Dim d As New Documents(type, name, name & " text", extension)
        d.save()
        File.WriteAllText(Path.Combine(Data, name & "." & If(extension = "", "rtf", extension)), "{\rtf1\ansi " & name & " ^apartment> for ^renter:2>\par}")
        Return d
    End Function

    ''' <summary>
    ''' Returns one column of every grid row as strings. In the document grid, column 1 holds the
    ''' type and column 2 the name. In the standard-lease grid, column 1 holds the lease name.
    ''' </summary>
    Private Shared Function names(ByVal grid As DataGridView, ByVal column As Integer) As String()
        Return grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(column).Value)).ToArray()
    End Function

    ''' <summary>
    ''' Queues a handler for the next edit-document window. The type is a combo index, and the add
    ''' test shows indexes 0, 1 and 2 being stored as T, C and R.
    ''' </summary>
    Private Shared Sub editDocument(ByVal type As Integer, ByVal name As String)
        Dialogs.Next(Sub(f)
                         Dim d As frmEditDocument = f
                         d.cmbType.SelectedIndex = type
                         d.txtName.Text = name
                         d.cmdSave.PerformClick()
                     End Sub)
    End Sub

    <Test>
    Public Sub ListsStandardLeasesAndDocumentsWithImagesInDarkRed()
        Start()
        Call New LeaseMaster("Two Year", "standard", 0, 1).save()
        document("T", "Lease")
        document("R", "Pets")
        document("T", "Scan", "png")
        ManageDocuments(Sub(docs)
                            Assert.That(names(docs.grdMaster, 1), [Is].EqualTo({"Two Year"}))
                            Assert.That(names(docs.grdDocuments, 2), [Is].EqualTo({"Lease", "Pets", "Scan"}))
                            Assert.That(names(docs.grdDocuments, 1), [Is].EqualTo({"T", "R", "T"}))
                            ' Only the row whose record has the png extension is drawn in dark
                            ' red. The rtf-backed Lease row is not.
                            Assert.That(docs.grdDocuments.Rows(2).Cells(2).Style.ForeColor, [Is].EqualTo(Color.DarkRed))
                            Assert.That(docs.grdDocuments.Rows(0).Cells(2).Style.ForeColor, [Is].Not.EqualTo(Color.DarkRed))
                        End Sub)
    End Sub

    <Test>
    Public Sub AddDocumentOfEachTypeAndRefuseAnEmptyName()
        Start()
        ManageDocuments(Sub(docs)
                            ' Each pass queues its window handler before the Add click that opens
                            ' the window, adding Doc 0, Doc 1 and Doc 2 with types 0, 1 and 2.
                            For i As Integer = 0 To 2
                                editDocument(i, "Doc " & i)
                                docs.btnDocumentAdd.PerformClick()
                            Next
                            ' A name of a single space counts as empty. OK answers the refusal
                            ' message and CANCEL then leaves the window, so no fourth document is
                            ' added.
                            editDocument(0, " ")
                            Dialogs.Answer("OK")
                            Dialogs.Answer("CANCEL")
                            docs.btnDocumentAdd.PerformClick()
                            Application.DoEvents()
                            Assert.That(names(docs.grdDocuments, 2), [Is].EqualTo({"Doc 0", "Doc 1", "Doc 2"}))
                        End Sub)
        ' Index 0 maps to T, 1 to C and 2 to R, in the order the records were added.
        Assert.That(Documents.load().Select(Function(d) d.getDocType), [Is].EqualTo({"T", "C", "R"}))
        Assert.That(Dialogs.Messages, [Is].EqualTo({"Name cannot be empty"}))
    End Sub

    <Test>
    Public Sub DocumentTypeMustBeTemplateClauseOrRider()
        Start()
        ' The answer is queued before construction because an invalid type raises its message from
        ' inside the constructor, which then leaves the name unset.
        Dialogs.Answer("OK")
        Dim d As New Documents("X", "Odd", "", "")
        Assert.That(d.getName, [Is].Null)
        d = New Documents("r", "Pets", "", "")
        Dialogs.Answer("OK")
        ' The constructor accepted lowercase r without a message, since only two messages are
        ' expected in total. The later invalid Z is refused and the stored type stays r.
        d.setType("Z")
        Assert.That(d.getDocType, [Is].EqualTo("r"))
        Assert.That(Dialogs.Messages, [Is].EqualTo({"Document type not valid", "Document type not valid"}))
    End Sub

    <Test>
    Public Sub EditDocument()
        Start()
        Dim pets As Documents = document("R", "Pets")
        ManageDocuments(Sub(docs)
                            ChooseRow(docs.grdDocuments, 2, "Pets")
                            Dialogs.Next(Sub(f)
                                             Dim d As frmEditDocument = f
                                             ' The window shows the record's id, the type R as
                                             ' Rider, and the name.
                                             Assert.That({d.txtID.Text, d.cmbType.Text, d.txtName.Text}, [Is].EqualTo({CStr(pets.getId), "Rider", "Pets"}))
                                             ' Index 1 changes the type to C, which the reloaded
                                             ' record confirms.
                                             d.cmbType.SelectedIndex = 1
                                             d.txtDescription.Text = "dogs"
                                             d.cmdSave.PerformClick()
                                         End Sub)
                            docs.btnDocumentEdit.PerformClick()
                        End Sub)
        Dim saved As Documents = Documents.load(CStr(pets.getId))
        Assert.That({saved.getDocType, saved.getName, saved.getDescription}, [Is].EqualTo({"C", "Pets", "dogs"}))
    End Sub

    <Test>
    Public Sub CopyDocumentWithItsFiles()
        Start()
        document("T", "Lease")
        File.WriteAllText(Path.Combine(Data, "Lease.fmt"), "settings")
        ManageDocuments(Sub(docs)
                            ChooseRow(docs.grdDocuments, 2, "Lease")
                            ' The first copy is cancelled and adds nothing, since only two records
                            ' exist at the end. The second copy opens prefilled with the source's
                            ' name and type and is saved under a new name.
                            Dialogs.Answer("CANCEL")
                            docs.cmdCopy.PerformClick()
                            ChooseRow(docs.grdDocuments, 2, "Lease")
                            Dialogs.Next(Sub(f)
                                             Dim d As frmEditDocument = f
                                             Assert.That({d.txtName.Text, d.cmbType.Text}, [Is].EqualTo({"Lease", "Template (Leases)"}))
                                             d.txtName.Text = "Lease Copy"
                                             d.cmdSave.PerformClick()
                                         End Sub)
                            docs.cmdCopy.PerformClick()
                            Assert.That(names(docs.grdDocuments, 2), [Is].EqualTo({"Lease", "Lease Copy"}))
                        End Sub)
        Assert.That(Documents.load().Length, [Is].EqualTo(2))
        ' Both the rtf body and the fmt side file of the source are copied under the new name.
        Assert.That(File.ReadAllText(Path.Combine(Data, "Lease Copy.rtf")), [Is].EqualTo(File.ReadAllText(Path.Combine(Data, "Lease.rtf"))))
        Assert.That(File.ReadAllText(Path.Combine(Data, "Lease Copy.fmt")), [Is].EqualTo("settings"))
    End Sub

    <Test>
    Public Sub ImportRichTextAndImage()
        ' The files to import are made in a folder under Data, apart from where imported files
        ' land.
        Dim source As String = Path.Combine(Data, "in")
        Directory.CreateDirectory(source)
        File.WriteAllText(Path.Combine(source, "lease.rtf"), "{\rtf1\ansi Imported ^apartment>\par}")
        Using b As New Bitmap(85, 110)
            b.Save(Path.Combine(source, "scan.png"), Imaging.ImageFormat.Png)
        End Using
        Start()
        ManageDocuments(Sub(docs)
                            ' The second image under the same name finds its file there already.
                            For Each f As String In {"lease.rtf:Imported", "scan.png:Scanned", "scan.png:Scanned"}
                                Dim file As String = Path.Combine(source, f.Split(":"c)(0))
                                Dialogs.Next(Sub(dlg)
                                                 ' The name is typed into the open dialog by reading
                                                 ' the non-public fileNameComboBox field of the
                                                 ' form's dlgOpen object, and then Open is pressed.
                                                 CType(GetType(FileDialog).GetField("fileNameComboBox", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(docs.dlgOpen), ComboBox).Text = file
                                                 Dialogs.Click(dlg, "Open")
                                             End Sub)
                                ' Each import is given type index 2, and is saved under the name
                                ' after the colon.
                                editDocument(2, f.Split(":"c)(1))
                                ' Only before the third import are there two rows. The OK answer
                                ' is therefore queued just for the repeated scan.png, whose "File
                                ' not imported: " message is the single message expected.
                                If docs.grdDocuments.Rows.Count = 2 Then Dialogs.Answer("OK")
                                docs.cmdImport.PerformClick()
                            Next
                            Assert.That(docs.grdDocuments.Rows(1).Cells(2).Style.ForeColor, [Is].EqualTo(Color.DarkRed))
                        End Sub)
        ' The rtf import is stored with an empty extension. The refused second png import still
        ' leaves a record, so Scanned.png appears twice.
        Assert.That(Documents.load().Select(Function(d) d.getName & "." & d.getExtension), [Is].EqualTo({"Imported.", "Scanned.png", "Scanned.png"}))
        StringAssert.StartsWith("File not imported: ", Dialogs.Messages.Single())
        Dim text As New RichTextBox
        ' The imported text is read back through a RichTextBox, showing the marker survived import
        ' unchanged.
        text.LoadFile(Path.Combine(Data, "Imported.rtf"))
        StringAssert.Contains("Imported ^apartment>", text.Text)
        Assert.That(File.ReadAllBytes(Path.Combine(Data, "Scanned.png")), [Is].EqualTo(File.ReadAllBytes(Path.Combine(source, "scan.png"))))
    End Sub

    <Test>
    Public Sub DeleteRecordAloneOrWithItsFile()
        Start()
        document("T", "Lease")
        document("R", "Pets")
        ManageDocuments(Sub(docs)
                            ChooseRow(docs.grdDocuments, 2, "Lease")
                            ' No deletes the record but keeps Lease.rtf. Yes deletes Pets.rtf with
                            ' its record. Both answers remove the record itself, leaving the grid
                            ' empty.
                            Dialogs.Answer("No")
                            docs.btnDocumentDelete.PerformClick()
                            ChooseRow(docs.grdDocuments, 2, "Pets")
                            Dialogs.Answer("Yes")
                            docs.btnDocumentDelete.PerformClick()
                            Assert.That(docs.grdDocuments.Rows.Count, [Is].EqualTo(0))
                        End Sub)
        Assert.That(Documents.load(), [Is].Empty)
        Assert.That(File.Exists(Path.Combine(Data, "Lease.rtf")), [Is].True)
        Assert.That(File.Exists(Path.Combine(Data, "Pets.rtf")), [Is].False)
    End Sub

    <Test>
    Public Sub ConvertMarkersIntoMergeFields()
        Start()
        document("T", "Lease")
        ManageDocuments(Sub(docs)
                            ChooseRow(docs.grdDocuments, 2, "Lease")
                            Dialogs.Answer("Yes")
                            docs.cmdConvert.PerformClick()
                        End Sub)
        ' Each caret marker is expected to be replaced by the field that convertText.createNewFld
        ' builds from its inner text. For example, ^renter:2> becomes createNewFld("renter:2"),
        ' and the text around it is left as it was.
        Assert.That(File.ReadAllText(Path.Combine(Data, "Lease.rtf")), [Is].EqualTo("{\rtf1\ansi Lease " & convertText.createNewFld("apartment") & " for " & convertText.createNewFld("renter:2") & "\par}"))
    End Sub

    <Test>
    Public Sub AddEditAndDeleteStandardLease()
        Start()
        document("T", "Lease")
        For Each rider As String In {"Pets", "Parking", "Storage"}
            document("R", rider)
        Next
        ManageDocuments(Sub(docs)
                            Dialogs.Next(Sub(f)
                                             Dim l As frmLeases = f
                                             l.txtName.Text = "Two Year"
                                             l.txtDescription.Text = "standard"
                                             Choose(l.lstLease, "Lease")
                                             ' With the Lease template chosen, only the three
                                             ' riders are offered. EquivalentTo checks them
                                             ' without regard to order.
                                             Assert.That(Texts(l.lstAvailable), [Is].EquivalentTo({"Parking", "Pets", "Storage"}))
                                             l.lstAvailable.SetSelected(l.lstAvailable.FindStringExact("Parking"), True)
                                             l.lstAvailable.SetSelected(l.lstAvailable.FindStringExact("Pets"), True)
                                             l.btnAdd.PerformClick()
                                             l.lstSelected.ClearSelected()
                                             l.lstSelected.SetSelected(1, True)
                                             l.btnUp.PerformClick()
                                             ' After Parking and Pets are added, moving the second
                                             ' selected entry up must yield Parking then Pets, and
                                             ' that order is saved.
                                             Assert.That(Texts(l.lstSelected), [Is].EqualTo({"Parking", "Pets"}))
                                             l.btnSave.PerformClick()
                                         End Sub)
                            docs.btnLeaseAdd.PerformClick()
                            Activate(docs)
                            Assert.That(names(docs.grdMaster, 1), [Is].EqualTo({"Two Year"}))
                            Dialogs.Next(Sub(f)
                                             Dim l As frmLeases = f
                                             Assert.That({l.txtName.Text, l.lstLease.Text}, [Is].EqualTo({"Two Year", "Lease"}))
                                             ' Another window comes over the lease and goes, and its lists stay.
                                             Deactivate(l)
                                             Activate(l)
                                             l.lstSelected.ClearSelected()
                                             l.lstSelected.SetSelected(0, True)
                                             ' Trace: removing row 0 takes Parking out, leaving
                                             ' Pets. Adding Storage gives Pets, Storage, which is
                                             ' the rider order checked after the edit.
                                             l.btnRemove.PerformClick()
                                             l.lstAvailable.ClearSelected()
                                             l.lstAvailable.SetSelected(l.lstAvailable.FindStringExact("Storage"), True)
                                             l.btnAdd.PerformClick()
                                             l.txtDescription.Text = "edited"
                                             l.btnSave.PerformClick()
                                         End Sub)
                            ' The edit handler is queued before the row is chosen and Edit is
                            ' clicked.
                            ChooseRow(docs.grdMaster, 1, "Two Year")
                            docs.btnLeaseEdit.PerformClick()
                        End Sub)
        Dim master As LeaseMaster = LeaseMaster.loadByName("Two Year")
        ' The template id of the saved standard lease must point back to the Lease document.
        Assert.That({master.getDescription, Documents.load(CStr(master.getTemplateId)).getName}, [Is].EqualTo({"edited", "Lease"}))
        Assert.That(Leases.load(CStr(master.getId)).Select(Function(l) Documents.load(l.getDocumentId).getName), [Is].EqualTo({"Pets", "Storage"}))

        ManageDocuments(Sub(docs)
                            ChooseRow(docs.grdMaster, 1, "Two Year")
                            Dialogs.Answer("Yes")
                            ' Answering Yes removes the standard lease and also every rider row
                            ' stored under its id.
                            docs.btnLeaseDelete.PerformClick()
                        End Sub)
        Assert.That(LeaseMaster.load(), [Is].Empty)
        Assert.That(Leases.load(CStr(master.getId)), [Is].Empty)
    End Sub

    <Test>
    Public Sub StandardLeaseWithoutANameOrItsRecordIsNotSaved()
        Start()
        document("T", "Lease")
        document("R", "Pets")
        ManageDocuments(Sub(docs)
                            Dialogs.Next(Sub(f)
                                             Dim l As frmLeases = f
                                             ' No name is given, so Save is refused with the first
                                             ' expected message.
                                             Choose(l.lstLease, "Lease")
                                             l.lstAvailable.SetSelected(0, True)
                                             l.btnAdd.PerformClick()
                                             Dialogs.Answer("OK")
                                             l.btnSave.PerformClick()
                                             ' The refused lease stays open with its riders.
                                             Assert.That(Texts(l.lstSelected), [Is].EqualTo({"Pets"}))
                                             Dialogs.Answer("No")
                                             ' Closing with unsaved changes raises the save
                                             ' question. Answering No leaves nothing stored and
                                             ' the grid empty.
                                             l.btnClose.PerformClick()
                                         End Sub)
                            docs.btnLeaseAdd.PerformClick()
                            Activate(docs)
                            Assert.That(docs.grdMaster.Rows.Count, [Is].EqualTo(0))
                        End Sub)
        Assert.That(Dialogs.Messages, [Is].EqualTo({"Name cannot be empty", "Changes have been made. Save them?"}))
        Assert.That(LeaseMaster.load(), [Is].Empty)

        ' A lease whose record has gone while it was open is not saved, and keeps its riders.
        Dim master As New LeaseMaster("Two Year", "", 0, 1)
        master.save()
        ' The second document loaded is taken as the Pets rider, the second one saved, and it is
        ' attached at position 0.
        Call New Leases(master.getId, 0, Documents.load()(1).getId).insert()
        ManageDocuments(Sub(docs)
                            Dialogs.Next(Sub(f)
                                             Dim l As frmLeases = f
                                             ' The test deletes the master record while its window
                                             ' is open. Save then reports "Could not save record",
                                             ' and the rider row stored earlier is left in place.
                                             master.delete(CStr(master.getId))
                                             Dialogs.Answer("OK")
                                             l.btnSave.PerformClick()
                                             l.btnClose.PerformClick()
                                         End Sub)
                            ChooseRow(docs.grdMaster, 1, "Two Year")
                            docs.btnLeaseEdit.PerformClick()
                        End Sub)
        Assert.That(Dialogs.Messages.Last, [Is].EqualTo("Could not save record"))
        Assert.That(Leases.load(CStr(master.getId)).Length, [Is].EqualTo(1))
    End Sub

    <Test>
    Public Sub SetCopiesFromZeroToNineAndRefuseOthers()
        Start()
        Dim lease As Documents = document("T", "Lease")
        Dim pets As Documents = document("R", "Pets")
        ' The standard lease starts with a count of 1. That is the value the copies grid falls
        ' back to when 12 is refused.
        Dim master As New LeaseMaster("Two Year", "", lease.getId, 1)
        master.save()
        Call New Leases(master.getId, 0, pets.getId).insert()
        ManageDocuments(Sub(docs)
                            Dialogs.Next(Sub(f) Dialogs.Click(f, "SET Number of Copies"))
                            Dialogs.Next(Sub(f)
                                             Dim c As frmCopies = f
                                             Assert.That(names(c.grdDocuments, 1), [Is].EqualTo({"Lease", "Pets"}))
                                             ' Both 12 and "x" fall outside 0 to 9, which accounts
                                             ' for the two range messages. The accepted values are
                                             ' then 3 for the template row and 0 for the rider
                                             ' row.
                                             c.grdDocuments.Rows(0).Cells("Copies").Value = 12
                                             Assert.That(c.grdDocuments.Rows(0).Cells("Copies").Value, [Is].EqualTo(1))
                                             c.grdDocuments.Rows(0).Cells("Copies").Value = "x"
                                             c.grdDocuments.Rows(0).Cells("Copies").Value = 3
                                             c.grdDocuments.Rows(1).Cells("Copies").Value = 0
                                             ' Cancel in the save question keeps the window and its edits.
                                             c.Close()
                                             Assert.That(c.Visible, [Is].True)
                                             c.cmdSave.PerformClick()
                                         End Sub)
                            ' The answers are used in order: two OKs for the range messages,
                            ' Cancel for the save question, then CLOSE for the lease window.
                            Dialogs.Answer("OK")
                            Dialogs.Answer("OK")
                            Dialogs.Answer("Cancel")
                            Dialogs.Answer("CLOSE")
                            ChooseRow(docs.grdMaster, 1, "Two Year")
                            docs.btnLeaseEdit.PerformClick()
                        End Sub)
        Assert.That(Dialogs.Messages, [Is].EqualTo({"Only numbers in the range of 0 to 9 are permitted.", "Only numbers in the range of 0 to 9 are permitted.", "Do you want to save your changes?"}))
        ' The template row's count is stored on the standard lease itself, and the rider row's
        ' count on its rider record.
        Assert.That(LeaseMaster.load(CStr(master.getId)).getCopies, [Is].EqualTo(3))
        Assert.That(Leases.load(CStr(master.getId))(0).getCopies, [Is].EqualTo(0))

        ' A lease whose template is gone lists its riders alone, and a rider's count is the rider's.
        Sql("UPDATE tblLeaseMaster SET TemplateId = 99;")
        ManageDocuments(Sub(docs)
                            Dialogs.Next(Sub(f) Dialogs.Click(f, "SET Number of Copies"))
                            Dialogs.Next(Sub(f)
                                             Dim c As frmCopies = f
                                             Assert.That(names(c.grdDocuments, 1), [Is].EqualTo({"Pets"}))
                                             c.grdDocuments.Rows(0).Cells("Copies").Value = 5
                                             c.cmdSave.PerformClick()
                                         End Sub)
                            Dialogs.Answer("CLOSE")
                            ChooseRow(docs.grdMaster, 1, "Two Year")
                            docs.btnLeaseEdit.PerformClick()
                        End Sub)
        ' Setting 5 on the only row changes the rider alone, and the standard lease keeps its
        ' earlier 3.
        Assert.That(LeaseMaster.load(CStr(master.getId)).getCopies, [Is].EqualTo(3))
        Assert.That(Leases.load(CStr(master.getId))(0).getCopies, [Is].EqualTo(5))
    End Sub
End Class
