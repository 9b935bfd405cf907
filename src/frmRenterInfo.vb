''' <summary>
''' Dialog that hands a renter count back through numOfRenter: the chosen number on OK, or -1 on
''' Cancel.
''' </summary>
Public Class frmRenterInfo

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK

        numOfRenter = Convert.ToInt32(RenterNumber.Value)

        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        ' -1 tells code reading numOfRenter afterwards that the dialog was cancelled.
        numOfRenter = -1

        Me.Close()
    End Sub

End Class
