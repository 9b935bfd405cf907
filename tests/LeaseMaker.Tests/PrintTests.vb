Imports System.IO

<TestFixture>
Public Class PrintTests
    Inherits ProgramTest

    ''' <summary>
    ''' Saves a document record of the given type, with a description made from its name. It writes
    ''' name.rtf as a minimal RTF in Times New Roman around the given body, and runs
    ''' convertText.convertFields on that file. The returned id is what LeaseMaster and id-based
    ''' field references use.
    ''' </summary>
    Protected Function Document(ByVal type As String, ByVal name As String, ByVal rtf As String) As Integer
        Dim d As New Documents(type, name, name & " description", "")
        d.save()
        File.WriteAllText(Path.Combine(Data, name & ".rtf"), "{\rtf1\ansi{\fonttbl{\f0 Times New Roman;}}\f0 " & rtf & "}")
        convertText.convertFields(Path.Combine(Data, name & ".rtf"))
        Return d.getId
    End Function

    ''' <summary>
    ''' Saves one building whose name, address, owner and bank parts are the values the b= and o=
    ''' lines of the every-field test expect, with three empty values between them.
    ''' </summary>
    Private Function building() As Buildings
        Dim b As New Buildings("Elm Court", "1 Elm St", "Suite 2", "Springfield", "IL", "62701", "", "", "", "Owner Co", "9 Main St", "Floor 3", "Capital City", "First Bank")
        b.save()
        Return b
    End Function

    ''' <summary>
    ''' Fills frmTenant: renter i is "name|ss|address1|city|state|zip|phone"; the lease entries follow.
    ''' </summary>
    Private Shared Sub fillTenant(ByVal t As frmTenant, ByVal renters() As String)
        ' Renter 0 fills the tab that is already there. Each later renter clicks cmdAdd first, so
        ' tab page i exists before its controls are looked up by name.
        For i As Integer = 0 To renters.Length - 1
            If i > 0 Then t.cmdAdd.PerformClick()
            Dim v() As String = renters(i).Split("|"c)
            Dim names() As String = {"txtName", "txtSS", "txtAddress1", "txtCity", "txtState", "txtZip", "txtPhone"}
            For k As Integer = 0 To names.Length - 1
                t.tabRenter.TabPages(i).Controls(names(k)).Text = v(k)
            Next
        Next
        ' These lease entries give a term of 1 year, 6 months and 0 days. They also give the rent
        ' and security amounts that the print tests expect back with thousands separators.
        t.txtApartment.Text = "4B"
        t.txtPriorApartment.Text = "2A"
        t.txtYears.Text = "1"
        t.txtMonths.Text = "6"
        t.txtDays.Text = "0"
        t.datStart.Value = #3/1/2027#
        t.datStart.Checked = True
        t.datEnd.Value = #8/31/2028#
        t.datEnd.Checked = True
        t.txtLegalRent.Text = "1200.00"
        t.txtPaidRent.Text = "1150.50"
        t.txtSecurity.Text = "1300.00"
        t.txtPriorSecurity.Text = "900.00"
        t.txtPromptPayDisc.Text = "25.00"
    End Sub

    Private Shared ReadOnly Ann As String = "Ann Smith|111-11-1111|5 Oak Ave|Springfield|IL|62702|555-0101"
    Private Shared ReadOnly Bob As String = "Bob Jones|222-22-2222|7 Pine Rd|Salem|OR|97301|555-0102"
    Private Shared ReadOnly Cy As String = "Cy Young|333-33-3333|9 Elm Ln|Dover|DE|19901|555-0103"

    ' Opens frmTenant from the main window's PRINT, fills it and presses button; the print dialog
    ' that the lease opens is answered OK.
    Private Sub printFromMain(ByVal main As frmMain, ByVal renters() As String, ByVal button As String)
        ' The tenant form is filled and the chosen button is pressed. CLOSE is then clicked on the
        ' same form.
        Dialogs.Next(Sub(f)
                         fillTenant(f, renters)
                         Dialogs.Click(f, button)
                         Dialogs.Click(f, "CLOSE")
                     End Sub)
        ' This answer is queued for the print dialog that the lease opens, before PRINT on the
        ' main window starts everything.
        Dialogs.Answer("OK")
        main.cmdPrint.PerformClick()
    End Sub

    ' Every word of text lands in order, each inside the page's margins of an inch (72 points).
    Private Shared Sub assertLaidOut(ByVal words As List(Of Word), ByVal text As String)
        ' Words must come out in the same order as the text split on spaces and line feeds, empty
        ' pieces dropped.
        Assert.That(words.Select(Function(w) w.Text), [Is].EqualTo(text.Split({" "c, ChrW(10)}, StringSplitOptions.RemoveEmptyEntries)))
        For Each w As Word In words
            Dim margins As RectangleF = w.PageBox
            ' Shrinking the page box by 71 points on each side leaves one point of slack inside
            ' the 72-point margins. Every word's box must fit in what remains.
            margins.Inflate(-71, -71)
            Assert.That(margins.Contains(w.Box), w.Text & " on page " & w.Page & " lands at " & w.Box.ToString)
        Next
    End Sub

    ''' <summary>
    ''' A building's standard lease, named "Two Year" and with a rider attached, is printed for one
    ''' renter. The lease comes out twice before the rider, and the rider's 70 rules run onto a
    ''' second page.
    ''' </summary>
    <Test>
    Public Sub PrintBuildingStandardLeaseAndRiderWithTheirCopies()
        Dim main As frmMain = Start()
        Dim b As Buildings = building()
        Dim clause As String = " The renter keeps the apartment clean and in good repair and pays the rent on the first day of each month."
        ' Field codes sit in the body, and \par starts the last paragraph. Eight copies of the
        ' clause make the lease long enough for real layout.
        Dim lease As Integer = Document("T", "Lease", "Lease for ^renter> in apartment ^apartment> of ^buildingName>, rent ^paidRent>." & String.Concat(Enumerable.Repeat(clause, 8)) & "\par Signed.")
        Dim rules As IEnumerable(Of String) = Enumerable.Range(1, 70).Select(Function(i) "Rule " & i & " for pets in ^apartment>.")
        Dim rider As Integer = Document("R", "Pets", "Pet rider for ^apartment>, owner ^ownerName>\par " & String.Join("\par ", rules))
        Dim master As New LeaseMaster("Two Year", "", lease, 2)
        master.save()
        ' The rider is linked to the master lease by the master's id. BuildingLeases then lists
        ' that master under the building in lstBuildingDocuments.
        Call New Leases(master.getId, 0, rider).insert()
        Call New BuildingLeases(b.getID, master.getId).save()
        Activate(main)
        Choose(main.lstBuildings, "Elm Court")
        Choose(main.lstBuildingDocuments, "Two Year")
        printFromMain(main, {Ann}, "PRINT")
        Dim pages() As String = Printed(3)
        Assert.That(pages.Length, [Is].EqualTo(3))
        ' The second document is an identical copy of the first, matching the 2 given to
        ' LeaseMaster.
        Assert.That(pages(1), [Is].EqualTo(pages(0)))
        StringAssert.Contains("Lease for Ann Smith", pages(0))
        StringAssert.Contains("5 Oak Ave", pages(0))
        StringAssert.Contains("in apartment 4B of Elm Court, rent 1,150.50.", pages(0))
        StringAssert.Contains("Pet rider for 4B, owner Owner Co", pages(2))
        Dim words() As List(Of Word) = PrintedWords(3)
        ' The ^renter> block expands to the name, the street line, and then city, state and zip
        ' with a comma after the city.
        assertLaidOut(words(0), "Lease for Ann Smith 5 Oak Ave Springfield, IL 62702 in apartment 4B of Elm Court, rent 1,150.50." & String.Concat(Enumerable.Repeat(clause, 8)) & " Signed.")
        assertLaidOut(words(2), "Pet rider for 4B, owner Owner Co " & String.Join(" ", rules).Replace("^apartment>", "4B"))
        ' The 70 rules do not fit on one page, so the rider's last word is on page 2.
        Assert.That(words(2).Last.Page, [Is].EqualTo(2))
    End Sub

    ''' <summary>
    ''' Every field code is printed once, labelled, for three renters. Two of three riders are
    ''' checked, and only those two are printed.
    ''' </summary>
    <Test>
    Public Sub PrintTemplateWithCheckedRidersForThreeRentersWithEveryField()
        Dim main As frmMain = Start()
        building()
        ' Each label=code pair gets its own paragraph once "|" becomes \par. The page-number field
        ' comes before and after a page-break field, so the lease spans two pages.
        Dim fields As String = "renter:2=^renter:2>|all=^renter:>|names=^renterName:>|ss=^renterSS:>|phones=^renterPhone:>|first=^renterName>|" &
            "apartment=^apartment>|prior=^priorApartment>|term=^term>|years=^termYears>|months=^termMonths>|days=^termDays>|" &
            "start=^leaseStart>|end=^leaseEnd>|legal=^legalRent>|paid=^paidRent>|security=^security>|priorSecurity=^priorSecurity>|" &
            "disc=^promptPayDisc>|b=^buildingName>,^buildingAddress1>,^buildingAddress2>,^buildingCity>,^buildingState>,^buildingZip>|" &
            "o=^ownerName>,^ownerAddress1>,^ownerAddress2>,^ownerAddress3>,^ownerBank>|short=^dateShort>|long=^dateLong>|unknown=^noSuchField>|"
        Document("T", "Lease", fields.Replace("|", "\par ") & "page=" & convertText.createNewFld("pageNumber") & convertText.createNewFld("pageBreak") & "page=" & convertText.createNewFld("pageNumber"))
        ' ^renterName:3> takes the third renter, so the Pets rider shows the third renter's name.
        Document("R", "Pets", "Pets ^renterName:3>")
        Document("R", "Parking", "Parking ^apartment>")
        Document("R", "Storage", "Storage")
        Activate(main)
        Choose(main.lstBuildings, "Elm Court")
        Choose(main.lstLeases, "Lease")
        main.lstRiders.SetItemChecked(main.lstRiders.FindStringExact("Pets"), True)
        main.lstRiders.SetItemChecked(main.lstRiders.FindStringExact("Storage"), True)
        printFromMain(main, {Ann, Bob, Cy}, "PRINT")
        Dim pages() As String = Printed(3)
        Assert.That(pages.Length, [Is].EqualTo(3))
        Dim lease() As String = pages(0).Split(Chr(12))
        ' Lines are trimmed and the pages are joined with line feeds, so expectations can span
        ' lines without depending on spacing.
        Dim text As String = String.Join(vbLf, lease.Select(Function(p) String.Join(vbLf, p.Split(ChrW(10)).Select(Function(l) l.Trim()))))
        ' ^renter:2> gives the second renter's three-line block, and ^renter:> gives every block
        ' in turn. ^renterName:> lists all names comma-joined, and plain ^renterName> gives the
        ' first. A zero days value and an unknown code both print nothing. The term leaves out its
        ' zero part.
        For Each expected As String In {"renter:2=Bob Jones" & vbLf & "7 Pine Rd" & vbLf & "Salem, OR 97301",
                                        "all=Ann Smith" & vbLf & "5 Oak Ave" & vbLf & "Springfield, IL 62702" & vbLf & "Bob Jones",
                                        "Dover, DE 19901",
                                        "names=Ann Smith, Bob Jones, Cy Young", "ss=111-11-1111, 222-22-2222, 333-33-3333",
                                        "phones=555-0101, 555-0102, 555-0103", "first=Ann Smith",
                                        "apartment=4B", "prior=2A", "term=1 Year, 6 Months", "years=1", "months=6", "days=" & vbLf,
                                        "start=" & Format(#3/1/2027#, "Short Date"), "end=" & Format(#8/31/2028#, "Short Date"),
                                        "legal=1,200.00", "paid=1,150.50", "security=1,300.00", "priorSecurity=900.00", "disc=25.00",
                                        "b=Elm Court,1 Elm St,Suite 2,Springfield,IL,62701", "o=Owner Co,9 Main St,Floor 3,Capital City,First Bank",
                                        "short=" & Format(Now, "Short Date"), "long=" & Format(Now, "MMMM d, yyyy"), "unknown=" & vbLf, "page=1"}
            StringAssert.Contains(expected, text)
        Next
        ' The form feed between printed pages splits the lease. The part after the page break
        ' numbers itself 2.
        Assert.That(lease.Length, [Is].GreaterThanOrEqualTo(2))
        StringAssert.Contains("page=2", lease(1))
        StringAssert.Contains("Pets Cy Young", pages(1))
        StringAssert.Contains("Storage", pages(2))
    End Sub

    ''' <summary>
    ''' A template typed in the editor is saved and closed, then converted with "Yes" to the
    ''' question. It prints the second renter's name and the apartment.
    ''' </summary>
    <Test>
    Public Sub TemplateWrittenInTheEditorIsConvertedAndFilledInPrint()
        Dim main As frmMain = Start()
        building()
        Call New Documents("T", "Lease", "", "").save()
        ManageDocuments(Sub(docs)
                            ChooseRow(docs.grdDocuments, 2, "Lease")
                            Dialogs.Next(Sub(f)
                                             Dim e As frmEdit = f
                                             e.rtbText.SelectedText = "Tenant "
                                             e.cmbFields.SelectedIndex = e.cmbFields.FindStringExact("Renter Name")
                                             e.cmdInsert.PerformClick()
                                             e.rtbText.SelectedText = " in "
                                             e.cmbFields.SelectedIndex = e.cmbFields.FindStringExact("Apartment")
                                             e.cmdInsert.PerformClick()
                                             e.cmdSave.PerformClick()
                                             e.cmdClose.PerformClick()
                                         End Sub)
                            ' This handler is queued second because the renter dialog opens from
                            ' inside the editor handler, when Renter Name is inserted.
                            Dialogs.Next(Sub(r)
                                             CType(r, frmRenterInfo).RenterNumber.Value = 2
                                             Dialogs.Click(r, "OK")
                                         End Sub)
                            docs.btnDocumentEditText.PerformClick()
                            Dialogs.Answer("Yes")
                            docs.cmdConvert.PerformClick()
                        End Sub)
        Activate(main)
        Choose(main.lstBuildings, "Elm Court")
        Choose(main.lstLeases, "Lease")
        printFromMain(main, {Ann, Bob}, "PRINT")
        StringAssert.Contains("Tenant Bob Jones in 4B", Printed(1)(0))
    End Sub

    ''' <summary>
    ''' A converted template shows its field codes as ^code&gt; text in the editor. Text typed in
    ''' front of them leaves them working in print.
    ''' </summary>
    <Test>
    Public Sub ConvertedTemplateEditedInTheEditorKeepsItsFields()
        Dim main As frmMain = Start()
        building()
        Document("T", "Lease", "Lease for ^renterName> in ^apartment>.")
        ManageDocuments(Sub(docs)
                            ChooseRow(docs.grdDocuments, 2, "Lease")
                            Dialogs.Next(Sub(f)
                                             Dim e As frmEdit = f
                                             Assert.That(e.rtbText.Text.Trim(), [Is].EqualTo("Lease for ^renterName> in ^apartment>."))
                                             e.rtbText.Select(0, 0)
                                             e.rtbText.SelectedText = "Signed "
                                             e.cmdSave.PerformClick()
                                             e.cmdClose.PerformClick()
                                         End Sub)
                            docs.btnDocumentEditText.PerformClick()
                        End Sub)
        Activate(main)
        Choose(main.lstBuildings, "Elm Court")
        Choose(main.lstLeases, "Lease")
        printFromMain(main, {Ann}, "PRINT")
        StringAssert.Contains("Signed Lease for Ann Smith in 4B.", Printed(1)(0))
    End Sub

    <Test>
    Public Sub RenamedDocumentIsOpenedAndPrintedUnderItsNewName()
        Dim main As frmMain = Start()
        building()
        Document("T", "Lease", "Lease for ^apartment>.")
        ' A .fmt file beside the .rtf must be renamed along with it.
        File.WriteAllText(Path.Combine(Data, "Lease.fmt"), "settings")
        ManageDocuments(Sub(docs)
                            ChooseRow(docs.grdDocuments, 2, "Lease")
                            Dialogs.Next(Sub(f)
                                             CType(f, frmEditDocument).txtName.Text = "Main Lease"
                                             Dialogs.Click(f, "SAVE")
                                         End Sub)
                            docs.btnDocumentEdit.PerformClick()
                            ' Pending window messages are processed before the grid is searched
                            ' for the new name.
                            Application.DoEvents()
                            ChooseRow(docs.grdDocuments, 2, "Main Lease")
                            Dialogs.Next(Sub(f)
                                             Assert.That(CType(f, frmEdit).rtbText.Text.Trim(), [Is].EqualTo("Lease for ^apartment>."))
                                             Dialogs.Click(f, "CLOSE")
                                         End Sub)
                            docs.btnDocumentEditText.PerformClick()
                        End Sub)
        ' The pattern matches both the old and the new file names. Only the renamed pair may be
        ' left.
        Assert.That(Directory.GetFiles(Data, "*Lease.*").Select(Function(f) Path.GetFileName(f)), [Is].EquivalentTo({"Main Lease.rtf", "Main Lease.fmt"}))
        Activate(main)
        Choose(main.lstBuildings, "Elm Court")
        Choose(main.lstLeases, "Main Lease")
        printFromMain(main, {Ann}, "PRINT")
        StringAssert.Contains("Lease for 4B.", Printed(1)(0))
    End Sub

    ''' <summary>
    ''' After printing a lease with two checked riders, a second print of another lease must print
    ''' no riders at all.
    ''' </summary>
    <Test>
    Public Sub EachPrintStartsFromNoRiders()
        Dim main As frmMain = Start()
        building()
        Document("T", "Lease", "Lease")
        Document("T", "Notice", "Notice")
        Document("R", "Pets", "Pets")
        Document("R", "Parking", "Parking")
        Activate(main)
        Choose(main.lstBuildings, "Elm Court")
        Choose(main.lstLeases, "Lease")
        main.lstRiders.SetItemChecked(0, True)
        main.lstRiders.SetItemChecked(1, True)
        printFromMain(main, {Ann}, "PRINT")
        Printed(3)
        Activate(main)
        Choose(main.lstBuildings, "Elm Court")
        Choose(main.lstLeases, "Notice")
        printFromMain(main, {Ann}, "PRINT")
        Dim pages() As String = Printed(4)
        ' Printed pages add up across both prints. The three from the first print keep their
        ' order, riders in list order, and the second print adds only Notice.
        Assert.That(pages.Select(Function(p) p.Trim()), [Is].EqualTo({"Lease", "Parking", "Pets", "Notice"}))
    End Sub

    <Test>
    Public Sub ClearSelectionAndTheOtherListLeaveOnlyTheChosenDocument()
        Dim main As frmMain = Start()
        Dim b As Buildings = building()
        For Each name As String In {"Two Year", "One Year"}
            ' Each master gets a document named without the space, with 1 as the value passed to
            ' LeaseMaster, and is linked to the building.
            Dim master As New LeaseMaster(name, "", Document("T", name.Replace(" ", ""), name & " lease"), 1)
            master.save()
            Call New BuildingLeases(b.getID, master.getId).save()
        Next
        Document("T", "Alpha", "Alpha lease")
        Document("T", "Beta", "Beta lease")
        Activate(main)
        Choose(main.lstBuildings, "Elm Court")
        ' Each list's second row is chosen, then cleared by its button or by a choice in the other list.
        Choose(main.lstBuildingDocuments, "One Year")
        main.cmdClearStandard.PerformClick()
        Choose(main.lstLeases, "Beta")
        main.cmdClearLease.PerformClick()
        Assert.That({main.lstBuildingDocuments.SelectedIndex, main.lstLeases.SelectedIndex}, [Is].EqualTo({-1, -1}))
        Choose(main.lstLeases, "Beta")
        Choose(main.lstBuildingDocuments, "One Year")
        ' A choice in lstBuildingDocuments clears lstLeases, and the next line shows the reverse.
        ' Only the last choice is printed.
        Assert.That({main.lstBuildingDocuments.SelectedIndex, main.lstLeases.SelectedIndex}, [Is].EqualTo({1, -1}))
        Choose(main.lstLeases, "Beta")
        Assert.That({main.lstBuildingDocuments.SelectedIndex, main.lstLeases.SelectedIndex}, [Is].EqualTo({-1, 1}))
        printFromMain(main, {Ann}, "PRINT")
        Assert.That(Printed(1).Select(Function(p) p.Trim()), [Is].EqualTo({"Beta lease"}))
    End Sub

    <Test>
    Public Sub MissingEntriesAreRefusedAndNothingPrinted()
        Dim main As frmMain = Start()
        building()
        Document("T", "Lease", "Lease ^apartment>")
        Activate(main)
        Choose(main.lstBuildings, "Elm Court")
        Choose(main.lstLeases, "Lease")
        Dialogs.Next(Sub(f)
                         Dim t As frmTenant = f
                         fillTenant(t, {Ann})
                         ' Each required box is blanked in turn, refused with a message answered
                         ' OK, then restored. Each attempt therefore lacks exactly one entry, and
                         ' the messages come out in this order.
                         For Each blank As Control In {t.txtName, t.txtApartment, t.txtLegalRent, t.txtPaidRent, t.txtSecurity}
                             Dim kept As String = blank.Text
                             blank.Text = ""
                             Dialogs.Answer("OK")
                             t.cmdPrint.PerformClick()
                             blank.Text = kept
                         Next
                         t.cmdClose.PerformClick()
                     End Sub)
        main.cmdPrint.PerformClick()
        ' A building's standard lease that is gone is listed as not found, and is refused.
        Call New BuildingLeases(Buildings.load()(0).getID, 99).save()
        Activate(main)
        Choose(main.lstBuildings, "Elm Court")
        Choose(main.lstBuildingDocuments, "<NOT FOUND>")
        Dialogs.Answer("OK")
        main.cmdPrint.PerformClick()
        Assert.That(Dialogs.Messages, [Is].EqualTo({"You must enter a Name for Renter 1", "You must enter an Apartment", "You must enter a Monthly Regulated Rent", "You must enter a Monthly Rent to be Paid", "You must enter Security", "Cannot load lease data."}))
        ' No attempt printed a page.
        Assert.That(Printed(0), [Is].Empty)
    End Sub

    <Test>
    Public Sub ClauseFieldIsFilledFromItsClauseDocument()
        Dim main As frmMain = Start()
        building()
        Document("C", "Parking", "Parking space for apartment ^apartment> only.")
        ' The cl- field names the clause document Parking. Its text is put in place, with its own
        ' ^apartment> filled for the renter.
        Document("T", "Lease", "Lease. " & convertText.createNewFld("cl-Parking:Parking") & " End.")
        Activate(main)
        Choose(main.lstBuildings, "Elm Court")
        Choose(main.lstLeases, "Lease")
        printFromMain(main, {Ann}, "PRINT")
        Dim pages() As String = Printed(1)
        StringAssert.Contains("Lease. Parking space for apartment 4B only.", pages(0))
    End Sub

    ''' <summary>
    ''' A scanned page prints its image over the whole page, with each field's value at its stored
    ''' place.
    ''' </summary>
    <Test>
    Public Sub ImageDocumentIsPrintedFillingThePageWithItsFieldsInPlace()
        Dim main As frmMain = Start()
        building()
        Dim scan As New Documents("T", "Scan", "", "png")
        scan.save()
        ' A white page whose bottom right quarter is black.
        Using b As New Bitmap(80, 120), g As Graphics = Graphics.FromImage(b)
            g.Clear(Color.White)
            ' On an 80 by 120 image, a 20 by 30 rectangle at (60, 90) is exactly the last quarter
            ' of the width and of the height.
            g.FillRectangle(Brushes.Black, 60, 90, 20, 30)
            b.Save(Path.Combine(Data, "Scan.png"), Imaging.ImageFormat.Png)
        End Using
        ' A field naming another form by its id loads that form with no error.
        Dim note As Integer = Document("C", "Note", "Note")
        ' The last line names a clause by id:name. It loads without error and adds no word to the
        ' page, as the expected text shows.
        File.WriteAllLines(Path.Combine(Data, "Scan.fld"), {"^apartment>,1,1", "^renter:2>,1,2", "^renter:>,4,4", "^buildingName>,1,10", note & ":Note,5,5"})
        Activate(main)
        Choose(main.lstBuildings, "Elm Court")
        Choose(main.lstLeases, "Scan")
        printFromMain(main, {Ann, Bob}, "PRINT")
        Dim words As List(Of Word) = PrintedWords(1)(0)
        ' The two-renter block prints both renters in order. ^renter:2> prints only the second.
        Assert.That(String.Join(" ", words.Select(Function(w) w.Text)), [Is].EqualTo("4B Bob Jones 7 Pine Rd Salem, OR 97301 Ann Smith 5 Oak Ave Springfield, IL 62702 Bob Jones 7 Pine Rd Salem, OR 97301 Elm Court"))
        ' A field at (x, y) lands x and y times 98 hundredths of an inch (0.72 points each) from the page's corner,
        ' each line of a renter block under the one before.
        For Each place As String In {"4B:1:1", "Bob:1:2", "7:1:2.23", "Salem,:1:2.46", "Ann:4:4", "Springfield,:4:4.46", "Elm:1:10"}
            Dim p() As String = place.Split(":"c)
            Dim w As Word = words.First(Function(x) x.Text = p(0))
            ' One unit is 98 hundredths of an inch, 70.56 points. A field at (1, 2) lands at
            ' (70.56, 141.12). Each further line of a renter block is 0.23 units lower: 2.23 gives
            ' about 157.4 points, within 3.
            Assert.That({w.Box.X, w.Box.Y}, [Is].EqualTo({Val(p(1)) * 98 * 0.72, Val(p(2)) * 98 * 0.72}).Within(3), p(0))
        Next
        ' The image fills the page: its black quarter is the page's bottom right quarter.
        Dim info As New ProcessStartInfo("pdftoppm", "-r 20 -png -singlefile """ & PrintedFiles(1)(0) & """ """ & Path.Combine(Data, "page") & """")
        info.UseShellExecute = False
        Process.Start(info).WaitForExit()
        ' The bitmap is read from a copy of the file's bytes, so the PNG file itself is not held
        ' open by GDI+.
        Using page As New Bitmap(New MemoryStream(File.ReadAllBytes(Path.Combine(Data, "page.png"))))
            ' Samples the pixel at a fraction of the page's width and height and calls it dark
            ' below half brightness.
            Dim dark As Func(Of Double, Double, Boolean) = Function(x, y) page.GetPixel(CInt(x * page.Width), CInt(y * page.Height)).GetBrightness() < 0.5
            ' The black quarter starts at 0.75 in both directions, so 0.7 is light and 0.77 and
            ' 0.98 are dark. Points dark in only one direction stay light, so the image is
            ' stretched across the full width and height.
            Assert.That({dark(0.7, 0.7), dark(0.77, 0.77), dark(0.98, 0.98), dark(0.5, 0.98), dark(0.98, 0.5)}, [Is].EqualTo({False, True, True, False, False}))
        End Using
    End Sub

    <Test>
    Public Sub ProofPrintsTheProofSheet()
        Dim main As frmMain = Start()
        building()
        Document("T", "Lease", "Lease")
        Document("R", "Pets", "Pets")
        Activate(main)
        Choose(main.lstBuildings, "Elm Court")
        Choose(main.lstLeases, "Lease")
        main.lstRiders.SetItemChecked(0, True)
        printFromMain(main, {Ann, Bob}, "PROOF")
        ' Whitespace runs are collapsed on both sides, so the sheet's column spacing does not
        ' affect the match.
        Dim sheet As String = Text.RegularExpressions.Regex.Replace(Printed(1)(0), "\s+", " ")
        ' The proof sheet lists the lease, the numbered checked rider, the building and owner,
        ' every lease entry with the amounts formatted, and each renter's details, the second
        ' renter included.
        For Each expected As String In {"LeaseMaker Proof Sheet", "Lease:     Lease", "Rider #01: Pets", "Owner Name:    Owner Co", "Building:      Elm Court",
                                        "Apartment:     4B", "Prior Apt:     2A", "Term:          1 Year, 6 Months", "Regulated Rent: 1,200.00",
                                        "Rent to Pay:    1,150.50", "PromptPayDisc:  25.00", "Security:       1,300.00", "Prior Security: 900.00",
                                        "Renter # 2", "Name:    Bob Jones", "S.S. #   222-22-2222", "Phone:   555-0102"}
            StringAssert.Contains(Text.RegularExpressions.Regex.Replace(expected, "\s+", " "), sheet)
        Next
    End Sub
End Class
