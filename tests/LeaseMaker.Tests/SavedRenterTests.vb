Imports System.IO
Imports System.Reflection
Imports System.Runtime.Serialization.Formatters.Binary

''' <summary>
''' Each test starts from the fresh data folder and the dialog queue that ProgramTest sets up, so
''' saved renter files from one test never reach another.
''' </summary>
<TestFixture>
Public Class SavedRenterTests
    Inherits ProgramTest

    ''' <summary>
    ''' Ids of the template and the two riders that prepare saves, read back from getId after each
    ''' save so that the assertions can compare them with the riders stored in a saved renter.
    ''' </summary>
    Private template, pets, parking As Integer
    ''' <summary>
    ''' The one building prepare saves: its getID is compared with a saved renter's building id, and
    ''' one past it gives an id that no building in this folder has.
    ''' </summary>
    Private b As Buildings

    ' A building, a template with two riders, chosen in the main window.
    Private Function prepare() As frmMain
        Dim main As frmMain = Start()
        b = New Buildings("Elm Court", "1 Elm St", "", "Springfield", "IL", "", "", "", "", "Owner Co", "", "", "", "")
        b.save()
        For Each name As String In {"Lease", "Pets", "Parking"}
            ' T marks the template and R each rider, so the leases list gets Lease while Pets and
            ' Parking become riders.
            Dim d As New Documents(IIf(name = "Lease", "T", "R"), name, "", "")
            d.save()
            ' One small RTF file per document, named after it, is written into the data folder
            ' that the program reads from.
            File.WriteAllText(Path.Combine(Data, name & ".rtf"), "{\rtf1 " & name & "}")
            If name = "Lease" Then template = d.getId Else If name = "Pets" Then pets = d.getId Else parking = d.getId
        Next
        ' Activate is what brings the building and documents saved after Start into the main
        ' window's lists, as the load test shows when it adds a second building.
        Activate(main)
        Return main
    End Function

    ' Chooses the building, the template and its Parking rider, as they are before each PRINT.
    Private Shared Sub chooseLease(ByVal main As frmMain)
        ' The building is chosen before the lease, as a user would pick them; Choose also raises
        ' each list's Click event, which setting SelectedIndex alone would not.
        Choose(main.lstBuildings, "Elm Court")
        Choose(main.lstLeases, "Lease")
        ' Only Parking is checked, so a renter saved now stores just the parking id, as
        ' SaveStoresEachRenter asserts.
        main.lstRiders.SetItemChecked(main.lstRiders.FindStringExact("Parking"), True)
    End Sub

    ''' <summary>
    ''' Fills the first renter tab and the lease terms. With second given, ADD makes a second tab,
    ''' whose controls are found by name on tab page 1, since the txt fields on the form belong to
    ''' the first tab.
    ''' </summary>
    Private Shared Sub fill(ByVal t As frmTenant, ByVal name As String, Optional ByVal second As String = Nothing)
        t.txtName.Text = name
        t.txtSS.Text = "111-11-1111"
        t.txtAddress1.Text = "5 Oak Ave"
        t.txtCity.Text = "Springfield"
        t.txtState.Text = "IL"
        If second IsNot Nothing Then
            t.cmdAdd.PerformClick()
            For Each c As String In {"txtName:" & second, "txtSS:222", "txtAddress1:7 Pine Rd", "txtCity:Salem", "txtState:OR"}
                ' Each entry is control name and text joined by a colon; none of the texts holds a
                ' colon, so index 1 is the whole text.
                t.tabRenter.TabPages(1).Controls(c.Split(":"c)(0)).Text = c.Split(":"c)(1)
            Next
        End If
        t.txtApartment.Text = "4B"
        t.txtYears.Text = "2"
        ' The start date is set and its box ticked, while the end date stays unchecked, which is
        ' how the reloaded renter is expected to come back.
        t.datStart.Value = #3/1/2027#
        t.datStart.Checked = True
        t.txtLegalRent.Text = "1200.00"
        t.txtPaidRent.Text = "1150.00"
        t.txtSecurity.Text = "1300.00"
    End Sub

    ' Saves renters from frmTenant, opened by the main window's PRINT.
    Private Sub save(ByVal main As frmMain, ByVal ParamArray names() As String)
        ' The answer is queued before PRINT, since the renter window opens as a modal dialog and
        ' the click returns only after it closes.
        Dialogs.Next(Sub(f)
                         Dim t As frmTenant = f
                         For Each name As String In names
                             ' Only the first name gets the second renter tab, so the first saved
                             ' file holds two renters and the others hold one each.
                             fill(t, name, IIf(name = names(0), "Bob Jones", Nothing))
                             ' Each SAVE shows a message box, answered OK here; its text is kept
                             ' in Dialogs.Messages.
                             Dialogs.Answer("OK")
                             t.cmdSave.PerformClick()
                         Next
                         t.cmdClose.PerformClick()
                     End Sub)
        chooseLease(main)
        main.cmdPrint.PerformClick()
    End Sub

    ''' <summary>
    ''' Saved renters are .ser files in the data folder, sorted by file name; the tests take this
    ''' order to be the order in which they were saved.
    ''' </summary>
    Private Function savedFiles() As String()
        Return Directory.GetFiles(Data, "*.ser").Select(Function(f) Path.GetFileName(f)).OrderBy(Function(f) f).ToArray()
    End Function

    ''' <summary>
    ''' Each grid row becomes name, building and file joined by bars, from columns 0, 1 and 3;
    ''' column 2 is left out.
    ''' </summary>
    Private Shared Function rows(ByVal g As frmGetSaved) As String()
        Return g.grdTenants.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(0).Value & "|" & r.Cells(1).Value & "|" & r.Cells(3).Value)).ToArray()
    End Function

    <Test>
    Public Sub SaveStoresEachRenter()
        Dim main As frmMain = prepare()
        save(main, "Ann Smith", "Cy Young")
        Assert.That(Dialogs.Messages, [Is].EqualTo({"Save successful", "Save successful"}))
        ' deSerialize is handed the bare file name from savedFiles, not a full path.
        Dim saved() As clsTenant = savedFiles().Select(Function(f) clsTenant.deSerialize(f)).ToArray()
        Assert.That(saved.Select(Function(t) t.getRenter(0).getName), [Is].EqualTo({"Ann Smith", "Cy Young"}))
        Assert.That(saved(0).getNumberRenters, [Is].EqualTo(2))
        ' The years box holding 2 is stored as the term 2 Years, and a paid rent of 1150.00 reads
        ' back as 1150 through ToString.
        Assert.That({saved(0).getApartment, saved(0).getTerm, saved(0).getPaidRent.ToString, saved(0).getBuildingId.ToString}, [Is].EqualTo({"4B", "2 Years", "1150", CStr(b.getID)}))
        Assert.That(saved(0).getRiders, [Is].EqualTo({parking}))
        ' The save time is stamped when the file is written, so it lies within a minute of now.
        Assert.That(saved(0).getSavedOn, [Is].EqualTo(Now).Within(1).Minutes)
    End Sub

    <Test>
    Public Sub LoadPreviousRenterThroughTheSelector()
        Dim main As frmMain = prepare()
        save(main, "Ann Smith")
        Dim file As String = savedFiles()(0)
        ' LOAD with no row selected shows a warning, answered by the OK queued next; the single
        ' row is then selected and loaded.
        Dialogs.Next(Sub(f)
                         Dim g As frmGetSaved = f
                         Assert.That(rows(g), [Is].EqualTo({"Ann Smith|Elm Court|" & file}))
                         g.grdTenants.ClearSelection()
                         g.cmdLoad.PerformClick()
                         g.grdTenants.Rows(0).Selected = True
                         g.cmdLoad.PerformClick()
                     End Sub)
        Dialogs.Answer("OK")
        ' After the load, a second frmMain opens as the selector with the saved building, lease
        ' and Parking already chosen; Pets is checked as well and CONTINUE, the relabelled PRINT
        ' button, goes on.
        Dialogs.Next(Sub(f)
                         Dim selector As frmMain = f
                         Activate(selector)
                         Assert.That({selector.Text, selector.cmdPrint.Text}, [Is].EqualTo({"Renter Document Selector [V " & Version & "]", "CONTINUE"}))
                         Assert.That({selector.lstBuildings.Text, selector.lstLeases.Text}, [Is].EqualTo({"Elm Court", "Lease"}))
                         Assert.That(Texts(selector.lstRiders).Where(Function(r, i) selector.lstRiders.GetItemChecked(i)), [Is].EqualTo({"Parking"}))
                         selector.lstRiders.SetItemChecked(selector.lstRiders.FindStringExact("Pets"), True)
                         selector.cmdPrint.PerformClick()
                     End Sub)
        ' The renter window comes back with the saved fields and both renter tabs, and saving it
        ' again writes a second file.
        Dialogs.Next(Sub(f)
                         Dim t As frmTenant = f
                         Assert.That({t.txtBuilding.Text, t.Text, t.txtApartment.Text, t.txtYears.Text, t.txtPaidRent.Text}, [Is].EqualTo({"Elm Court", "Printing: Lease", "4B", "2", "1150.00"}))
                         Assert.That({t.datStart.Checked, t.datEnd.Checked}, [Is].EqualTo({True, False}))
                         Assert.That(t.tabRenter.TabPages.Cast(Of TabPage).Select(Function(p) p.Controls("txtName").Text), [Is].EqualTo({"Ann Smith", "Bob Jones"}))
                         Dialogs.Answer("OK")
                         t.cmdSave.PerformClick()
                         t.cmdClose.PerformClick()
                     End Sub)
        main.cmdLoad.PerformClick()
        ' The message box texts arrive in the order shown: the first save, the empty selection
        ' warning, then the second save.
        Assert.That(Dialogs.Messages, [Is].EqualTo({"Save successful", "Select one of the Renters to load.", "Save successful"}))
        Dim again As clsTenant = clsTenant.deSerialize(savedFiles()(1))
        Assert.That({again.getRenter(1).getName, again.getApartment}, [Is].EqualTo({"Bob Jones", "4B"}))
        ' EquivalentTo, because the order of the stored riders is not checked.
        Assert.That(again.getRiders, [Is].EquivalentTo({pets, parking}))

        ' The main window goes on working after the selector has closed.
        Call New Buildings("Oak Tower", "2 Oak St", "", "Salem", "OR", "", "", "", "", "", "", "", "", "").save()
        ' A second frmMain has opened and closed; the main window must still refresh its list and
        ' stay enabled.
        Activate(main)
        Assert.That(Texts(main.lstBuildings), [Is].EqualTo({"Elm Court", "Oak Tower"}))
        Assert.That(main.Enabled, [Is].True)
    End Sub

    <Test>
    Public Sub CloseInTheSelectorOrCancelInTheListDropsTheRenter()
        Dim main As frmMain = prepare()
        save(main, "Ann Smith")
        ' CANCEL in the list and CLOSE in the selector from Load Previous Renter, then CLOSE in the
        ' selector and CANCEL in the list from LOAD in the renter window that PRINT opens.
        For Each answers As String In {"CANCEL", "LOAD CLOSE", "PRINT LOAD LOAD CLOSE", "PRINT LOAD CANCEL"}
            For Each caption As String In answers.Replace("PRINT ", "").Split(" "c)
                Dialogs.Answer(caption)
            Next
            ' Running in a message loop makes the test fail if closing these dialogs ends the
            ' program's loop.
            InMessageLoop(Sub()
                              If answers.StartsWith("PRINT") Then
                                  chooseLease(main)
                                  main.cmdPrint.PerformClick()
                              Else
                                  main.cmdLoad.PerformClick()
                              End If
                          End Sub)
            ' After every path that drops the renter, printClass must be Nothing and only the main
            ' window may still be visible.
            Assert.That(printClass, [Is].Null)
            Assert.That(Application.OpenForms.Cast(Of Form).Where(Function(f) f.Visible).Select(Function(f) f.Name), [Is].EqualTo({"frmMain"}))
            Activate(main)
            Assert.That(main.Enabled, [Is].True)
            Assert.That(Texts(main.lstBuildings), [Is].EqualTo({"Elm Court"}))
        Next
    End Sub

    <Test>
    Public Sub LoadFromAnOpenRenterWindow()
        Dim main As frmMain = prepare()
        save(main, "Ann Smith")
        ' Inside the renter window opened by PRINT: ADD records the tab captions, then LOAD
        ' reaches the saved renter through the list and the selector.
        Dialogs.Next(Sub(f)
                         Dim t As frmTenant = f
                         t.cmdAdd.PerformClick()
                         Dim added() As String = t.tabRenter.TabPages.Cast(Of TabPage).Select(Function(p) p.Text).ToArray()
                         Dialogs.Answer("LOAD")
                         ' Queued from inside the running answer, so that it is handed the
                         ' selector that opens once the list's LOAD has been clicked.
                         Dialogs.Next(Sub(selector)
                                          Activate(selector)
                                          Dialogs.Click(selector, "CONTINUE")
                                      End Sub)
                         t.cmdLoad.PerformClick()
                         ' The loaded renter had two renters, so there are two tabs, the same
                         ' count as after ADD.
                         Assert.That({t.txtName.Text, t.txtApartment.Text, t.tabRenter.TabCount.ToString}, [Is].EqualTo({"Ann Smith", "4B", "2"}))
                         ' The tabs read as ADD numbers them, after LOAD and after REMOVE.
                         Assert.That(t.tabRenter.TabPages.Cast(Of TabPage).Select(Function(p) p.Text), [Is].EqualTo(added))
                         t.tabRenter.SelectedIndex = 1
                         ' REMOVE asks for confirmation, answered Yes; adding a tab again must
                         ' give tab 1 the caption ADD gave it before.
                         Dialogs.Answer("Yes")
                         t.cmdRemove.PerformClick()
                         t.cmdAdd.PerformClick()
                         Assert.That(t.tabRenter.TabPages(1).Text, [Is].EqualTo(added(1)))
                         t.cmdClose.PerformClick()
                     End Sub)
        chooseLease(main)
        main.cmdPrint.PerformClick()
    End Sub

    <Test>
    Public Sub ARenterWhoseBuildingIsGoneIsListedWithoutOne()
        Dim main As frmMain = prepare()
        save(main, "Ann Smith", "Cy Young", "Di Lane")
        ' Copies of the three whose building is gone, listed among them.
        For Each saved As String In savedFiles()
            Dim gone As clsTenant = clsTenant.deSerialize(saved)
            ' The building id is set by reflection and serialize is called; each call is taken to
            ' write a new file that sorts after the three originals, which Skip(3) picks out.
            GetType(clsTenant).GetField("buildingId", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(gone, b.getID + 1)
            gone.serialize()
        Next
        Dim goneFiles() As String = savedFiles().Skip(3).ToArray()
        Dialogs.Next(Sub(f)
                         ' Only the copies' rows are checked: each must show an empty building
                         ' column.
                         Assert.That(rows(f).Where(Function(r) goneFiles.Contains(r.Split("|"c)(2))).Select(Function(r) r.Split("|"c)(1)), [Is].EqualTo({"", "", ""}))
                         Dialogs.Click(f, "CANCEL")
                     End Sub)
        main.cmdLoad.PerformClick()
    End Sub

    <Test>
    Public Sub DeleteAndRemoveOldRenters()
        Dim main As frmMain = prepare()
        save(main, "Ann Smith", "Cy Young", "Di Lane")
        Dim files() As String = savedFiles()
        ' Cy's entry was saved long ago.
        Dim old As clsTenant = clsTenant.deSerialize(files(1))
        ' The save time is pushed back by reflection, so this entry is the only one saved before
        ' today.
        GetType(clsTenant).GetField("savedOn", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(old, #1/5/2020#)
        ' FileMode.Create overwrites the same file name, so the old entry keeps its place in the
        ' sorted files.
        Using s As New FileStream(Path.Combine(Data, files(1)), FileMode.Create)
            Call New BinaryFormatter().Serialize(s, old)
        End Using
        Dialogs.Next(Sub(f)
                         Dim g As frmGetSaved = f
                         g.grdTenants.ClearSelection()
                         g.grdTenants.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(0).Value) = "Ann Smith").Selected = True
                         ' The first DELETE is declined with No and leaves the row; the second,
                         ' answered Yes, deletes the selected renter.
                         Dialogs.Answer("No")
                         g.cmdDelete.PerformClick()
                         Dialogs.Answer("Yes")
                         g.cmdDelete.PerformClick()
                         Assert.That(rows(g).Select(Function(r) r.Split("|"c)(0)), [Is].EquivalentTo({"Cy Young", "Di Lane"}))
                         ' REMOVE with today's date drops, after Yes, the entries saved before it;
                         ' only the backdated one qualifies, so one row is left.
                         g.dtRemove.Value = Today
                         Dialogs.Answer("Yes")
                         g.cmdRemove.PerformClick()
                         Assert.That(rows(g), [Is].EqualTo({"Di Lane|Elm Court|" & files(2)}))
                         g.cmdCancel.PerformClick()
                     End Sub)
        main.cmdLoad.PerformClick()
        ' The delete and the removal also remove their files, leaving only the third renter's
        ' file.
        Assert.That(savedFiles(), [Is].EqualTo({files(2)}))
        Activate(main)
        Assert.That(main.Enabled, [Is].True)
    End Sub
End Class
