Imports System.IO
Imports System.Reflection
Imports Microsoft.Win32

''' <summary>
''' Every test calls Start from the inherited ProgramTest to get the main form, then checks the data
''' path, the data classes, the registry or a menu command.
''' </summary>
<TestFixture>
Public Class StartTests
    Inherits ProgramTest

    <Test>
    Public Sub StartReadsDataLocationAndInsertFieldsAndListsTheDatabase()
        Dim main As frmMain = Start()
        Assert.That(datPath, [Is].EqualTo(Data))
        StringAssert.Contains("DataLocation=<" & Data & ">", main.Text)
        StringAssert.EndsWith("[V " & Version & "]", main.Text)
        ' The field count must equal the line count of InsertFields.dat, blank lines included,
        ' since ReadAllLines keeps them.
        Dim first As InsertFields = insertionFields(0)
        Assert.That({first.Name, first.Display}, [Is].EqualTo({"Renter (name and address)", "^renter>"}))
        Assert.That(insertionFields.Count, [Is].EqualTo(File.ReadAllLines(Path.Combine(Data, "InsertFields.dat")).Length))

        ' Records are saved after the form is up, so Activate must refresh the lists. Of the
        ' document types T, R and C, only T appears in lstLeases and only R in lstRiders, so C is
        ' in neither list.
        Call New Buildings("Elm Court", "1 Elm St", "", "Springfield", "IL", "", "", "", "", "", "", "", "", "").save()
        Call New Documents("T", "Standard Lease", "", "").save()
        Call New Documents("R", "Pet Rider", "", "").save()
        Call New Documents("C", "Parking", "", "").save()
        Activate(main)
        Assert.That(Texts(main.lstBuildings), [Is].EqualTo({"Elm Court"}))
        Assert.That(Texts(main.lstLeases), [Is].EqualTo({"Standard Lease"}))
        Assert.That(Texts(main.lstRiders), [Is].EqualTo({"Pet Rider"}))
    End Sub

    <Test>
    Public Sub DataClassesAddLoadUpdateAndDeleteRecords()
        Start()
        Dim b As New Buildings("Elm Court", "1 Elm St", "", "Springfield", "IL", "62701", "555-0100", "", "Jo", "Owner Co", "9 Main", "", "", "First Bank")
        Assert.That(b.save(), [Is].True)
        b = Buildings.load(b.getID)
        b.setCity("Salem")
        Assert.That(b.save(), [Is].True)
        b = Buildings.load(b.getID)
        Assert.That({b.getName, b.getCity, b.getTelephone, b.getOwnerName, b.getOwnerBank}, [Is].EqualTo({"Elm Court", "Salem", "555-0100", "Owner Co", "First Bank"}))

        Dim d As New Documents("R", "Pets", "pet rider", "")
        Assert.That(d.save(), [Is].True)
        d = Documents.load(CStr(d.getId))
        d.setName("Pets 2")
        d.setDescription("dogs and cats")
        Assert.That(d.save(), [Is].True)
        d = Documents.load(CStr(d.getId))
        Assert.That({d.getDocType, d.getName, d.getDescription, d.getExtension}, [Is].EqualTo({"R", "Pets 2", "dogs and cats", ""}))

        Dim m As New LeaseMaster("Two Year", "standard", d.getId, 2)
        Assert.That(m.save(), [Is].True)
        ' The name is looked up as "two year", so loadByName must match regardless of case.
        Assert.That(LeaseMaster.loadByName("two year").getCopies, [Is].EqualTo(2))
        Assert.That(New Leases(m.getId, 0, d.getId).insert(), [Is].True)
        ' A second lease row with the same master and position 0 makes insert return False rather
        ' than throw.
        Assert.That(New Leases(m.getId, 0, d.getId).insert(), [Is].False, "a second rider in the same place")
        Assert.That(New BuildingLeases(b.getID, m.getId).save(), [Is].True)
        Assert.That(BuildingLeases.loadBySecondary(CStr(b.getID))(0).getLeaseId, [Is].EqualTo(m.getId))
        Assert.That(Leases.load(CStr(m.getId))(0).getDocumentId, [Is].EqualTo(CStr(d.getId)))

        ' Str gives positive numbers a leading space, so delete gets an ID like " 5" and must
        ' still match the record.
        Assert.That(d.delete(Str(d.getId)), [Is].True)
        Assert.That(Documents.load(CStr(d.getId)), [Is].Null)
        Assert.That(b.delete(b.getID), [Is].True)
        Assert.That(Buildings.load(), [Is].Empty)
        ' The document ID passed here is 0, yet the master's lease row is still removed, as the
        ' empty load shows.
        Assert.That(New Leases(m.getId, 0, 0).delete(), [Is].True)
        Assert.That(Leases.load(CStr(m.getId)), [Is].Empty)
    End Sub

    <Test>
    Public Sub RecordsWithEmptyColumnsLoadWholeAndAMissingLeaseAsNothing()
        Start()
        ' Raw SQL leaves most columns NULL, so the loaders must give empty strings for those text
        ' columns.
        Sql("INSERT INTO tblBuildings (Name, City, OwnerName) VALUES ('Elm Court', 'Springfield', 'Owner Co');" &
            "INSERT INTO tblDocuments (Type, Name, length) VALUES ('R', 'Pets', 11);" &
            "INSERT INTO tblLeaseMaster (Name, TemplateId, copies) VALUES ('Two Year', 7, 2);")
        Dim b As Buildings = Buildings.load(Buildings.load()(0).getID)
        Assert.That({b.getName, b.getAddress2, b.getCity, b.getOwnerName}, [Is].EqualTo({"Elm Court", "", "Springfield", "Owner Co"}))
        Dim d As Documents = Documents.load(CStr(Documents.load()(0).getId))
        Assert.That({d.getName, d.getDescription, d.getExtension}, [Is].EqualTo({"Pets", "", ""}))
        Dim m As LeaseMaster = LeaseMaster.loadByName("Two Year")
        Assert.That({m.getDescription, CStr(m.getTemplateId), CStr(m.getCopies)}, [Is].EqualTo({"", "7", "2"}))
        ' An ID one past the inserted master has no row, and load returns Nothing instead of
        ' raising.
        Assert.That(LeaseMaster.load(CStr(m.getId + 1)), [Is].Null)
    End Sub

    <Test>
    Public Sub SetDataLocationIsKeptForTheNextStart()
        ' Both required files are copied so the new folder passes the check that the next test
        ' shows refusing incomplete folders.
        Dim other As String = Path.Combine(Data, "other")
        Directory.CreateDirectory(other)
        File.Copy(Path.Combine(Data, "InsertFields.dat"), Path.Combine(other, "InsertFields.dat"))
        File.Copy(Path.Combine(Data, "LeaseLetters.mdb"), Path.Combine(other, "LeaseLetters.mdb"))
        Dim main As frmMain = Start()
        ' The dialog handler is queued before the click that opens the folder browser. The stored
        ' location gains a trailing backslash, as the title and datPath checks show.
        Dialogs.Next(Sub(f) chooseFolder(f, other))
        main.SetDataLocationToolStripMenuItem.PerformClick()
        Call New Buildings("Oak Tower", "1 Oak St", "", "Salem", "OR", "", "", "", "", "", "", "", "", "").save()
        StringAssert.Contains("DataLocation=<" & other & "\>", main.Text)
        main.Close()
        main.Dispose()

        ' A fresh Start must read the saved location and list the building saved there.
        main = Start()
        Assert.That(datPath, [Is].EqualTo(other & "\"))
        Assert.That(Texts(main.lstBuildings), [Is].EqualTo({"Oak Tower"}))
    End Sub

    <Test>
    Public Sub SetDataLocationRefusesAFolderWithoutTheFiles()
        Dim main As frmMain = Start()
        ' A folder with neither file, and one with each file alone.
        For Each only As String In {"", "InsertFields.dat", "LeaseLetters.mdb"}
            Dim folder As String = Path.Combine(Data, "only" & only)
            Directory.CreateDirectory(folder)
            If only <> "" Then File.Copy(Path.Combine(Data, only), Path.Combine(folder, only))
            Dialogs.Next(Sub(f) chooseFolder(f, folder))
            ' Each refused folder shows one message box, answered OK in advance, so three
            ' identical messages are expected.
            Dialogs.Answer("OK")
            main.SetDataLocationToolStripMenuItem.PerformClick()
        Next
        Assert.That(Dialogs.Messages, [Is].EqualTo(Enumerable.Repeat("One or more required files not found at new location. Using original data location.", 3)))
        Assert.That(datPath, [Is].EqualTo(Data))
        ' After a refusal, the DataLocation value in the current user's registry still equals
        ' Data.
        Assert.That(Registry.CurrentUser.OpenSubKey("SOFTWARE\DORLELIA\LeaseMaker\Options").GetValue("DataLocation"), [Is].EqualTo(Data))
    End Sub

    ' Picks a folder in the folder browser, as a click on its node does, and presses OK.
    Private Shared Sub chooseFolder(ByVal f As Form, ByVal folder As String)
        ' The path is set on the dialog of the frmMain reached through My.MyProject.Forms; f
        ' serves only to press OK.
        LeaseMaker.My.MyProject.Forms.frmMain.dlgDataLocation.SelectedPath = folder
        Dialogs.Click(f, "OK")
    End Sub

    <Test>
    Public Sub AboutShowsNameAndVersion()
        Dim main As frmMain = Start()
        Dialogs.Answer("OK")
        main.itmHelpAbout.PerformClick()
        ' The About text is the product name and the version, separated by a CR LF pair.
        Assert.That(Dialogs.Messages, [Is].EqualTo({"Lease Maker" & vbCrLf & "Version " & Version}))
    End Sub

    <Test>
    Public Sub ExitKeepsTheWindowPlaceForTheNextStart()
        Dim main As frmMain = Start()
        ' The form is moved before Exit, so the test can check that Left and Top are written to
        ' the registry and that the next Start restores them.
        main.Location = New Point(40, 30)
        main.ExitToolStripMenuItem.PerformClick()
        Assert.That(main.IsDisposed, [Is].True)
        Dim key As RegistryKey = Registry.CurrentUser.OpenSubKey("SOFTWARE\DORLELIA\LeaseMaker\Forms\frmMain")
        Assert.That({key.GetValue("Left"), key.GetValue("Top")}, [Is].EqualTo({40, 30}))
        main = Start()
        Assert.That(main.Location, [Is].EqualTo(New Point(40, 30)))
    End Sub
End Class
