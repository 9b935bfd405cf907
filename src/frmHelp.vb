''' <summary>
''' Shows the help page at helpUrl in the embedded browser.
''' </summary>
Public Class frmHelp

    Private Sub frmHelp_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        WebBrowser1.Navigate(helpUrl)

    End Sub
End Class
