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

    <Test>
    Public Sub AddBuildingFromMainWindow()
        Dim main As frmMain = Start()
        Dialogs.Next(Sub(f)
                         fill(f, "Elm Court", "1 Elm St", "Springfield", "IL")
                         Dialogs.Click(f, "SAVE")
                     End Sub)
        main.cmdAddBuilding.PerformClick()
        Activate(main)
        Assert.That(Texts(main.lstBuildings), [Is].EqualTo({"Elm Court"}))
        Dim b As Buildings = Buildings.load(CInt(main.lstBuildings.SelectedValue))
    End Sub
End Class
