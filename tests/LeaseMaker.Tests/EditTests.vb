Imports System.IO
Imports System.Reflection

<TestFixture>
Public Class EditTests
    Inherits ProgramTest

    ' Opens the document's pages from Manage Documents > EDIT PAGES and hands frmEdit to work.
    Private Sub editPages(ByVal name As String, ByVal work As Action(Of frmEdit))
        ManageDocuments(Sub(docs)
                            ' The row is picked by matching name in column 2 of grdDocuments. The
                            ' frmEdit handler is queued before EDIT PAGES is clicked, because that
                            ' click is what opens the form.
                            ChooseRow(docs.grdDocuments, 2, name)
                            Dialogs.Next(Sub(e) work(e))
                            docs.btnDocumentEditText.PerformClick()
                        End Sub)
    End Sub

    ''' <summary>
    ''' If name is not in cmbFields, FindStringExact returns -1, which clears the selection before
    ''' cmdInsert is clicked.
    ''' </summary>
    Private Shared Sub insertField(ByVal e As frmEdit, ByVal name As String)
        e.cmbFields.SelectedIndex = e.cmbFields.FindStringExact(name)
        e.cmdInsert.PerformClick()
    End Sub

    ''' <summary>
    ''' Reads a non-public instance field from the dialog's runtime type by reflection. If that type
    ''' does not declare the name, GetField returns Nothing and the call throws.
    ''' </summary>
    Private Shared Function dialogField(Of T)(ByVal dialog As Object, ByVal name As String) As T
        Return CType(dialog.GetType().GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(dialog), T)
    End Function

    ''' <summary>
    ''' One pass types text, inserts fields, searches and sets the page up, then saves. A second
    ''' pass edits again and lets the close prompt save. Both the .rtf file and the page settings
    ''' are then checked.
    ''' </summary>
    <Test>
    Public Sub EditPagesKeepsTextFieldsAndPageSettings()
        Start()
        Call New Documents("T", "Lease", "", "").save()
        editPages("Lease", Sub(e)
                               Assert.That(e.Text, [Is].EqualTo("Editing Document: Lease"))
                               Assert.That(e.rtbText.Text, [Is].Empty)
                               e.rtbText.SelectedText = "Lease for "
                               ' Inserting Renter Name opens frmRenterInfo. Choosing renter 2
                               ' there produces the code ^renterName:2> seen below.
                               Dialogs.Next(Sub(r)
                                                CType(r, frmRenterInfo).RenterNumber.Value = 2
                                                Dialogs.Click(r, "OK")
                                            End Sub)
                               insertField(e, "Renter Name")
                               e.rtbText.SelectedText = " of apartment "
                               insertField(e, "Apartment")
                               ' Cancelling the renter dialog for the renter block inserts
                               ' nothing, as the expected text shows. Apartment, just above,
                               ' needed no dialog at all.
                               Dialogs.Next(Sub(r) Dialogs.Click(r, "Cancel"))
                               insertField(e, "Renter (name and address)")
                               e.rtbText.SelectedText = ". The apartment is bright."
                               ' Fields stay in the text as their ^code> forms, between the typed
                               ' words.
                               Assert.That(e.rtbText.Text, [Is].EqualTo("Lease for ^renterName:2> of apartment ^apartment>. The apartment is bright."))

                               ' Find with an empty box shows "" not found, which is answered OK,
                               ' and leaves the text as it was.
                               Dialogs.Answer("OK")
                               e.cmdFind.PerformClick()
                               Assert.That(e.rtbText.Text, [Is].EqualTo("Lease for ^renterName:2> of apartment ^apartment>. The apartment is bright."))
                               e.txtFind.Text = "apartment"
                               e.cmdFind.PerformClick()
                               ' "Lease for " is 10 characters and "^renterName:2>" is 14, which
                               ' makes 24. " of " is 4 more, so the first match is at 28 and is 9
                               ' long.
                               Assert.That({e.rtbText.SelectionStart, e.rtbText.SelectionLength}, [Is].EqualTo({28, 9}))
                               e.cmdFindNext.PerformClick()
                               ' Find next skips past 28+9=37 and the " ^" that follows, landing
                               ' at 39, inside the field code ^apartment>. Search therefore runs
                               ' through field codes too.
                               Assert.That(e.rtbText.SelectionStart, [Is].EqualTo(39))
                               e.txtFind.Text = "Apartment"
                               ' With case matching on, "Apartment" has no match, so the second
                               ' not-found message is shown.
                               e.chkCase.Checked = True
                               Dialogs.Answer("OK")
                               e.cmdFind.PerformClick()

                               Dialogs.Next(Sub(p)
                                                ' Half an inch, in the dialog's inches or millimetres (where 1 inch shows as 25).
                                                Dim left As TextBox = dialogField(Of TextBox)(e.dlgPageSetup, "textbox_left")
                                                ' Half an inch: a left box showing "1" means inches,
                                                ' so it gets "0.5", and any other value gets the
                                                ' millimetre value "12.7".
                                                left.Text = IIf(left.Text = "1", "0.5", "12.7")
                                                dialogField(Of RadioButton)(e.dlgPageSetup, "radio_landscape").Checked = True
                                                Dialogs.Click(p, "OK")
                                            End Sub)
                               e.cmdPageSetup.PerformClick()
                               e.cmdSave.PerformClick()
                               e.cmdClose.PerformClick()
                           End Sub)
        ' Only the two failed searches produced messages, in the order they happened.
        Assert.That(Dialogs.Messages, [Is].EqualTo({""""" not found", """Apartment"" not found"}))
        Dim settings As strPageSetup = getPageSettings("Lease")
        ' Margins are in hundredths of an inch, so the half-inch margin reads back as 50.
        Assert.That({settings.pag.Margins.Left, settings.pag.Landscape}, [Is].EqualTo({50, True}))

        editPages("Lease", Sub(e)
                               StringAssert.StartsWith("Lease for ^renterName:2> of apartment ^apartment>. The apartment is bright.", e.rtbText.Text)
                               e.rtbText.SelectedText = "Signed. "
                               ' Closing with unsaved text asks a question. "Yes" saves it, which
                               ' the file read below shows.
                               Dialogs.Answer("Yes")
                               e.cmdClose.PerformClick()
                           End Sub)
        ' A fresh RichTextBox loads the saved .rtf to get its plain text without the editor.
        Dim text As New RichTextBox
        text.LoadFile(Path.Combine(Data, "Lease.rtf"))
        StringAssert.StartsWith("Signed. Lease for", text.Text)
    End Sub
    ''' <summary>
    ''' 600 copies of a sentence are laid out on a 650 by 900 area until the text runs out, which
    ''' must take more than two pages.
    ''' </summary>
    <Test>
    Public Sub FormatRangeLaysTextOutPageByPage()
        Dim box As New RichTextBoxEx
        box.Text = String.Join(" ", Enumerable.Repeat("The renter pays the rent on the first day of each month.", 600))
        Using page As New Bitmap(850, 1100), g As Graphics = Graphics.FromImage(page)
            ' The margin bounds sit 100 in from each side of an 850 by 1100 page, so each page's
            ' text area is 650 wide and 900 high.
            Dim e As New Printing.PrintPageEventArgs(g, New Rectangle(100, 100, 650, 900), New Rectangle(0, 0, 850, 1100), New Printing.PageSettings)
            Dim first As Integer = box.FormatRange(True, e, 0, box.TextLength)
            Assert.That(first, [Is].GreaterThan(0).And.LessThan(box.TextLength))
            ' The returned end of the first page is the same whichever way the first flag is set.
            Assert.That(box.FormatRange(False, e, 0, box.TextLength), [Is].EqualTo(first))
            Dim pages As Integer = 1
            Dim nextChar As Integer = first
            ' Each call starts where the previous page stopped and returns the next character to
            ' lay out. The loop ends when that reaches TextLength.
            While nextChar < box.TextLength
                nextChar = box.FormatRange(True, e, nextChar, box.TextLength)
                pages += 1
            End While
            box.FormatRangeDone()
            Assert.That(nextChar, [Is].EqualTo(box.TextLength))
            Assert.That(pages, [Is].GreaterThan(2))
        End Using
    End Sub

    <Test>
    Public Sub FormatPageReturnsEmptyTextAsItIs()
        ' Mono cannot measure for a printer (CreateMeasurementGraphics), so only text with nothing to lay out runs here.
        Dim t As New Tasks With {.inText = ""}
        ' formatPage runs on a background thread so that a hang cannot keep the test process
        ' alive. Join waits at most 30000 ms and reports a timeout as a failed assertion.
        Dim worker As New Threading.Thread(AddressOf t.formatPage) With {.IsBackground = True}
        worker.Start()
        Assert.That(worker.Join(30000), [Is].True, "formatPage returned")
        Assert.That(t.retval, [Is].EqualTo(""))
    End Sub
End Class
