''' <summary>
''' Lets the user pick which leases belong to one building, using a list of available leases and a
''' list of the building's chosen leases. Load fills both lists from LeaseMaster and BuildingLeases
''' for curBuildingId, which Load and save both read, so it has to be set before the form loads. Add
''' and Remove move entries between the two ArrayLists, and Up and Down reorder the chosen list.
''' Each of those edits sets the changed flag, which the Close button checks before offering to
''' save. Saving replaces the building's stored rows with one row for each chosen entry, in list
''' order.
''' </summary>
Public Class frmBuildingDocuments
    ''' <summary>
    ''' Backs lstAvailable. Each entry holds a lease name and Str of its id, and Str puts a leading
    ''' space before positive ids, so id comparisons in this form go through Val.
    ''' </summary>
    Dim leaseItems As New ArrayList
    Dim selectedItems As New ArrayList
    ''' <summary>
    ''' Set by Add, Remove, Up and Down; only btnClose reads it.
    ''' </summary>
    Dim changed As Boolean = False

    Public curBuildingId As Integer

    Private Sub frmBuildingDocuments_FormClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.FormClosed
        Me.leaseItems.Clear()
        selectedItems.Clear()
    End Sub

    Private Sub frmBuildingDocuments_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim leases As LeaseMaster() = LeaseMaster.load()
        Dim i As Short

        'Load Available Leases
        If Not IsNothing(leases) Then
            For i = 0 To leases.Length - 1
                ' For id 12 the ShortName is " 12", and save later passes that same string to
                ' BuildingLeases.
                leaseItems.Add(New clsLeaseItem(leases(i).getName(), Str(leases(i).getId())))
            Next
            Me.lstAvailable.DataSource = leaseItems
            Me.lstAvailable.DisplayMember = "LongName"
            Me.lstAvailable.ValueMember = "ShortName"
        End If

        'Load Leases
        Dim docs As BuildingLeases() = BuildingLeases.loadBySecondary(Me.curBuildingId)
        If Not IsNothing(docs) Then
            If (docs.Length > 0) Then
                Dim s As Short
                For s = 0 To docs.Length - 1
                    ' Each stored row is turned back into its LeaseMaster so the chosen list can
                    ' show the name; a row whose lease does not load is skipped entirely.
                    Dim l As LeaseMaster = LeaseMaster.load(Str(docs(s).getLeaseId()))
                    If Not IsNothing(l) Then
                        selectedItems.Add(New clsLeaseItem(l.getName(), Str(l.getId())))
                        'Remove from available
                        Dim j As Short
                        ' Finds the lease among the shown items, then removes the matching entry
                        ' from leaseItems itself. GoTo escape leaves both loops after the first
                        ' removal, so neither loop goes on over a list that has just shrunk.
                        For j = 0 To Me.lstAvailable.Items.Count - 1
                            Dim litem As clsLeaseItem = CType(Me.lstAvailable.Items(j), clsLeaseItem)
                            If Val(litem.ShortName) = l.getId Then
                                Dim ss As Short
                                For ss = 0 To leaseItems.Count - 1
                                    Dim li As clsLeaseItem = CType(leaseItems.Item(ss), clsLeaseItem)
                                    If Val(li.ShortName) = Val(litem.ShortName) Then
                                        leaseItems.RemoveAt(ss)
                                        GoTo escape
                                    End If
                                Next
                                Exit For
                            End If
                        Next
                    End If
