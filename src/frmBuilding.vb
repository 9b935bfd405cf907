''' <summary>
''' Adds a building (id 0) or edits the building whose ID is in id. The caller sets id before
''' showing the form.
''' </summary>
Public Class frmBuilding
    ''' <summary>
    ''' 0 means a new building; any value above 0 is an existing building's ID.
    ''' </summary>
    Public id As Integer

    Private Sub frmBuilding_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Standard leases belong to a saved building, so a new one gets them after it is saved.
        cmdLeases.Enabled = id > 0
        ' Anything not above 0, negative values included, opens as a new building.
        If id > 0 Then
            Dim b As Buildings = Buildings.load(id)
            txtName.Text = b.getName
            txtAddress1.Text = b.getAddress1
            txtAddress2.Text = b.getAddress2
            txtCity.Text = b.getCity
            txtState.Text = b.getState
            txtZip.Text = b.getZip
            txtTelephone.Text = b.getTelephone
            txtFax.Text = b.getFax
            txtContact.Text = b.getContact
            txtOwnerName.Text = b.getOwnerName
            txtOwnerAddress1.Text = b.getOwnerAddress1
            txtOwnerAddress2.Text = b.getOwnerAddress2
            txtOwnerAddress3.Text = b.getOwnerAddress3
            txtOwnerBank.Text = b.getOwnerBank
            Me.Text = "Building: " & b.getName
        Else
            Me.Text = "New Building"
        End If
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Dim b As Buildings
        ' Edits reload the record rather than keep the copy from Load, then overwrite every field
        ' from the boxes.
        If id > 0 Then
            b = Buildings.load(id)
            b.setName(txtName.Text)
            b.setAddress1(txtAddress1.Text)
            b.setAddress2(txtAddress2.Text)
            b.setCity(txtCity.Text)
            b.setState(txtState.Text)
            b.setZip(txtZip.Text)
            b.setTelephone(txtTelephone.Text)
            b.setFax(txtFax.Text)
            b.setContact(txtContact.Text)
            b.setOwnerName(txtOwnerName.Text)
            b.setOwnerAddress1(txtOwnerAddress1.Text)
            b.setOwnerAddress2(txtOwnerAddress2.Text)
            b.setOwnerAddress3(txtOwnerAddress3.Text)
            b.setOwnerBank(txtOwnerBank.Text)
        Else
            b = New Buildings(txtName.Text, txtAddress1.Text, txtAddress2.Text, txtCity.Text, txtState.Text, txtZip.Text, txtTelephone.Text, txtFax.Text, txtContact.Text, txtOwnerName.Text, txtOwnerAddress1.Text, txtOwnerAddress2.Text, txtOwnerAddress3.Text, txtOwnerBank.Text)
            ' The constructor has shown its message for a missing required field.
            If Not b.getCreated Then
                Exit Sub
            End If
        End If
        ' On failure the form stays open, so the entries are not lost.
        If Not b.save() Then
            MsgBox("Could not save record")
            Exit Sub
        End If
        ' id is not updated after a new building is saved; the form just closes.
        Me.Close()
    End Sub

    Private Sub cmdLeases_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLeases.Click
        ' The button is enabled only when id is above 0, so the documents form always gets a saved
        ' building.
        frmBuildingDocuments.curBuildingId = id
        frmBuildingDocuments.ShowDialog()
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub frmBuilding_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' The form is disposed once closed, so it is not shown again; a new instance needs id set
        ' again before it opens.
        Me.Dispose()
    End Sub
End Class
