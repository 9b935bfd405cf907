Imports System.IO

<TestFixture>
Public Class PrintTests
    Inherits ProgramTest

    Private Shared ReadOnly Pdf As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Personal), "PDF")

    ''' <summary>
    ''' The text of the PDFs printed after since, oldest first, once count of them have landed.
    ''' </summary>
    Protected Shared Function Printed(ByVal since As Date, ByVal count As Integer) As String()
        Dim files() As FileInfo = {}
        For i As Integer = 1 To 120
            If Directory.Exists(Pdf) Then files = New DirectoryInfo(Pdf).GetFiles("*.pdf").Where(Function(f) f.LastWriteTime >= since).OrderBy(Function(f) f.LastWriteTime).ToArray()
            If files.Length >= count Then Exit For
            Threading.Thread.Sleep(250)
        Next
        Threading.Thread.Sleep(1000)
        Return files.Select(Function(f) pdfText(f.FullName)).ToArray()
    End Function

    Private Shared Function pdfText(ByVal file As String) As String
        Dim info As New ProcessStartInfo("pdftotext", """" & file & """ -")
        info.UseShellExecute = False
        info.RedirectStandardOutput = True
        Using p As Process = Process.Start(info)
            Dim s As String = p.StandardOutput.ReadToEnd()
            p.WaitForExit()
            Return s
        End Using
    End Function

    Protected Function Document(ByVal type As String, ByVal name As String, ByVal rtf As String) As Integer
        Dim d As New Documents(type, name, name & " description", "")
        d.save()
        File.WriteAllText(Path.Combine(Data, name & ".rtf"), "{\rtf1\ansi{\fonttbl{\f0 Times New Roman;}}\f0 " & rtf & "}")
        convertText.convertFields(Path.Combine(Data, name & ".rtf"))
        Return d.getId
    End Function

    <Test>
    Public Sub PrintBuildingStandardLeaseWithRider()
        Dim main As frmMain = Start()
        Dim b As New Buildings("Elm Court", "1 Elm St", "", "Springfield", "IL", "62701", "", "", "", "Owner Co", "", "", "", "First Bank")
        b.save()
        Dim lease As Integer = Document("T", "Lease", "Lease for ^renter> in apartment ^apartment> of ^buildingName>, rent ^paidRent>.\par Signed ^renterName:2>")
        Dim rider As Integer = Document("R", "Pets", "Pet rider for ^apartment>, owner ^ownerName>")
        Dim master As New LeaseMaster("Two Year", "", lease, 1)
        master.save()
        Call New Leases(master.getId, 0, rider).insert()
        Call New BuildingLeases(b.getID, master.getId).save()
        Activate(main)
        Choose(main.lstBuildings, "Elm Court")
        Choose(main.lstBuildingDocuments, "Two Year")
        Dim since As Date = Now
        Dialogs.Next(Sub(f)
                         Dim t As frmTenant = f
                         t.txtName.Text = "Ann Smith"
                         t.txtSS.Text = "123-45-6789"
                         t.txtAddress1.Text = "5 Oak Ave"
                         t.txtCity.Text = "Springfield"
                         t.txtState.Text = "IL"
                         t.txtZip.Text = "62702"
                         t.cmdAdd.PerformClick()
                         For Each c As String In {"txtName:Bob Jones", "txtSS:987-65-4321", "txtAddress1:7 Pine Rd", "txtCity:Salem", "txtState:OR"}
                             t.tabRenter.TabPages(1).Controls(c.Split(":"c)(0)).Text = c.Split(":"c)(1)
                         Next
                         t.txtApartment.Text = "4B"
                         t.txtLegalRent.Text = "1200.00"
                         t.txtPaidRent.Text = "1150.00"
                         t.txtSecurity.Text = "1200.00"
                         t.cmdPrint.PerformClick()
                         t.cmdClose.PerformClick()
                     End Sub)
        Dialogs.Answer("OK")
        main.cmdPrint.PerformClick()
        Dim pages() As String = Printed(since, 2)
        Assert.That(pages.Length, [Is].EqualTo(2))
        StringAssert.Contains("Ann Smith", pages(0))
        StringAssert.Contains("5 Oak Ave", pages(0))
        StringAssert.Contains("4B", pages(0))
        StringAssert.Contains("Elm Court", pages(0))
        StringAssert.Contains("1,150.00", pages(0))
        StringAssert.Contains("Signed Bob Jones", pages(0))
        StringAssert.Contains("Pet rider for 4B, owner Owner Co", pages(1))
    End Sub
End Class
