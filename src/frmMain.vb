' Runs the main lease window: it lists buildings, their building documents, lease templates and
' riders, and turns the user's choice into shared print settings. It also works as a renter
' document selector when the PRINT button reads CONTINUE, reusing the same lists and exiting
' without opening the renter window. On every activation the lists are rebuilt from storage, so
' changes made in the building, document or renter dialogs appear as soon as those dialogs close.
' cmdPrint_Click writes the ids, documents, riders and copy counts into module-level variables
' before the renter window opens or the selector closes. The data-location menu switches the
' database connection and records the folder in the current user's registry.
Imports Microsoft.Win32

Public Class frmMain


#Region "Variables"
    ''' <summary>
    ''' Backing lists for the data-bound list boxes; each holds clsLeaseItem rows whose ShortName
    ''' carries an id as text and whose LongName is shown.
    ''' </summary>
    Private bldItems As New ArrayList()
    Private bldDocs As New ArrayList()
    Private templateItems As New ArrayList()
    Private riderItems As New ArrayList()
#End Region
#Region "Events"
    Private Sub itmLeasesEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        frmEdit.ShowDialog()
    End Sub
    ''' <summary>
    ''' Main.main runs before anything else; any failure there ends the process with exit code 1
    ''' before the window is shown.
    ''' </summary>
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Try
            Main.main()
            ' The title shows the data folder in use; SetDataLocation rewrites it the same way
            ' after a switch.
            Me.Text = "DORLELIA Lease Maker - DataLocation=<" & datPath & ">"
            hlpMain.HelpNamespace = appath & "\help\default.htm"
            hlpMain.SetHelpNavigator(Me, HelpNavigator.TableOfContents)
        Catch ex As Exception
            MsgBox("frmMain.Load (call main.main): " & ex.Message)
            ' No message loop runs yet for Application.Exit to end.
            Environment.Exit(1)
        End Try
    End Sub

    Private Sub itmDocuments_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles itmDocuments.Click
        frmDocuments.ShowDialog()

    End Sub

    ''' <summary>
    ''' Rebuilds all three source lists from storage on each activation and clears every selection.
    ''' In selector mode it then reapplies the renter's saved choices through renterRetrieve.
    ''' </summary>
    Private Sub frmMain_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Dim b() As Buildings = Buildings.load
        Dim docs() As Documents
        Dim i As Short
        ' DataSource is released before Items.Clear because WinForms refuses to change Items while
        ' a list is bound.
        lstBuildings.DataSource = Nothing
        lstBuildings.Items.Clear()
        bldItems.Clear()
        If Not IsNothing(b) AndAlso b.Length > 0 Then
            ' The Short counter limits each list to 32767 items; more than that makes the loop
            ' throw.
            For i = 0 To b.Length - 1
                ' Str adds a leading space for non-negative numbers, so building 5 is stored as "
                ' 5"; Val and the implicit Integer conversion used when reading it back both
                ' accept that space.
                bldItems.Add(New clsLeaseItem(b(i).getName, Str(b(i).getID)))
            Next
            ' Mono binds a list again at the position it had before; Refresh brings that within the list.
            CType(BindingContext(bldItems), CurrencyManager).Refresh()
            lstBuildings.DataSource = bldItems
            lstBuildings.DisplayMember = "LongName"
            lstBuildings.ValueMember = "ShortName"
        End If
        ' Template rows keep getId as returned, with no Str conversion, unlike building rows.
        docs = Documents.loadTemplates
        lstLeases.DataSource = Nothing
        lstLeases.Items.Clear()
        templateItems.Clear()
        If Not IsNothing(docs) AndAlso docs.Length > 0 Then
            For i = 0 To docs.Length - 1
                templateItems.Add(New clsLeaseItem(docs(i).getName, docs(i).getId))
            Next
            CType(BindingContext(templateItems), CurrencyManager).Refresh()
            lstLeases.DataSource = templateItems
            lstLeases.DisplayMember = "LongName"
            lstLeases.ValueMember = "ShortName"
        End If
        docs = Documents.loadRiders
        lstRiders.DataSource = Nothing
        lstRiders.Items.Clear()
        riderItems.Clear()
        If Not IsNothing(docs) AndAlso docs.Length > 0 Then
            For i = 0 To docs.Length - 1
                riderItems.Add(New clsLeaseItem(docs(i).getName, docs(i).getId))
            Next
            CType(BindingContext(riderItems), CurrencyManager).Refresh()
            lstRiders.DataSource = riderItems
            lstRiders.DisplayMember = "LongName"
            lstRiders.ValueMember = "ShortName"
        End If

        ' Selections are cleared after binding, which would otherwise leave the first row
        ' selected.
        lstBuildings.SelectedIndex = -1
        lstBuildingDocuments.SelectedIndex = -1
        lstLeases.SelectedIndex = -1
        lstRiders.SelectedIndex = -1

        ' Selection is restored only after the lists are rebuilt, because renterRetrieve finds
        ' rows by their ids.
        If cmdPrint.Text = "CONTINUE" Then
            renterRetrieve(sender, e)
        End If
        lstBuildings.Focus()

    End Sub

    ' Mono raises no Activated when a dialog over this window closes; it enables the window again.
    ' The rebuild is posted, so that it follows what the closing dialog's caller does next.
    Private Sub frmMain_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.EnabledChanged
        ' BeginInvoke needs a window handle; the posted call checks IsDisposed because
        ' cmdClose_Click may dispose the form before the call runs.
        If Enabled And IsHandleCreated Then
            BeginInvoke(New MethodInvoker(Sub()
                                              If Not IsDisposed Then frmMain_Activated(sender, e)
                                          End Sub))
        End If
    End Sub

    ''' <summary>
    ''' Saves the window's placement before closing; frmMain_Load reads a rectangle back through
    ''' getForm.
    ''' </summary>
    Private Sub frmMain_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        saveForm(Me)
        ' A selector window's connection, opened anew by its Main.main, is the one the main window
        ' goes on using, so it stays open.
        If cmdPrint.Text = "CONTINUE" Then
            Exit Sub
        End If
        Try
            CN.Close()
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' In selector mode a missing printClass means there is nothing to preselect, so the form
    ''' disposes itself instead of showing.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If cmdPrint.Text = "CONTINUE" Then
            If IsNothing(printClass) Then
                MsgBox("No renter information available")
                Me.Dispose()
                Exit Sub
            End If
            Me.Text = "Renter Document Selector"
        End If
        Try
            ' The fixed size applies first and is then replaced by the rectangle from getForm a
            ' few steps later.
            Me.Width = 954
            Me.Height = 613
        Catch ex As Exception
            MsgBox("frmMain.Load (size): " & ex.Message)
        End Try
        Me.Text = Me.Text & " [V " & Version & "]"
        Dim r As Rectangle = getForm(Me)
        ' Mono centres a CenterScreen form after Load, over the place set here.
        Me.StartPosition = FormStartPosition.Manual
        Me.Location = New Point(r.Left, r.Top)
        Me.Size = New Size(r.Width, r.Height)
        ' A printLeaseId of -1 means no building document is chosen; renterRetrieve and
        ' cmdPrint_Click use that value to tell the two cases apart.
        printLeaseId = -1
    End Sub

    ''' <summary>
    ''' Restores a renter's earlier choices from printClass, in order: building, then its documents,
    ''' then either one building document or a template plus its riders. Ids with no matching row
    ''' are skipped, and the list keeps no selection.
    ''' </summary>
    Private Sub renterRetrieve(ByVal sender As Object, ByVal e As System.EventArgs)
        printBuildingId = printClass.getBuildingId
        printDocId = printClass.getPrintDocId
        printLeaseId = printClass.getLeaseId
        riders = printClass.getRiders
        For i As Integer = 0 To lstBuildings.Items.Count - 1
            Dim bldItem As clsLeaseItem = CType(lstBuildings.Items(i), clsLeaseItem)
            If Val(bldItem.ShortName) = printBuildingId Then
                lstBuildings.SelectedIndex = i
                Exit For
            End If
        Next
        ' Setting SelectedIndex in code raises no Click, so the handler is called directly to fill
        ' lstBuildingDocuments before a row in it is searched for.
        lstBuildings_Click(sender, e)
        ' printLeaseId holds a building-document row id, the same value cmdPrint_Click stores from
        ' that list.
        If printLeaseId > -1 Then
            For i As Integer = 0 To lstBuildingDocuments.Items.Count - 1
                Dim docItem As clsLeaseItem = CType(lstBuildingDocuments.Items(i), clsLeaseItem)
                If Val(docItem.ShortName) = printLeaseId Then
                    lstBuildingDocuments.SelectedIndex = i
                    Exit For
                End If
            Next
        Else
            For i As Integer = 0 To lstLeases.Items.Count - 1
                Dim leaseItem As clsLeaseItem = CType(lstLeases.Items(i), clsLeaseItem)
                If Val(leaseItem.ShortName) = printDocId Then
                    lstLeases.SelectedIndex = i
                    Exit For
                End If
            Next
            ' Each saved rider id is checked against every rider row; errors while checking are
            ' swallowed, so the earlier selections still stand.
            Try
                If Not IsNothing(riders) Then
                    For i As Integer = 0 To riders.Length - 1
                        For k As Integer = 0 To lstRiders.Items.Count - 1
                            Dim riderItem As clsLeaseItem = CType(lstRiders.Items(k), clsLeaseItem)
                            If Val(riderItem.ShortName) = riders(i) Then
                                lstRiders.SetItemChecked(k, True)
                                Exit For
                            End If
                        Next
                    Next
                End If
            Catch
            End Try
        End If
    End Sub

    Private Sub cmdAddBuilding_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddBuilding.Click
        ' id 0 is passed instead of a selected building's id; cmdEditBuilding_Click passes the
        ' selected id.
        frmBuilding.id = 0
        frmBuilding.ShowDialog()
    End Sub

    Private Sub cmdEditBuilding_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEditBuilding.Click
        Dim a As Integer = lstBuildings.SelectedIndex
        If a >= 0 Then
            frmBuilding.id = Val(lstBuildings.SelectedValue)
            frmBuilding.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Fills lstBuildingDocuments for the selected building. With no selection SelectedValue
    ''' converts to 0, and the previous documents are left in place.
    ''' </summary>
    Private Sub lstBuildings_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstBuildings.Click
        Dim selectedId As Integer = lstBuildings.SelectedValue
        If selectedId > 0 Then
            bldDocs.Clear()
            lstBuildingDocuments.DataSource = Nothing
            lstBuildingDocuments.Items.Clear()
            Dim bl As BuildingLeases() = BuildingLeases.loadBySecondary(selectedId)
            If Not IsNothing(bl) Then
                For i As Short = 0 To bl.Length - 1
                    Dim ld As LeaseMaster = LeaseMaster.load(bl(i).getLeaseId)
                    ' A missing lease still yields a row, labelled "<NOT FOUND>", so every
                    ' building lease keeps a row that carries its own id.
                    Dim name As String = If(IsNothing(ld), "<NOT FOUND>", ld.getName)
                    bldDocs.Add(New clsLeaseItem(name, bl(i).getId))

                Next
                Try
                    ' Binding failures are swallowed, which leaves the list unbound and empty.
                    CType(BindingContext(bldDocs), CurrencyManager).Refresh()
                    lstBuildingDocuments.DataSource = bldDocs
                    lstBuildingDocuments.DisplayMember = "LongName"
                    lstBuildingDocuments.ValueMember = "ShortName"
                Catch ex As Exception
                End Try

            End If
        End If

    End Sub

    Private Sub lstBuildings_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstBuildings.DoubleClick
        cmdEditBuilding_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Choosing a building document clears the lease template, and lstLeases_Click does the
    ''' reverse, so at most one of the two is selected when PRINT is pressed.
    ''' </summary>
    Private Sub lstBuildingDocuments_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstBuildingDocuments.Click
        lstLeases.SelectedIndex = -1
        lstLeases.SelectedIndex = -1 ' Mono: the first -1 only moves a data-bound selection to row 0
    End Sub

    Private Sub lstLeases_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstLeases.Click
        lstBuildingDocuments.SelectedIndex = -1
        lstBuildingDocuments.SelectedIndex = -1 ' Mono: the first -1 only moves a data-bound selection to row 0
    End Sub

    ''' <summary>
    ''' Turns the current selection into the shared print settings. copies(0) is the main document's
    ''' count and copies(k+1) the count for printRiders(k); riders(k) holds that rider's id.
    ''' </summary>
    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click
        ' SelectedValue is the ShortName text, so " 5" becomes 5 and no selection becomes 0.
        printBuildingId = lstBuildings.SelectedValue
        If printBuildingId < 1 Then
            MsgBox("No building selected")
            Exit Sub
        End If
        printBuilding = Buildings.load(printBuildingId)
        If IsNothing(printBuilding) Then
            MsgBox("Cannot load building data.")
            Exit Sub
        End If
        Dim selectedBuildingLease As clsLeaseItem = CType(lstBuildingDocuments.SelectedItem, clsLeaseItem)
        Dim selectedLease As clsLeaseItem = CType(lstLeases.SelectedItem, clsLeaseItem)
        ' A building document takes precedence; the template is used only when no building
        ' document is selected.
        If IsNothing(selectedBuildingLease) And IsNothing(selectedLease) Then
            MsgBox("Either a Building Document or a Lease must be selected")
            Exit Sub
        End If
        ' Each PRINT starts from no riders; only those of this lease and the checked ones are added.
        riders = Nothing
        printRiders = Nothing
        If Not IsNothing(selectedBuildingLease) Then
            printLeaseId = Val(selectedBuildingLease.ShortName)
            Dim bl As BuildingLeases = BuildingLeases.loadByPK(selectedBuildingLease.ShortName)
            Dim leaseId As Integer = bl.getLeaseId
            Dim l As LeaseMaster = LeaseMaster.load(leaseId)
            If IsNothing(l) Then
                MsgBox("Cannot load lease data.")
                Exit Sub
            End If
            printDocId = l.getTemplateId
            ' Starts with two slots; each rider then grows the array by one with Preserve.
            ReDim copies(1)
            copies(0) = l.getCopies
            printDocument = Documents.load(l.getTemplateId)
            Dim leased As Leases() = Leases.load(l.getId)
            Dim i As Integer
            If Not IsNothing(leased) AndAlso leased.Length > 0 Then
                ReDim printRiders(leased.Length - 1)
                ReDim riders(leased.Length - 1)
                For i = 0 To leased.Length - 1
                    ReDim Preserve copies(i + 1)
                    copies(i + 1) = leased(i).getCopies
                    riders(i) = leased(i).getDocumentId
                    printRiders(i) = Documents.load(leased(i).getDocumentId)
                Next
            End If
            ' After the loop i equals leased.Length, or 0 when there are no lease riders, so
            ' checked riders are appended after them. Example: 2 lease riders and 3 checked give
            ' printRiders(0..4), with checked ones at 2..4 and copies(3..5) = 1.
            Dim rc As Integer = i

            If lstRiders.CheckedItems.Count > 0 Then
                ReDim Preserve printRiders(lstRiders.CheckedItems.Count - 1 _
                + rc)
                ReDim Preserve riders(lstRiders.CheckedItems.Count - 1 _
                + rc)
                For i = 0 To lstRiders.CheckedItems.Count - 1
                    ReDim Preserve copies(i + rc + 1)
                    copies(i + rc + 1) = 1
                    Dim d As clsLeaseItem = CType(lstRiders.CheckedItems.Item(i), clsLeaseItem)
                    printRiders(i + rc) = Documents.load(d.ShortName)
                    riders(i + rc) = Val(d.ShortName)
                Next
            End If
        Else
            ' A template printed on its own has one copy, and each checked rider has one copy.
            printDocId = Val(selectedLease.ShortName)
            printDocument = Documents.load(selectedLease.ShortName)
            ReDim copies(1)
            copies(0) = 1
            If lstRiders.CheckedItems.Count > 0 Then
                ReDim printRiders(lstRiders.CheckedItems.Count - 1)
                ReDim riders(lstRiders.CheckedItems.Count - 1)
                For i As Integer = 0 To lstRiders.CheckedItems.Count - 1
                    ReDim Preserve copies(i + 1)
                    copies(i + 1) = 1
                    Dim d As clsLeaseItem = CType(lstRiders.CheckedItems.Item(i), clsLeaseItem)
                    printRiders(i) = Documents.load(d.ShortName)
                    riders(i) = Val(d.ShortName)
                Next
            End If
        End If
        ' In selector mode the window closes with the settings left in place for its caller;
        ' otherwise the renter window opens to use them.
        If cmdPrint.Text = "CONTINUE" Then
            Me.Close()
            Me.Dispose()
        Else
            frmTenant.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' In selector mode, closing abandons the renter's choices by clearing printClass and
    ''' cancelling the renter window.
    ''' </summary>
    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click, ExitToolStripMenuItem.Click
        If cmdPrint.Text = "CONTINUE" Then
            printClass = Nothing
            frmTenant.getSaved = False
            ' The renter window closes when it is back on top: Mono closes no window while a dialog
            ' over it is open, and disposing it then leaves its ShowDialog waiting.
            frmTenant.DialogResult = DialogResult.Cancel
        End If
        Me.Close()
        Dispose()
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        Dim a As Integer = lstBuildings.SelectedIndex
        If a >= 0 Then
            ' The building is loaded before the question is asked; a building that cannot be
            ' loaded is not deleted, and no error is shown.
            Dim bldg As Buildings = Buildings.load(CInt(Val(lstBuildings.SelectedValue)))
            If MsgBox("Delete this building?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                If Not IsNothing(bldg) Then
                    bldg.delete(bldg.getID)
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Switches the data folder after the user picks one. The folder must contain both
    ''' InsertFields.dat and LeaseLetters.mdb; on any error later on, the old path and connection
    ''' are restored.
    ''' </summary>
    Private Sub SetDataLocationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetDataLocationToolStripMenuItem.Click
        Dim oldPath As String = datPath
        dlgDataLocation.SelectedPath = datPath
        Select Case dlgDataLocation.ShowDialog()
            Case DialogResult.OK
                Dim datNew As String = dlgDataLocation.SelectedPath
                If Not Trim(datNew) = "" Then
                    ' This check runs before CN.Close, so a folder without the files leaves the
                    ' current connection open and unchanged.
                    If Not System.IO.File.Exists(datNew & "\" & "InsertFields" & ".dat") Or Not System.IO.File.Exists(datNew & "\" & "LeaseLetters" & ".mdb") Then
                        MsgBox("One or more required files not found at new location. Using original data location.")
                        Exit Sub
                    End If
                    Try
                        CN.Close()
                    Catch ex As Exception
                    End Try
                    Try
                        datPath = datNew
                        ' A trailing backslash is added so that the file name can be appended
                        ' directly.
                        If Not datPath.EndsWith("\") Then
                            datPath = datPath & "\"
                        End If
                        dbSource = "Data Source=""" & datPath & "LeaseLetters.mdb"""
                        openDB()
                        Dim subkeyNames() As String = Microsoft.Win32.Registry.CurrentUser.GetSubKeyNames
                        Dim leaseKeyExists As Boolean = False
                        Dim i As Short
                        For i = 0 To UBound(subkeyNames)
                            Dim subkeyName As String = LCase(subkeyNames(i))
                            Select Case subkeyName
                                Case "software\dorlelia\leasemaker"
                                    leaseKeyExists = True
                                    Exit For
                            End Select
                        Next
                        Dim regOutKey As RegistryKey
                        ' CreateSubKey also opens the key when it already exists, so either branch
                        ' yields a writable Options key.
                        If leaseKeyExists Then
                            regOutKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("SOFTWARE\DORLELIA\LeaseMaker\Options", True)
                        Else
                            regOutKey = Microsoft.Win32.Registry.CurrentUser.CreateSubKey("SOFTWARE\DORLELIA\LeaseMaker\Options", RegistryKeyPermissionCheck.ReadWriteSubTree)
                        End If
                        regOutKey.SetValue("DataLocation", datPath)

                        ' Reading the value back confirms the write; a mismatch keeps the new
                        ' folder for this session only.
                        Dim savedLocation As String = regOutKey.GetValue("DataLocation")
                        If Not savedLocation.Equals(datPath) Then
                            MsgBox("Error writing to the registry.  New data location is not permanent.")
                        End If
                        regOutKey.Close()
                        Me.Text = "DORLELIA Lease Maker - DataLocation=<" & datPath & ">"
                        ' The lists are reloaded from the newly opened database.
                        frmMain_Activated(sender, e)

                    Catch ez As Exception
                        MsgBox("Error setting new Data Location.  Reverting to origianl Data Location (" & ez.Message & ")")
                        datPath = oldPath
                        dbSource = "Data Source=""" & datPath & "\LeaseLetters.mdb"""
                        openDB()

                    End Try
                End If
            ' Any other dialog result leaves the data location as it was.
            Case DialogResult.Abort
            Case DialogResult.Cancel
            Case DialogResult.Ignore
            Case DialogResult.No
            Case DialogResult.None
            Case DialogResult.Retry
            Case DialogResult.Yes
        End Select
    End Sub

    Private Sub itmHelpAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles itmHelpAbout.Click
        MsgBox("Lease Maker" & vbCrLf & "Version " & Version, MsgBoxStyle.Information, "About Lease Letters")
    End Sub

    Private Sub itmHelpTopics_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles itmHelpTopics.Click
        frmHelp.Show()

    End Sub

    ''' <summary>
    ''' Opens the renter window with getSaved set, whereas PRINT opens it without setting it;
    ''' exceptions from the dialog are shown rather than raised.
    ''' </summary>
    Private Sub cmdLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLoad.Click
        frmTenant.getSaved = True
        Try
            frmTenant.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' Mono leaves this window disabled when the renter window closes while it loads.
        Me.Enabled = True
    End Sub

    Private Sub cmdClearStandard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClearStandard.Click
        Me.lstBuildingDocuments.SelectedIndex = -1
        Me.lstBuildingDocuments.SelectedIndex = -1 ' Mono: the first -1 only moves a data-bound selection to row 0
    End Sub

    Private Sub cmdClearLease_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClearLease.Click
        Me.lstLeases.SelectedIndex = -1
        Me.lstLeases.SelectedIndex = -1 ' Mono: the first -1 only moves a data-bound selection to row 0
    End Sub

    ''' <summary>
    ''' Unchecks each rider; the Short counter has the same 32767-item limit as the lists in
    ''' frmMain_Activated.
    ''' </summary>
    Private Sub cmdClearRiders_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClearRiders.Click
        For i As Short = 0 To lstRiders.Items.Count - 1
            lstRiders.SetItemChecked(i, False)
        Next
    End Sub
#End Region


End Class