escape:
                Next

                'See to refresh the datasource
                Me.lstAvailable.DataSource = Nothing
                Me.lstAvailable.Items.Clear()
                ' Mono binds a list again at the position it had before; Refresh brings that within the list.
                CType(BindingContext(leaseItems), CurrencyManager).Refresh()
                Me.lstAvailable.DataSource = leaseItems
                Me.lstAvailable.DisplayMember = "LongName"
                Me.lstAvailable.ValueMember = "ShortName"


                'Put Into Selection
                Me.lstSelected.DataSource = Me.selectedItems
                ' Any exception from setting the member names is ignored.
                Try
                    Me.lstSelected.DisplayMember = "LongName"
                    Me.lstSelected.ValueMember = "ShortName"
                Catch ex As Exception
                End Try
            End If
        End If
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        ' Each chosen entry is copied into selectedItems as a new clsLeaseItem, and the original
        ' is removed from leaseItems by reference. lstSelected stays unbound while the list
        ' changes and is rebound afterwards.
        Dim col As ListBox.SelectedObjectCollection = Me.lstAvailable.SelectedItems
        If Not IsNothing(col) Then
            Me.lstSelected.DataSource = Nothing
            Dim i As Short
            For i = 0 To col.Count - 1
                Dim item As clsLeaseItem = CType(col.Item(i), clsLeaseItem)
                selectedItems.Add(New clsLeaseItem(item.LongName, item.ShortName))
                leaseItems.Remove(col.Item(i))
            Next
            changed = True
        End If

        Me.lstSelected.DataSource = selectedItems
        Me.lstSelected.DisplayMember = "LongName"
        Me.lstSelected.ValueMember = "ShortName"
        Me.lstSelected.Refresh()

        ' This repeats Load's unbind, clear, refresh and rebind so that lstAvailable drops the
        ' moved entries.
        Me.lstAvailable.DataSource = Nothing
        Me.lstAvailable.Items.Clear()
        CType(BindingContext(leaseItems), CurrencyManager).Refresh()
        Me.lstAvailable.DataSource = leaseItems
        Me.lstAvailable.DisplayMember = "LongName"
        Me.lstAvailable.ValueMember = "ShortName"
        Me.lstAvailable.Refresh()
    End Sub

    Private Sub btnRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemove.Click
        ' Mirrors btnAdd: chosen entries are copied back to the end of leaseItems and removed from
        ' selectedItems by reference.
        Dim col As ListBox.SelectedObjectCollection = lstSelected.SelectedItems
        If Not IsNothing(col) Then
            Me.lstAvailable.DataSource = Nothing
            Dim i As Short
            For i = 0 To col.Count - 1
                Dim item As clsLeaseItem = CType(col.Item(i), clsLeaseItem)
                Me.leaseItems.Add(New clsLeaseItem(item.LongName, item.ShortName))
                selectedItems.Remove(col.Item(i))
            Next
            changed = True
        End If

        Me.lstSelected.DataSource = Nothing
        Me.lstSelected.Items.Clear()
        CType(BindingContext(selectedItems), CurrencyManager).Refresh()
        Me.lstSelected.DataSource = selectedItems
        Me.lstSelected.DisplayMember = "LongName"
        Me.lstSelected.ValueMember = "ShortName"
        Me.lstSelected.Refresh()

        ' lstAvailable was unbound before the loop, so this rebind shows the returned entries at
        ' the end of the list.
        Me.lstAvailable.DataSource = leaseItems
        Me.lstAvailable.DisplayMember = "LongName"
        Me.lstAvailable.ValueMember = "ShortName"
        Me.lstAvailable.Refresh()
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' The form closes and disposes even when save only showed its message and wrote nothing;
        ' the changed prompt is not shown on this path.
        save()
        Me.Close()
        Me.Dispose()

    End Sub
    Private Sub save()
        ' With curBuildingId 0 or less, nothing is deleted or written.
        If Me.curBuildingId > 0 Then
            ' Every stored row for the building is deleted before any new row is written. The rows
            ' are then rebuilt from lstSelected in displayed order, so the Up and Down order
            ' decides the insert order.
            Dim docs As BuildingLeases() = BuildingLeases.loadBySecondary(Me.curBuildingId)

            Dim i As Short
            If Not IsNothing(docs) Then
                If docs.Length > 0 Then
                    For i = 0 To docs.Length - 1
                        docs(i).delete()
                    Next
                End If
            End If

            If lstSelected.Items.Count > 0 Then
                For i = 0 To Me.lstSelected.Items.Count - 1
                    Dim item As clsLeaseItem = CType(Me.lstSelected.Items.Item(i), clsLeaseItem)
                    ' item.ShortName is the Str form of the id, for example " 12".
                    Dim d As New BuildingLeases(Me.curBuildingId, item.ShortName)
                    d.save()
                Next
            End If

        Else
            MsgBox("Could not save record")
            Exit Sub
        End If
    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        If changed Then
            ' Yes saves and then closes, and No closes without saving. Cancel returns with the
            ' form still open and changed still set.
            Select Case MsgBox("Changes have been made. Save them?", MsgBoxStyle.YesNoCancel)
                Case MsgBoxResult.Yes
                    save()
                Case MsgBoxResult.No

                Case MsgBoxResult.Cancel
                    Exit Sub
            End Select
        End If

        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub btnUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUp.Click
        If IsNothing(selectedItems) Then
            Exit Sub
        Else
            If selectedItems.Count = 0 Then
                Exit Sub
            End If
        End If
        ' Exactly one entry must be selected.
        If Me.lstSelected.SelectedItems.Count = 0 Or Me.lstSelected.SelectedItems.Count > 1 Then
            Exit Sub
        End If

        Dim index As Short = Me.lstSelected.SelectedIndex

        If index = 0 Then
            Exit Sub
        End If

        Dim i As Short
        ' The swaps run down to index 1, carrying the selected entry all the way to the top. For
        ' [A,B,C,D] with C at index 2, the steps give [A,C,B,D] and then [C,A,B,D].
        For i = index To 1 Step -1
            Dim dTemp As clsLeaseItem = CType(selectedItems.Item(i), clsLeaseItem)
            selectedItems.Item(i) = selectedItems.Item(i - 1)
            selectedItems.Item(i - 1) = dTemp
        Next
        changed = True

        ' Clearing and resetting DataSource makes the list re-read the reordered ArrayList.
        Me.lstSelected.DataSource = Nothing
        Me.lstSelected.DataSource = Me.selectedItems
        Me.lstSelected.DisplayMember = "LongName"
        Me.lstSelected.ValueMember = "ShortName"

    End Sub


    Private Sub btnDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDown.Click
        If IsNothing(selectedItems) Then
            Exit Sub
        Else
            If selectedItems.Count = 0 Then
                Exit Sub
            End If
        End If
        If Me.lstSelected.SelectedItems.Count = 0 Or Me.lstSelected.SelectedItems.Count > 1 Then
            Exit Sub
        End If

        Dim index As Short = Me.lstSelected.SelectedIndex

        ' The last entry cannot move further down, so this is a no-op.
        If index = Me.selectedItems.Count - 1 Then
            Exit Sub
        End If

        Dim i As Short
        ' The swaps run up to Count-2, carrying the selected entry to the bottom. For [A,B,C,D]
        ' with B at index 1, the steps give [A,C,B,D] and then [A,C,D,B].
        For i = index To Me.selectedItems.Count - 2
            Dim dTemp As clsLeaseItem = CType(selectedItems.Item(i + 1), clsLeaseItem)
            selectedItems.Item(i + 1) = selectedItems.Item(i)
            selectedItems.Item(i) = dTemp
        Next
        changed = True

        Me.lstSelected.DataSource = Nothing
        Me.lstSelected.DataSource = Me.selectedItems
        Me.lstSelected.DisplayMember = "LongName"
        Me.lstSelected.ValueMember = "ShortName"

    End Sub


End Class
