Imports System.IO
Imports System.Reflection

<TestFixture>
Public Class ImageEditTests
    Inherits ProgramTest

    ''' <summary>
    ''' Reaches Control's protected On... methods and the form's private fields, so the tests can
    ''' raise events without a real mouse or keyboard.
    ''' </summary>
    Private Shared ReadOnly Hidden As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance

    ' Opens the image document's page from Manage Documents > EDIT PAGES and hands frmImageEdit to work.
    Private Sub editPage(ByVal work As Action(Of frmImageEdit))
        ManageDocuments(Sub(docs)
                            docs.grdDocuments.Rows(0).Selected = True
                            Dialogs.Next(Sub(e) work(e))
                            docs.btnDocumentEditText.PerformClick()
                        End Sub)
    End Sub

    ''' <summary>
    ''' Only labels placed directly on the form and tagged with "LeaseMakerField" count. An untagged
    ''' label gives CStr(Nothing) = "", so InStr returns 0 and the label is left out.
    ''' </summary>
    Private Shared Function fields(ByVal e As frmImageEdit) As List(Of Label)
        Return e.Controls.OfType(Of Label).Where(Function(l) InStr(CStr(l.Tag), "LeaseMakerField") > 0).ToList()
    End Function

    ''' <summary>
    ''' First throws if no field shows exactly that text, which fails the test at that point.
    ''' </summary>
    Private Shared Function field(ByVal e As frmImageEdit, ByVal text As String) As Label
        Return fields(e).First(Function(l) l.Text = text)
    End Function

    ' The mouse comes over a field, which makes it the one that keys and the context menu act on
    ' (and over Label1, the page's background, which brings the buttons back).
    Private Shared Sub hover(ByVal l As Label)
        ' Calls the protected OnMouseEnter through reflection so the label raises MouseEnter as if
        ' the pointer had entered it.
        GetType(Control).GetMethod("OnMouseEnter", Hidden).Invoke(l, New Object() {EventArgs.Empty})
    End Sub

    ' Starts the program with a scanned page "Scan" whose one field is ^apartment> at (1, 2).
    Private Sub startWithScan()
        Start()
        ' The fourth argument "png" marks a scanned page. Its image and field list are then
        ' written beside it in Data as Scan.png and Scan.fld.
        Call New Documents("T", "Scan", "", "png").save()
        Using b As New Bitmap(85, 110)
            b.Save(Path.Combine(Data, "Scan.png"), Imaging.ImageFormat.Png)
        End Using
        ' Each line of Scan.fld is a field code followed by its x and y, separated by commas.
        File.WriteAllLines(Path.Combine(Data, "Scan.fld"), {"^apartment>,1,2"})
    End Sub

    ''' <summary>
    ''' Fields are added, moved by key and by drag, deleted and saved. The page is then reopened,
    ''' changed, printed and left without saving, and the file must still hold what was saved.
    ''' </summary>
    <Test>
    Public Sub PlaceMoveDeleteSaveReopenAndPrintFields()
        startWithScan()
        Dim dropped As Single
        editPage(Sub(e)
                     Assert.That(e.Text, [Is].EqualTo("Editing Scanned Document: Scan.png"))
                     Assert.That(e.pnlDocument.BackgroundImage, [Is].Not.Null)
                     Dim apartment As Label = field(e, "^apartment>")
                     ' A stored x is in form units, scaled to the panel by its width over
                     ' formWidth. An x of 1 lands at 1/formWidth of the panel's width, within a
                     ' pixel.
                     Assert.That(apartment.Left, [Is].EqualTo(CInt(1 / formWidth * e.pnlDocument.Width)).Within(1))

                     ' Choosing Renter Name in cmbFields is enough to add the field here, with no
                     ' insert button. The renter dialog that follows chooses renter 2.
                     Dialogs.Next(Sub(r)
                                      CType(r, frmRenterInfo).RenterNumber.Value = 2
                                      Dialogs.Click(r, "OK")
                                  End Sub)
                     e.cmbFields.SelectedIndex = e.cmbFields.FindStringExact("Renter Name")
                     ' Cancelling the renter dialog for the renter block adds no field. Building
                     ' Name, next, adds one without asking.
                     Dialogs.Answer("Cancel")
                     e.cmbFields.SelectedIndex = e.cmbFields.FindStringExact("Renter (name and address)")
                     e.cmbFields.SelectedIndex = e.cmbFields.FindStringExact("Building Name")
                     Assert.That(fields(e).Select(Function(l) l.Text), [Is].EquivalentTo({"^apartment>", "^renterName:2>", "^buildingName>"}))

                     hover(apartment)
                     Dim left As Integer = apartment.Left
                     ' A Right arrow sent to the hovered field moves it one pixel right.
                     GetType(Control).GetMethod("OnPreviewKeyDown", Hidden).Invoke(apartment, New Object() {New PreviewKeyDownEventArgs(Keys.Right)})
                     Assert.That(apartment.Left, [Is].EqualTo(left + 1))

                     Dim building As Label = field(e, "^buildingName>")
                     ' Setting the private draggedField stands for a drag started on the building
                     ' field. The drop on the panel then moves that label.
                     e.GetType().GetField("draggedField", Hidden).SetValue(e, building)
                     Dim target As Point = e.pnlDocument.PointToScreen(New Point(200, 300))
                     ' DragEventArgs carries screen coordinates, so panel point (200, 300) is
                     ' turned to screen first. The drop places the label back at (200, 300) in the
                     ' panel.
                     GetType(Control).GetMethod("OnDragDrop", Hidden).Invoke(e.pnlDocument, New Object() {New DragEventArgs(Nothing, 0, target.X, target.Y, DragDropEffects.Move, DragDropEffects.Move)})
                     Assert.That(building.Location, [Is].EqualTo(New Point(200, 300)))
                     ' This inverts the scaling checked above: 200 pixels becomes 200 / panel
                     ' width * formWidth, the x that Scan.fld should hold.
                     dropped = 200 / e.pnlDocument.Width * formWidth

                     hover(field(e, "^renterName:2>"))
                     ' The Delete item acts on the hovered field. Hovering Label1 afterwards
                     ' brings the buttons back before Save is clicked.
                     e.Delete.PerformClick()
                     hover(e.Label1)
                     e.cmdSave.PerformClick()
                 End Sub)
        ' The deleted renter field is gone from the file. The other two remain, with the dropped x
        ' stored to within 0.01.
        Dim saved() As String = File.ReadAllLines(Path.Combine(Data, "Scan.fld"))
        Assert.That(saved.Select(Function(l) l.Split(","c)(0)), [Is].EquivalentTo({"^apartment>", "^buildingName>"}))
        Assert.That(Val(saved.First(Function(l) l.StartsWith("^buildingName>")).Split(","c)(1)), [Is].EqualTo(dropped).Within(0.01))

        editPage(Sub(e)
                     Dim building As Label = field(e, "^buildingName>")
                     ' Reopening scales the stored x back to pixels. Rounding on the way through
                     ' the file keeps it within 2 of 200.
                     Assert.That(building.Left, [Is].EqualTo(200).Within(2))
                     hover(building)
                     ' The Down arrow changes the page, so leaving it must ask about saving.
                     GetType(Control).GetMethod("OnPreviewKeyDown", Hidden).Invoke(building, New Object() {New PreviewKeyDownEventArgs(Keys.Down)})
                     hover(e.Label1)
                     Dialogs.Answer("OK")
                     e.cmdPrint.PerformClick()
                     ' Cancel at the save question keeps the form open. "No" on the second try
                     ' closes it without writing, so Scan.fld still equals saved.
                     Dialogs.Answer("Cancel")
                     e.cmdExit.PerformClick()
                     Assert.That(e.Visible, [Is].True)
                     Dialogs.Answer("No")
                     e.cmdExit.PerformClick()
                 End Sub)
        Assert.That(File.ReadAllLines(Path.Combine(Data, "Scan.fld")), [Is].EqualTo(saved))
        Assert.That(Dialogs.Messages, [Is].EqualTo({"Save your changes before exiting?", "Save your changes before exiting?"}))
        ' The editor's print has both remaining field names in its page text.
        Dim text As String = Printed(1)(0)
        StringAssert.Contains("apartment", text)
        StringAssert.Contains("buildingName", text)
    End Sub

    ''' <summary>
    ''' Adding one field, or deleting one, counts as a change. Each exit asks to save, and "No"
    ''' leaves Scan.fld as first written.
    ''' </summary>
    <Test>
    Public Sub AddingOrDeletingAFieldIsAChangeToSave()
        startWithScan()
        editPage(Sub(e)
                     e.cmbFields.SelectedIndex = e.cmbFields.FindStringExact("Building Name")
                     Dialogs.Answer("No")
                     e.cmdExit.PerformClick()
                 End Sub)
        editPage(Sub(e)
                     hover(field(e, "^apartment>"))
                     e.Delete.PerformClick()
                     hover(e.Label1)
                     Dialogs.Answer("No")
                     e.cmdExit.PerformClick()
                 End Sub)
        Assert.That(Dialogs.Messages, [Is].EqualTo({"Save your changes before exiting?", "Save your changes before exiting?"}))
        Assert.That(File.ReadAllLines(Path.Combine(Data, "Scan.fld")), [Is].EqualTo({"^apartment>,1,2"}))
    End Sub

    ''' <summary>
    ''' A letter typed in cmbFields leaves the fields where they are, whether or not one is hovered.
    ''' </summary>
    <Test>
    Public Sub LettersTypedInTheFieldBoxMoveNoFieldAndAMissingScanIsReported()
        startWithScan()
        editPage(Sub(e)
                     Dim press As MethodInfo = GetType(Control).GetMethod("OnKeyPress", Hidden)
                     ' OnKeyPress is raised on cmbFields directly, first with no field hovered and
                     ' then with apartment hovered.
                     press.Invoke(e.cmbFields, New Object() {New KeyPressEventArgs("a"c)})
                     Dim apartment As Label = field(e, "^apartment>")
                     Dim place As Point = apartment.Location
                     hover(apartment)
                     press.Invoke(e.cmbFields, New Object() {New KeyPressEventArgs("b"c)})
                     Assert.That(apartment.Location, [Is].EqualTo(place))
                     hover(e.Label1)
                     e.cmdExit.PerformClick()
                 End Sub)
        ' With Scan.png deleted, EDIT PAGES cannot load the image. It shows a single message
        ' beginning "Error retrieving image file: ", which is answered OK.
        File.Delete(Path.Combine(Data, "Scan.png"))
        ManageDocuments(Sub(docs)
                            docs.grdDocuments.Rows(0).Selected = True
                            Dialogs.Answer("OK")
                            docs.btnDocumentEditText.PerformClick()
                        End Sub)
        StringAssert.StartsWith("Error retrieving image file: ", Dialogs.Messages.Single())
    End Sub
End Class
