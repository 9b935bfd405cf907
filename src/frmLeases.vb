Public Class frmLeases

    Dim leaseItems As New ArrayList
    Dim selectedItems As New ArrayList
    Dim templateItems As New ArrayList
    Dim leaseMstr As LeaseMaster
    Dim changed As Boolean = False

    Public curLeaseId As Integer

    Private Sub frmLeases_FormClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FormClosed
        leaseItems.Clear()
        selectedItems.Clear()
        templateItems.Clear()
    End Sub

    Private Sub frmLeases_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        '   Get the list of lease templates and put their names and Ids into the lease listbox.
        '
        Dim templates() As Documents = Documents.loadTemplates
        If Not IsNothing(templates) Then
            Dim x As Short
            For x = 0 To templates.Length - 1
                ' ShortName holds Str(id), which puts a leading space before non-negative numbers
                ' (42 gives " 42"). That is why ids are compared and read back through Val.
                templateItems.Add(New clsLeaseItem(templates(x).getName, Str(templates(x).getId)))
            Next
            Try
                lstLease.DataSource = templateItems
                lstLease.DisplayMember = "LongName"
                lstLease.ValueMember = "ShortName"
                ' Binding selects the first item, so the index is reset to leave no template
                ' chosen for a new lease.
                lstLease.SelectedIndex = -1
            Catch
            End Try
        End If

        '   Get the list of all the available riders that can be added to the lease and put
        '   them into the available listbox.
        '
        Dim riders() As Documents = Documents.loadRiders
        If Not IsNothing(riders) Then
            Dim x As Short
            For x = 0 To riders.Length - 1
                leaseItems.Add(New clsLeaseItem(riders(x).getName, Str(riders(x).getId)))
            Next
            Try
                lstAvailable.DataSource = leaseItems
                lstAvailable.DisplayMember = "LongName"
                lstAvailable.ValueMember = "ShortName"
            Catch
            End Try
        End If

        ' A curLeaseId of zero or less means a new lease, so nothing is loaded. The caller sets it
        ' before showing the form.
        If curLeaseId > 0 Then
            leaseMstr = LeaseMaster.load(curLeaseId)
            If Not IsNothing(leaseMstr) Then
                txtName.Text = leaseMstr.getName
                txtDescription.Text = leaseMstr.getDescription

                Dim leaseList() As Leases = Leases.load(curLeaseId)
                '
                ' Set the lease listbox to show the template that was
                ' used for the selected lease.
                '
                Dim x1, item1 As Short
                For x1 = 0 To lstLease.Items.Count - 1
                    Dim l2 As clsLeaseItem = CType(lstLease.Items(x1), clsLeaseItem)
                    ' The saved template id picks the matching entry. If no entry matches, the box
                    ' keeps no selection.
                    If Val(l2.ShortName) = leaseMstr.getTemplateId Then
                        lstLease.SelectedIndex = x1 ' (selects one item in lstLease.SelectedItem list)
                        Exit For
                    End If
                Next
                '
                '   Show the riders that have been assigned to the lease.
                '
                If Not IsNothing(leaseList) Then
                    If leaseList.Length > 0 Then
                        ' Loop through all of the related ids in the first part of the join.
                        '
                        For item1 = 0 To leaseList.Length - 1
                            Dim doc As Documents = Documents.load(Str(leaseList(item1).getDocumentId))
                            If Not IsNothing(doc) Then
                                selectedItems.Add(New clsLeaseItem(doc.getName, Str(leaseList(item1).getDocumentId)))
                                '             Remove item from available riders list.
                                Dim l1 As Short
                                ' The rider is removed from leaseItems, not from lstAvailable,
                                ' because the box's items cannot be changed while it is bound. The
                                ' box is rebound to the shortened list after the loop.
                                For l1 = 0 To lstAvailable.Items.Count - 1
                                    Dim lst As clsLeaseItem = CType(lstAvailable.Items(l1), clsLeaseItem)
                                    If Val(lst.ShortName) = doc.getId Then
                                        Dim l2 As Short
                                        For l2 = 0 To leaseItems.Count - 1
                                            Dim l As clsLeaseItem = CType(leaseItems(l2), clsLeaseItem)
                                            If Val(l.ShortName) = Val(lst.ShortName) Then
                                                leaseItems.RemoveAt(l2) 'remove RID from available riders list
                                                Exit For
                                            End If
                                        Next
                                        Exit For
                                    End If
                                Next
                            End If
                        Next
                        ' A bound list box cannot have its Items changed, so DataSource is cleared
                        ' before Items.Clear. Rebinding is also what makes the box show the edited
                        ' ArrayList, since an ArrayList raises no change events.
                        lstAvailable.DataSource = Nothing
                        lstAvailable.Items.Clear()
                        ' Mono binds a list again at the position it had before; Refresh brings that within the list.
                        CType(BindingContext(leaseItems), CurrencyManager).Refresh()
                        lstAvailable.DataSource = leaseItems
                        lstAvailable.DisplayMember = "LongName"
                        lstAvailable.ValueMember = "ShortName"

                        lstSelected.DataSource = selectedItems
                        lstSelected.DisplayMember = "LongName"
                        lstSelected.ValueMember = "ShortName"
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub btnAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim selIndexCollection As ListBox.SelectedObjectCollection = lstAvailable.SelectedItems
        If Not IsNothing(selIndexCollection) Then
            ' lstSelected is unbound while selectedItems grows and is rebound below, so the box
            ' shows the new entries.
            lstSelected.DataSource = Nothing

            Dim lp As Short
            For lp = 0 To selIndexCollection.Count - 1   ' no of selected items
                Dim k As clsLeaseItem = CType(selIndexCollection(lp), clsLeaseItem)
                ' A new item is put in the selected list, and the original object is removed from
                ' leaseItems by reference.
                selectedItems.Add(New clsLeaseItem(k.LongName, k.ShortName))
                leaseItems.Remove(selIndexCollection(lp))   ' remove items from source list

            Next lp
            changed = True
        End If
        lstSelected.DataSource = selectedItems
        lstSelected.DisplayMember = "LongName"
        lstSelected.ValueMember = "ShortName"
        lstSelected.Refresh()

        lstAvailable.DataSource = Nothing
        lstAvailable.Items.Clear()
        CType(BindingContext(leaseItems), CurrencyManager).Refresh()
        lstAvailable.DataSource = leaseItems
        lstAvailable.DisplayMember = "LongName"
        lstAvailable.ValueMember = "ShortName"
        lstAvailable.Refresh()
    End Sub

    Private Sub btnRemove_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRemove.Click
        Dim selIndexCollection As ListBox.SelectedObjectCollection = lstSelected.SelectedItems
        If Not IsNothing(selIndexCollection) Then

            lstAvailable.DataSource = Nothing

            Dim lp As Short

            For lp = 0 To selIndexCollection.Count - 1
                Dim k As clsLeaseItem = CType(selIndexCollection(lp), clsLeaseItem)
                leaseItems.Add(New clsLeaseItem(k.LongName, k.ShortName))     '   add removed items
                selectedItems.Remove(selIndexCollection(lp))              '   remove removed items from selected list
            Next lp
            changed = True
        End If
        lstSelected.DataSource = Nothing
        lstSelected.Items.Clear()
        CType(BindingContext(selectedItems), CurrencyManager).Refresh()
        lstSelected.DataSource = selectedItems
        lstSelected.DisplayMember = "LongName"
        lstSelected.ValueMember = "ShortName"
        lstSelected.Refresh()

        lstAvailable.DataSource = leaseItems
        lstAvailable.DisplayMember = "LongName"
        lstAvailable.ValueMember = "ShortName"
        lstAvailable.Refresh()
    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' A failed save shows its own message and keeps the form open with the user's edits.
        If Not save() Then Exit Sub
        Close()
        Dispose()
    End Sub
    Private Function save() As Boolean
        Dim templateId As Integer = 0
        ' With no template chosen, the lease is saved with template id 0.
        If lstLease.SelectedIndex > -1 Then
            Dim v As clsLeaseItem = CType(lstLease.SelectedItem, clsLeaseItem)
            templateId = CInt(Val(v.ShortName))
        End If
        ' On an edit, the existing rider rows for this lease are deleted once the master record is
        ' saved. The loop below inserts the whole selected list again, so the list must hold every
        ' rider, not just new ones.
        If Me.curLeaseId > 0 Then
            leaseMstr.setName(txtName.Text)
            leaseMstr.setDescription(txtDescription.Text)
            leaseMstr.setTemplateId(templateId)
        Else
            leaseMstr = New LeaseMaster(txtName.Text, txtDescription.Text, templateId, 1)
            ' LeaseMaster has refused the name and said why: nothing is saved.
            If IsNothing(leaseMstr.getName) Then
                Exit Function
            End If
        End If
        If leaseMstr.save Then
            '
            '   Load the lease master record based on the generated ID except if 
            '   it's an edit which then it will auto set the object id.
            '
            leaseMstr = Nothing
            If Me.curLeaseId > 0 Then
                leaseMstr = LeaseMaster.load(Me.curLeaseId)
                Dim leaseObj As New Leases(curLeaseId, 0, 0)
                If Not IsNothing(leaseObj) Then
                    leaseObj.delete()
                End If
            Else
                ' A new record's id is found by its name, so this relies on txtName identifying a
                ' single lease master.
                leaseMstr = LeaseMaster.loadByName(txtName.Text)
            End If
            If Me.lstSelected.Items.Count > 0 Then
                Dim seq As Short = 0
                Dim x As Short
                ' Riders are written in list order with seq 0, 1, 2 and so on. The order shown in
                ' lstSelected is the order saved.
                For x = 0 To Me.lstSelected.Items.Count - 1
                    Dim item As clsLeaseItem = CType(lstSelected.Items(x), clsLeaseItem)
                    '
                    '   Save the lease record.
                    '
                    Dim leaseObj As New Leases(leaseMstr.getId, seq, CType(item.ShortName, Integer))
                    leaseObj.insert()
                    seq += 1
                Next
            End If
        Else
            MsgBox("Could not save record")
            Exit Function
        End If
        Return True
    End Function
    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        If changed Then
            Select Case MsgBox("Changes have been made. Save them?", MsgBoxStyle.YesNoCancel)
                Case MsgBoxResult.Yes
                    If Not save() Then Exit Sub
                Case MsgBoxResult.Cancel
                    Exit Sub
            End Select
        End If
        Close()
        Dispose()
    End Sub

    Private Sub btnUp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUp.Click
        If IsNothing(selectedItems) Then
            Exit Sub
        End If
        If selectedItems.Count = 0 Then
            Exit Sub
        End If
        ' A move needs exactly one selected rider. No selection and a multi-selection are both
        ' ignored.
        If lstSelected.SelectedItems.Count = 0 Or lstSelected.SelectedItems.Count > 1 Then
            Exit Sub           ' only allow one to be moved at a time
        End If
        ' lstSelected is bound to selectedItems, so its SelectedIndex is also the index into
        ' selectedItems.
        Dim x As Short = lstSelected.SelectedIndex
        If x = 0 Then
            Exit Sub        ' already top of list
        End If
        Dim y As Short
        ' The chosen rider swaps with the one above it, so it moves one place up, as Down moves it
        ' one place down.
        For y = x To x
            Dim item1 As clsLeaseItem = CType(selectedItems.Item(y), clsLeaseItem)   'store
            selectedItems.Item(y) = selectedItems.Item(y - 1)
            selectedItems.Item(y - 1) = item1
        Next
        lstSelected.DataSource = Nothing
        lstSelected.DataSource = selectedItems
        lstSelected.DisplayMember = "LongName"
        lstSelected.ValueMember = "ShortName"
        changed = True
    End Sub

    Private Sub btnDown_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDown.Click
        If IsNothing(selectedItems) Then
            Exit Sub
        End If
        If selectedItems.Count = 0 Then
            Exit Sub
        End If
        If lstSelected.SelectedItems.Count = 0 Or lstSelected.SelectedItems.Count > 1 Then
            Exit Sub           ' only allow one to be moved at a time
        End If
        Dim x As Short = lstSelected.SelectedIndex
        ' Count - 1 is the last index. Swapping with x + 1 there would run past the end.
        If x = selectedItems.Count - 1 Then
            Exit Sub        ' already bottom of list
        End If
        Dim item1 As clsLeaseItem = CType(selectedItems.Item(x + 1), clsLeaseItem)   'store
        selectedItems.Item(x + 1) = selectedItems.Item(x)
        selectedItems.Item(x) = item1
        changed = True
        lstSelected.DataSource = Nothing
        lstSelected.DataSource = selectedItems
        lstSelected.DisplayMember = "LongName"
        lstSelected.ValueMember = "ShortName"
    End Sub

    Private Sub cmdCopies_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCopies.Click
        If changed Then
            MsgBox("Changes have not been saved.  You must save changes first.")
            Exit Sub
        Else
            ' For a lease not yet saved, curLeaseId is still 0 when passed on.
            frmCopies.leaseId = Me.curLeaseId
            frmCopies.ShowDialog()
        End If
    End Sub
End Class
