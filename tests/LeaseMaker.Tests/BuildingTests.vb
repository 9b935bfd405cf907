Imports System.IO

<TestFixture>
Public Class BuildingTests
    Inherits ProgramTest

    Private Shared Sub fill(ByVal f As Form, ByVal ParamArray values() As String)
        Dim names() As String = {"txtName", "txtAddress1", "txtCity", "txtState"}
        For i As Integer = 0 To values.Length - 1
            Find(Of TextBox)(f, names(i)).Text = values(i)
        Next
    End Sub

    Private Shared Function building(ByVal name As String) As Buildings
        Dim b As New Buildings(name, "1 Elm St", "", "Springfield", "IL", "", "", "", "", "", "", "", "", "")
        b.save()
        Return b
    End Function

    <Test>
    Public Sub AddBuildingFromMainWindow()
        Dim main As frmMain = Start()
        ' The handler for the building window is registered before the click that opens it. It
        ' fills the four fields that fill knows and also the owner bank, which fill does not
        ' cover.
        Dialogs.Next(Sub(f)
                         fill(f, "Elm Court", "1 Elm St", "Springfield", "IL")
                         Find(Of TextBox)(f, "txtOwnerBank").Text = "First Bank"
                         Dialogs.Click(f, "SAVE")
                     End Sub)
        main.cmdAddBuilding.PerformClick()
        ' The main window's lists are rebuilt once the dialog over it has closed.
        Application.DoEvents()
        Assert.That(Texts(main.lstBuildings), [Is].EqualTo({"Elm Court"}))
        ' Checking the stored record as well as the list shows that the owner bank reaches
        ' storage, not just the name shown in the window.
        Assert.That(Buildings.load()(0).getOwnerBank, [Is].EqualTo("First Bank"))
    End Sub

    <Test>
    Public Sub AddBuildingWithoutCityIsRefused()
        Dim main As frmMain = Start()
        ' City is left empty while name, address and state are filled, so the refusal can only be
        ' about the city.
        Dialogs.Next(Sub(f)
                         fill(f, "Elm Court", "1 Elm St", "", "IL")
                         Dialogs.Click(f, "SAVE")
                     End Sub)
        ' The answers are used in order. OK dismisses the refusal message, and CLOSE then leaves
        ' the building window, which the refusal keeps open. Without the second answer that window
        ' would still be waiting.
        Dialogs.Answer("OK")
        Dialogs.Answer("CLOSE")
        main.cmdAddBuilding.PerformClick()
        Assert.That(Dialogs.Messages, Has.Member("Building CITY cannot be empty."))
        ' Nothing is stored after the refusal, so a refused SAVE writes no partial record.
        Assert.That(Buildings.load(), [Is].Empty)
    End Sub

    <Test>
    Public Sub EditBuilding()
        Dim main As frmMain = Start()
        ' The building is saved after Start. Activate on the main window comes before Choose, so
        ' the list is expected to include a record added behind the window's back.
        building("Elm Court")
        Activate(main)
        Choose(main.lstBuildings, "Elm Court")
        Dialogs.Next(Sub(f)
                         ' The window must open on the chosen building's stored values. Only name
                         ' and address are then changed, and city and state keep what was loaded.
                         Assert.That(Find(Of TextBox)(f, "txtAddress1").Text, [Is].EqualTo("1 Elm St"))
                         fill(f, "Elm Court East", "2 Elm St")
                         Dialogs.Click(f, "SAVE")
                     End Sub)
        main.cmdEditBuilding.PerformClick()
        Activate(main)
        Dim b As Buildings = Buildings.load()(0)
        ' City is still Springfield, the value written by the building helper, because fill was
        ' given only two values.
        Assert.That({b.getName, b.getAddress1, b.getCity}, [Is].EqualTo({"Elm Court East", "2 Elm St", "Springfield"}))
        Assert.That(Texts(main.lstBuildings), [Is].EqualTo({"Elm Court East"}))
    End Sub

    <Test>
    Public Sub DeleteBuildingAfterItsQuestion()
        Dim main As frmMain = Start()
        building("Elm Court")
        building("Oak Tower")
        Activate(main)
        Choose(main.lstBuildings, "Oak Tower")
        ' The first delete is answered No, so both buildings must still be listed. The second is
        ' answered Yes, and the message list shows the same question was asked both times.
        Dialogs.Answer("No")
        main.cmdDelete.PerformClick()
        Activate(main)
        Assert.That(Texts(main.lstBuildings), [Is].EqualTo({"Elm Court", "Oak Tower"}))
        Choose(main.lstBuildings, "Oak Tower")
        Dialogs.Answer("Yes")
        main.cmdDelete.PerformClick()
        Activate(main)
        Assert.That(Dialogs.Messages, [Is].EqualTo({"Delete this building?", "Delete this building?"}))
        Assert.That(Texts(main.lstBuildings), [Is].EqualTo({"Elm Court"}))
    End Sub

    ' Opens a building's standard leases and, once they close, closes the building: so no answer
    ' waits behind them for a window that is still closing.
    Private Shared Sub standardLeases(ByVal building As Form)
        ' Standard Leases opens the building-documents window. Its handler is the next one queued,
        ' so callers queue this sub and the document handler one after the other.
        Dialogs.Click(building, "Standard Leases")
        Dialogs.Click(building, "CLOSE")
    End Sub

    <Test>
    Public Sub StandardLeasesChosenReorderedAndListedInMainWindow()
        Dim main As frmMain = Start()
        Dim b As Buildings = building("Elm Court")
        ' The three standard leases are saved straight to storage, and the available list is
        ' expected in this saving order.
        For Each name As String In {"One Year", "Two Year", "Commercial"}
            Call New LeaseMaster(name, "", 0, 1).save()
        Next
        Activate(main)
        Choose(main.lstBuildings, "Elm Court")
        Dialogs.Next(AddressOf standardLeases)
        Dialogs.Next(Sub(f)
                         Dim d As frmBuildingDocuments = f
                         Assert.That(Texts(d.lstAvailable), [Is].EqualTo({"One Year", "Two Year", "Commercial"}))
                         ' Trace of the moves: rows 0 and 2 are added, giving One Year and
                         ' Commercial. Then Two Year is added, giving three selected and none
                         ' available. Removing row 2 returns Two Year to available. Moving row 1
                         ' up gives Commercial, One Year.
                         d.lstAvailable.SetSelected(0, True)
                         d.lstAvailable.SetSelected(2, True)
                         d.btnAdd.PerformClick()
                         d.lstAvailable.ClearSelected()
                         d.lstAvailable.SetSelected(0, True)
                         d.btnAdd.PerformClick()
                         d.lstSelected.ClearSelected()
                         d.lstSelected.SetSelected(2, True)
                         d.btnRemove.PerformClick()
                         Assert.That(Texts(d.lstAvailable), [Is].EqualTo({"Two Year"}))
                         d.lstSelected.ClearSelected()
                         d.lstSelected.SetSelected(1, True)
                         d.btnUp.PerformClick()
                         Assert.That(Texts(d.lstSelected), [Is].EqualTo({"Commercial", "One Year"}))
                         ' Another window comes on top and goes, and the lists stay.
                         Deactivate(d)
                         Activate(d)
                         d.lstAvailable.ClearSelected()
                         d.lstAvailable.SetSelected(0, True)
                         d.btnAdd.PerformClick()
                         d.btnSave.PerformClick()
                     End Sub)
        main.cmdEditBuilding.PerformClick()
        Activate(main)
        Choose(main.lstBuildings, "Elm Court")
        Assert.That(Texts(main.lstBuildingDocuments), [Is].EqualTo({"Commercial", "One Year", "Two Year"}))

        Dialogs.Next(AddressOf standardLeases)
        Dialogs.Next(Sub(f)
                         Dim d As frmBuildingDocuments = f
                         d.lstSelected.ClearSelected()
                         d.lstSelected.SetSelected(0, True)
                         ' Moving the first entry down and then closing without saving leaves
                         ' unsaved changes behind.
                         d.btnDown.PerformClick()
                         d.btnClose.PerformClick()
                     End Sub)
        ' The question raised on close is answered Yes. The new order is kept, as the main
        ' window's list shows afterwards.
        Dialogs.Answer("Yes")
        main.cmdEditBuilding.PerformClick()
        Activate(main)
        Choose(main.lstBuildings, "Elm Court")
        Assert.That(Texts(main.lstBuildingDocuments), [Is].EqualTo({"One Year", "Two Year", "Commercial"}))
    End Sub
End Class
