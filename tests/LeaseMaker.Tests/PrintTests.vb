Imports System.IO

<TestFixture>
Public Class PrintTests
    Inherits ProgramTest

    Protected Function Document(ByVal type As String, ByVal name As String, ByVal rtf As String) As Integer
        Dim d As New Documents(type, name, name & " description", "")
        d.save()
        File.WriteAllText(Path.Combine(Data, name & ".rtf"), "{\rtf1\ansi{\fonttbl{\f0 Times New Roman;}}\f0 " & rtf & "}")
        convertText.convertFields(Path.Combine(Data, name & ".rtf"))
        Return d.getId
    End Function

    Private Function building() As Buildings
        Dim b As New Buildings("Elm Court", "1 Elm St", "Suite 2", "Springfield", "IL", "62701", "", "", "", "Owner Co", "9 Main St", "Floor 3", "Capital City", "First Bank")
        b.save()
        Return b
    End Function

    ''' <summary>
    ''' Fills frmTenant: renter i is "name|ss|address1|city|state|zip|phone"; the lease entries follow.
    ''' </summary>
    Private Shared Sub fillTenant(ByVal t As frmTenant, ByVal renters() As String)
        For i As Integer = 0 To renters.Length - 1
            If i > 0 Then t.cmdAdd.PerformClick()
            Dim v() As String = renters(i).Split("|"c)
            Dim names() As String = {"txtName", "txtSS", "txtAddress1", "txtCity", "txtState", "txtZip", "txtPhone"}
            For k As Integer = 0 To names.Length - 1
                t.tabRenter.TabPages(i).Controls(names(k)).Text = v(k)
            Next
        Next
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
        Dialogs.Next(Sub(f)
                         fillTenant(f, renters)
                         Dialogs.Click(f, button)
                         Dialogs.Click(f, "CLOSE")
                     End Sub)
        Dialogs.Answer("OK")
        main.cmdPrint.PerformClick()
    End Sub

    <Test>
    Public Sub PrintBuildingStandardLeaseAndRiderWithTheirCopies()
        Dim main As frmMain = Start()
        Dim b As Buildings = building()
        Dim lease As Integer = Document("T", "Lease", "Lease for ^renter> in apartment ^apartment> of ^buildingName>, rent ^paidRent>.")
        Dim rider As Integer = Document("R", "Pets", "Pet rider for ^apartment>, owner ^ownerName>")
        Dim master As New LeaseMaster("Two Year", "", lease, 2)
        master.save()
        Call New Leases(master.getId, 0, rider).insert()
        Call New BuildingLeases(b.getID, master.getId).save()
        Activate(main)
        Choose(main.lstBuildings, "Elm Court")
        Choose(main.lstBuildingDocuments, "Two Year")
        printFromMain(main, {Ann}, "PRINT")
        Dim pages() As String = Printed(3)
        Assert.That(pages.Length, [Is].EqualTo(3))
        Assert.That(pages(1), [Is].EqualTo(pages(0)))
        StringAssert.Contains("Lease for Ann Smith", pages(0))
        StringAssert.Contains("5 Oak Ave", pages(0))
        StringAssert.Contains("in apartment 4B of Elm Court, rent 1,150.50.", pages(0))
        StringAssert.Contains("Pet rider for 4B, owner Owner Co", pages(2))
    End Sub

    <Test>
    Public Sub PrintTemplateWithCheckedRidersForThreeRentersWithEveryField()
        Dim main As frmMain = Start()
        building()
        Dim fields As String = "renter:2=^renter:2>|all=^renter:>|names=^renterName:>|ss=^renterSS:>|phones=^renterPhone:>|first=^renterName>|" &
            "apartment=^apartment>|prior=^priorApartment>|term=^term>|years=^termYears>|months=^termMonths>|days=^termDays>|" &
            "start=^leaseStart>|end=^leaseEnd>|legal=^legalRent>|paid=^paidRent>|security=^security>|priorSecurity=^priorSecurity>|" &
            "disc=^promptPayDisc>|b=^buildingName>,^buildingAddress1>,^buildingAddress2>,^buildingCity>,^buildingState>,^buildingZip>|" &
            "o=^ownerName>,^ownerAddress1>,^ownerAddress2>,^ownerAddress3>,^ownerBank>|short=^dateShort>|long=^dateLong>|unknown=^noSuchField>|"
        Document("T", "Lease", fields.Replace("|", "\par ") & "page=" & convertText.createNewFld("pageNumber") & convertText.createNewFld("pageBreak") & "page=" & convertText.createNewFld("pageNumber"))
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
        Dim text As String = String.Join(vbLf, lease.Select(Function(p) String.Join(vbLf, p.Split(ChrW(10)).Select(Function(l) l.Trim()))))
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
        Assert.That(lease.Length, [Is].GreaterThanOrEqualTo(2))
        StringAssert.Contains("page=2", lease(1))
        StringAssert.Contains("Pets Cy Young", pages(1))
        StringAssert.Contains("Storage", pages(2))
    End Sub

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
        Assert.That(Dialogs.Messages, [Is].EqualTo({"You must enter a Name for Renter 1", "You must enter an Apartment", "You must enter a Monthly Regulated Rent", "You must enter a Monthly Rent to be Paid", "You must enter Security"}))
        Assert.That(Printed(0), [Is].Empty)
    End Sub

    <Test>
    Public Sub ClauseFieldIsFilledFromItsClauseDocument()
        Dim main As frmMain = Start()
        building()
        Document("C", "Parking", "Parking space for apartment ^apartment> only.")
        Document("T", "Lease", "Lease. " & convertText.createNewFld("cl-Parking:Parking") & " End.")
        Activate(main)
        Choose(main.lstBuildings, "Elm Court")
        Choose(main.lstLeases, "Lease")
        printFromMain(main, {Ann}, "PRINT")
        Dim pages() As String = Printed(1)
        StringAssert.Contains("Lease. Parking space for apartment 4B only.", pages(0))
    End Sub

    <Test>
    Public Sub ImageDocumentIsPrintedWithItsFieldsFilled()
        Dim main As frmMain = Start()
        building()
        Dim scan As New Documents("T", "Scan", "", "png")
        scan.save()
        Using b As New Bitmap(85, 110)
            b.Save(Path.Combine(Data, "Scan.png"), Imaging.ImageFormat.Png)
        End Using
        File.WriteAllLines(Path.Combine(Data, "Scan.fld"), {"^apartment>,1,1", "^renterName:2>,1,2", "^buildingName>,1,3"})
        Activate(main)
        Choose(main.lstBuildings, "Elm Court")
        Choose(main.lstLeases, "Scan")
        printFromMain(main, {Ann, Bob}, "PRINT")
        Dim pages() As String = Printed(1)
        StringAssert.Contains("4B", pages(0))
        StringAssert.Contains("Bob Jones", pages(0))
        StringAssert.Contains("Elm Court", pages(0))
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
        Dim sheet As String = Text.RegularExpressions.Regex.Replace(Printed(1)(0), "\s+", " ")
        For Each expected As String In {"LeaseMaker Proof Sheet", "Lease:     Lease", "Rider #01: Pets", "Owner Name:    Owner Co", "Building:      Elm Court",
                                        "Apartment:     4B", "Prior Apt:     2A", "Term:          1 Year, 6 Months", "Regulated Rent: 1,200.00",
                                        "Rent to Pay:    1,150.50", "PromptPayDisc:  25.00", "Security:       1,300.00", "Prior Security: 900.00",
                                        "Renter # 2", "Name:    Bob Jones", "S.S. #   222-22-2222", "Phone:   555-0102"}
            StringAssert.Contains(Text.RegularExpressions.Regex.Replace(expected, "\s+", " "), sheet)
        Next
    End Sub
End Class
