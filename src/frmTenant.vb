' Collects lease data for one apartment and one or more renters, checks it, and builds a clsTenant
' in the shared printClass, which is then saved, printed as a proof sheet, or printed with its
' riders. Each renter has its own tab, and extra tabs are cloned from the first with the same
' control names and tags, so required-field checks and name lookups work on every tab. Load
' gathers the names of controls tagged "*" on the first tab, and when getSaved is set it calls
' cmdLoad_Click to refill the form from printClass. The Print, Save and Proof buttons share one
' handler that validates and rebuilds printClass before acting on the button caption.
Imports System.Drawing.Printing
Public Class frmTenant
    Dim bldItems As New ArrayList  'holds building items from database
    ''' <summary>
    ''' Rebuilt from the tabs on every Print, Save or Proof press, one entry per tab, and handed to
    ''' the clsTenant constructor.
    ''' </summary>
    Dim renter() As clsRenter
    ''' <summary>
    ''' Filled once in Load from the first tab; cloned tabs reuse the same names, so one list covers
    ''' all renters.
    ''' </summary>
    Dim requiredNames() As String  'holds required entry control names  
    ''' <summary>
    ''' Starts at 1 for the tab built in the designer; cmdAdd_Click increments it to title the next
    ''' tab, and remove and load reset it to the current tab count.
    ''' </summary>
    Dim renterCount As Short = 1  'number of renters
    ''' <summary>
    ''' Set before the form is shown; when True, Load skips the building and document captions and
    ''' runs cmdLoad_Click at once.
    ''' </summary>
    Public getSaved As Boolean

    ''' <summary>
    ''' Load Tenant Window
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub frmTenant_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Width = 637
        Me.Height = 661
        ' A new lease takes its building name and window title from the shared printBuildingId and
        ' printDocument; a saved lease gets them from printClass in cmdLoad_Click instead.
        If Not getSaved Then
            txtBuilding.Text = Buildings.load(printBuildingId).getName
            Me.Text = "Printing: " & printDocument.getName
        End If
        Dim cnt As Short = 0
        Dim con As Control
        Dim firstCon As Boolean = True
        For Each con In Me.tabRenter.TabPages.Item(0).Controls  ' we need control names of entries
            ' A Tag of "*" marks an entry as required; the cloning in cmdAdd_Click copies Tag, so
            ' the mark carries to every renter tab.
            If CStr(con.Tag) = "*" Then
                ReDim Preserve requiredNames(cnt)
                requiredNames(cnt) = con.Name
                cnt += 1
            End If
        Next
        ' The required names are gathered before the load, and the load may add tabs through
        ' cmdAdd_Click.
        If getSaved Then
            cmdLoad_Click(sender, e)
        End If
        txtName.Focus()
    End Sub

    ''' <summary>
    ''' Add a renter
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        ' Incremented first, so with one tab open the new page is titled for renter 2.
        renterCount += 1
        Dim con As Control
        Dim type As Type
        Dim tab As TabPage = Me.tabRenter.TabPages.Item(0)
        Dim tb As New TabPage("Renter " & Str(renterCount))
        tb.BackColor = tab.BackColor
        tb.Bounds = tab.Bounds
        tb.ClientSize = tab.ClientSize
        Dim con2 As Control
        ' Only MaskedTextBox, TextBox and Label controls are copied; any other control type on the
        ' first tab is left off the new tab.
        For Each con In Me.tabRenter.TabPages.Item(0).Controls
            type = con.GetType
            con2 = Nothing
            Select Case type.ToString
                Case "System.Windows.Forms.MaskedTextBox"
                    con2 = New MaskedTextBox
                Case "System.Windows.Forms.TextBox"
                    con2 = New TextBox
                Case "System.Windows.Forms.Label"
                    con2 = New Label
            End Select
            If Not IsNothing(con2) Then
                con2.Bounds = con.Bounds
                con2.ClientSize = con.ClientSize
                con2.Location = con.Location
                con2.Font = con.Font
                con2.ForeColor = con.ForeColor
                ' The copied Name lets cmdLoad_Click reach fields with Controls("txtName") and
                ' lets the print handler match requiredNames on this tab.
                con2.Name = con.Name
                ' Only labels get their text copied, so the entry fields on a new tab start empty.
                If con2.GetType.ToString = "System.Windows.Forms.Label" Then
                    con2.Text = con.Text
                End If
                con2.Tag = con.Tag
                tb.Controls.Add(con2)
            End If
        Next
        Me.tabRenter.TabPages.Add(tb)
        ' Selects the tab just added, which is always last; cmdLoad_Click relies on this, since it
        ' fills tab i right after adding it.
        Me.tabRenter.SelectedTab = Me.tabRenter.TabPages.Item(Me.tabRenter.TabCount - 1)
    End Sub

    ''' <summary>
    ''' Close rental dialog
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Remove the renter that user has selected
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cmdRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRemove.Click
        ' SelectedIndex is -1 when no tab is selected.
        Dim i As Integer = Me.tabRenter.SelectedIndex
        If i < 0 Then
            MsgBox("Select a Renter tab to remove")
            Exit Sub
        ElseIf Me.tabRenter.TabCount = 1 Then
            MsgBox("You cannot remove the only Renter")
            Exit Sub
        End If
        If MsgBox("Remove this renter?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Me.tabRenter.TabPages.RemoveAt(i)
            ' Renumbers the remaining tabs in order and resets renterCount. For example, removing
            ' the second of three tabs leaves "Renter 1" and "Renter 2", and the next add is
            ' titled 3.
            For i = 0 To Me.tabRenter.TabPages.Count - 1
                Me.tabRenter.TabPages.Item(i).Text = "Renter " & Str(i + 1)
            Next
            renterCount = Me.tabRenter.TabPages.Count
        End If
    End Sub

    ''' <summary>
    ''' Print lease and riders on lease.  Print can be prompted by user pressing print bottom.
    ''' Print can occur after save function when default printer is selected.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click, cmdSave.Click, cmdProof.Click
        ' The three buttons share this handler, and the caption read from sender decides what
        ' happens after validation.
        Dim b As Button = sender
        Dim i, j, k As Short
        Dim tabCnt As Short = Me.tabRenter.TabPages.Count
        For i = 0 To tabCnt - 1  'check user entries
            For j = 0 To Me.tabRenter.TabPages.Item(i).Controls.Count - 1
                ' requiredNames comes from Load and must hold at least one name, or UBound fails.
                For k = 0 To UBound(requiredNames)
                    ' Checks by control name, so a required field left blank on any tab stops the
                    ' whole action.
                    If Me.tabRenter.TabPages.Item(i).Controls(j).Name = requiredNames(k) AndAlso Trim(Me.tabRenter.TabPages.Item(i).Controls(j).Text) = "" Then
                        ' Mid(..., 4) drops the first three characters of the control name, so a
                        ' blank txtName on the first tab reads "You must enter a Name for Renter
                        ' 1".
                        MsgBox("You must enter a " & Mid(Me.tabRenter.TabPages.Item(i).Controls(j).Name, 4) & " for Renter " & CStr(i + 1))
                        Exit Sub
                    End If
                Next
            Next
        Next
        If Trim(txtApartment.Text) = "" Then
            MsgBox("You must enter an Apartment")
            Exit Sub
        End If
        ' Val returns 0 for blank or non-numeric text, so an empty rent field fails here.
        If Val(txtLegalRent.Text) <= 0 Then
            MsgBox("You must enter a Monthly Regulated Rent")
            Exit Sub
        End If
        If Val(txtPaidRent.Text) <= 0 Then
            MsgBox("You must enter a Monthly Rent to be Paid")
            Exit Sub
        End If
        If Val(txtSecurity.Text) <= 0 Then
            MsgBox("You must enter Security")
            Exit Sub
        End If
        Try
            ' Sized to the tab count, so renter i always comes from tab i.
            ReDim renter(tabCnt - 1)
            Dim tb As TabPage, dt(), txt As String
            For i = 0 To tabCnt - 1
                ' A new array for each tab, so no value from one renter carries into the next. A
                ' field whose control is not found on the tab stays Nothing.
                ReDim dt(7)  'dt is array of personal data - 8 entries
                tb = Me.tabRenter.TabPages(i)
                For j = 0 To tb.Controls.Count - 1
                    txt = LCase(tb.Controls(j).Name)
                    ' Matches are made on the lower-cased control name, so fields are found by
                    ' name no matter their order on the tab.
                    Select Case txt
                        Case "txtname" : dt(0) = tb.Controls(j).Text
                        Case "txtss" : dt(1) = tb.Controls(j).Text
                        Case "txtaddress1" : dt(2) = tb.Controls(j).Text
                        Case "txtaddress2" : dt(3) = tb.Controls(j).Text
                        Case "txtcity" : dt(4) = tb.Controls(j).Text
                        Case "txtstate" : dt(5) = tb.Controls(j).Text
                        Case "txtzip" : dt(6) = tb.Controls(j).Text
                        Case "txtphone" : dt(7) = tb.Controls(j).Text
                    End Select
                Next
                renter(i) = New clsRenter(dt)
            Next

            ' Date pickers that are unchecked pass Nothing, and numeric fields go through Val, so
            ' blank entries become 0. The lease, riders, building and lease ids come from shared
            ' values set outside this form.
            printClass = New clsTenant(renter, Me.txtApartment.Text, CInt(Val(txtYears.Text)), CInt(Val(txtMonths.Text)), CInt(Val(txtDays.Text)), IIf(datStart.Checked, datStart.Value, Nothing), _
                                       IIf(datEnd.Checked, datEnd.Value, Nothing), CDec(Val(txtLegalRent.Text)), CDec(Val(txtPaidRent.Text)), CDec(Val(txtSecurity.Text)), _
                                       txtPriorApartment.Text, CDec(Val(txtPriorSecurity.Text)), CDec(Val(txtPromptPayDisc.Text)), printBuildingId, printDocId, riders, printLeaseId)
        Catch ex As Exception
            ' Any failure while building the renters or the tenant record stops here, before
            ' anything is saved or printed.
            MsgBox(ex.Message)
            Exit Sub
        End Try
        ' "proof" and "save" end the handler. Any other caption, the Print button, falls through
        ' to print the lease and its riders.
        Select Case LCase(b.Text)
            Case "proof"
                printProof() : Exit Sub
            Case "save"
                If Not printClass.serialize() Then
                    MsgBox("Unable to save.")
                Else
                    MsgBox("Save successful")
                End If
                Exit Sub
        End Select
        Dim doc As Documents
        printDocument = Documents.load(Str(printDocId))
        ' The lease prints first using copies(0). The string it returns is passed to each rider's
        ' printDoc, and rider k uses copies(k + 1).
        Dim strDoc As String = printDocument.printDoc(False, False, "", copies(0))
        If Not IsNothing(riders) AndAlso riders.Length > 0 Then
            For k = 0 To riders.Length - 1
                doc = Documents.load(Str(riders(k)))
                ' A rider id that fails to load is skipped, and the remaining riders still print.
                If Not IsNothing(doc) Then
                    doc.printDoc(False, False, strDoc, copies(k + 1))
                End If
            Next
        End If
    End Sub


    ''' <summary>
    ''' Print a proof of what user entered for data entry verification
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub printProof()
        Dim prt As New System.Drawing.Printing.PrintDocument
        ' The page handler draws the whole sheet in one call. Printing starts only if the user
        ' accepts the print dialog.
        AddHandler prt.PrintPage, AddressOf printDoc_PrintPage
        Dim printDialog1 As New System.Windows.Forms.PrintDialog
        printDialog1.Document = prt
        If (printDialog1.ShowDialog = DialogResult.OK) Then
            prt.Print()
        End If
    End Sub

    ''' <summary>
    ''' Draw the proof sheet page
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub printDoc_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim printFont As New System.Drawing.Font("Courier New", 12)  'courier New - typewriter like font
        Dim fontHt% = printFont.Height  ' font Ht in pts
        ' Each text row is drawn at y = line * fontHt, so adding 1 to line moves down one row of
        ' this font and adding 2 leaves a blank row.
        Dim line% = 2  'Line will be number of lines from top - will increment thru doc
        ' With this 12-point font the indent comes to 36. Section headers sit at 36 and indented
        ' detail rows at 72.
        Dim indent As Integer = printFont.SizeInPoints * 3 'This variable is used to indent lines from left margin - leaves room for holes
        Dim boldFont As System.Drawing.Font = New System.Drawing.Font("Times New Roman", 12, FontStyle.Bold)
        Dim underlineFont As System.Drawing.Font = New Font("Courier New", 12, FontStyle.Underline)
        e.Graphics.DrawString("LeaseMaker Proof Sheet", boldFont, Brushes.Black, indent, line * fontHt)
        line += 2
        e.Graphics.DrawString("Documents", underlineFont, Brushes.Black, indent, line * fontHt)
        line += 1
        e.Graphics.DrawString("Lease:     " & printDocument.getName, printFont, Brushes.Black, indent * 2, line * fontHt)
        line += 1
        Dim i As Short
        ' Rider names come from the shared printRiders, which is separate from the riders id list
        ' that the print path uses.
        If Not IsNothing(printRiders) AndAlso printRiders.Length > 0 Then
            For i = 0 To printRiders.Length - 1
                e.Graphics.DrawString("Rider #" & Format(i + 1, "00") & ": " & printRiders(i).getName, printFont, Brushes.Black, indent * 2, line * fontHt)
                line += 1
            Next
        End If
        line += 1
        e.Graphics.DrawString("Owner/Building", underlineFont, Brushes.Black, indent, line * fontHt)
        line += 1
        e.Graphics.DrawString("Owner Name:    " & printBuilding.getOwnerName, printFont, Brushes.Black, indent, line * fontHt)
        line += 1
        e.Graphics.DrawString("Building:      " & printBuilding.getName, printFont, Brushes.Black, indent, line * fontHt)
        line += 1
        e.Graphics.DrawString("Apartment:     " & printClass.getApartment, printFont, Brushes.Black, indent, line * fontHt)
        line += 1
        ' Optional rows are drawn only when they have a value, and line advances only then, so the
        ' rows below move up with no gap.
        If Trim(printClass.getPriorApartment) <> "" Then
            e.Graphics.DrawString("Prior Apt:     " & printClass.getPriorApartment, printFont, Brushes.Black, indent, line * fontHt)
            line += 1
        End If
        line += 1
        e.Graphics.DrawString("Term:          " & printClass.getTerm, printFont, Brushes.Black, indent, line * fontHt)
        line += 1
        ' The literal #12:00:00 AM# is midnight on the earliest date, so an unset lease start or
        ' end prints blank instead of that date.
        e.Graphics.DrawString("Lease Start:   " & IIf(printClass.getLeaseStart() <= #12:00:00 AM#, "", Format(printClass.getLeaseStart(), "SHORT DATE")), printFont, Brushes.Black, indent, line * fontHt)
        line += 1
        e.Graphics.DrawString("Lease End:     " & IIf(printClass.getLeaseEnd() <= #12:00:00 AM#, "", Format(printClass.getLeaseEnd(), "SHORT DATE")), printFont, Brushes.Black, indent, line * fontHt)
        line += 1
        ' "###,###.00" groups thousands and always shows two decimals: 1234.5 prints as
        ' "1,234.50". Because the integer part uses only #, 0.5 prints as ".50".
        e.Graphics.DrawString("Regulated Rent: " & Format(printClass.getLegalRent(), "###,###.00"), printFont, Brushes.Black, indent, line * fontHt)
        line += 1
        e.Graphics.DrawString("Rent to Pay:    " & Format(printClass.getPaidRent(), "###,###.00"), printFont, Brushes.Black, indent, line * fontHt)
        line += 1
        If printClass.getPromptPayDisc > 0 Then
            e.Graphics.DrawString("PromptPayDisc:  " & Format(printClass.getPromptPayDisc(), "###,###.00"), printFont, Brushes.Black, indent, line * fontHt)
            line += 1
        End If
        e.Graphics.DrawString("Security:       " & Format(printClass.getSecurity(), "###,###.00"), printFont, Brushes.Black, indent, line * fontHt)
        line += 1
        If printClass.getPriorSecurity > 0 Then
            e.Graphics.DrawString("Prior Security: " & Format(printClass.getPriorSecurity(), "###,###.00"), printFont, Brushes.Black, indent, line * fontHt)
            line += 1
        End If
        line += 1
        ' One block per renter: an underlined header, then name, address, city line and S.S.
        ' number. The second address line and the phone line appear only when they are not blank.
        For i = 0 To printClass.getNumberRenters - 1
            e.Graphics.DrawString("Renter # " & i + 1, underlineFont, Brushes.Black, indent, line * fontHt)
            line += 1
            e.Graphics.DrawString("Name:    " & printClass.getRenter(i).getName(), printFont, Brushes.Black, indent * 2, line * fontHt)
            line += 1
            e.Graphics.DrawString("Address: " & printClass.getRenter(i).getAddress1(), printFont, Brushes.Black, indent * 2, line * fontHt)
            line += 1
            If Trim(printClass.getRenter(i).getAddress2()) <> "" Then
                e.Graphics.DrawString("         " & printClass.getRenter(i).getAddress2(), printFont, Brushes.Black, indent * 2, line * fontHt)
                line += 1
            End If
            e.Graphics.DrawString("         " & printClass.getRenter(i).getCity & ", " & printClass.getRenter(i).getState() & " " & printClass.getRenter(i).getZip(), printFont, Brushes.Black, indent * 2, line * fontHt)
            line += 1
            e.Graphics.DrawString("S.S. #   " & printClass.getRenter(i).getSsNumber(), printFont, Brushes.Black, indent * 2, line * fontHt)
            line += 1
            If Trim(printClass.getRenter(i).getPhone()) <> "" Then
                e.Graphics.DrawString("Phone:   " & printClass.getRenter(i).getPhone(), printFont, Brushes.Black, indent * 2, line * fontHt)
                line += 1
            End If
            line += 1
        Next
        ' The whole proof is drawn on a single page.
        e.HasMorePages = False
    End Sub

    Private Sub txt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLegalRent.KeyPress, txtPaidRent.KeyPress, txtSecurity.KeyPress, txtPriorSecurity.KeyPress, txtPromptPayDisc.KeyPress
        Dim ch As Char = e.KeyChar
        ' Lets through digits, the period and Chr(8), the backspace, and blanks out any other key
        ' with Chr(0) so it is not typed. More than one period can still be entered.
        If Not (IsNumeric(ch) Or ch.ToString = "." Or ch = CStr(Chr(8))) Then
            e.KeyChar = Chr(0)
        End If
    End Sub
    Private Sub txt_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLegalRent.LostFocus, txtPaidRent.LostFocus, txtSecurity.LostFocus, txtPriorSecurity.LostFocus, txtPromptPayDisc.LostFocus
        ' The handler covers five fields, and the cast needs each of them to be a MaskedTextBox.
        Dim txt As MaskedTextBox = sender
        ' Rewrites the field with two decimals: "12.5" becomes "12.50", and because Val stops at a
        ' second period, "1.2.3" becomes "1.20".
        txt.Text = Format(Val(txt.Text), "#####0.00")
    End Sub

    ''' <summary>
    ''' Load saved or preloaded rental data.  Saved file is opened by user selecting a file.
    ''' Preload file is loaded by printClass, being populated when user has signed lease.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cmdLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLoad.Click
        Try
            ' The selector sets the shared printClass. If showing it throws, this window closes.
            frmGetSaved.ShowDialog()
        Catch ex As Exception
            Me.Close()
        End Try
        ' CANCEL in the list, or CLOSE in the selector, closes this window now that it is back on top.
        ' It is disposed from the message loop: disposed while it loads (LOAD PREVIOUS RENTER), Mono's
        ' ShowDialog leaves behind a quit message that ends the program.
        If DialogResult = DialogResult.Cancel Then
            Me.Close()
            BeginInvoke(New MethodInvoker(AddressOf Dispose))
            Exit Sub
        End If
        ' When the form was opened just to load a saved lease and nothing was loaded, it closes.
        If getSaved And IsNothing(printClass) Then
            Me.Close()
        End If
        If Not IsNothing(printClass) Then
            Me.txtApartment.Text = printClass.getApartment
            Me.txtYears.Text = printClass.getTermYears
            Me.txtMonths.Text = printClass.getTermMonths
            Me.txtDays.Text = printClass.getTermDays
            ' Only a date after 1/1/2000 counts as set. Any earlier date leaves the picker
            ' unchecked, so printing passes Nothing for it again.
            If printClass.getLeaseStart > #1/1/2000# Then
                Me.datStart.Value = printClass.getLeaseStart
                Me.datStart.Checked = True
            Else
                Me.datStart.Checked = False
            End If
            If printClass.getLeaseEnd > #1/1/2000# Then
                Me.datEnd.Value = printClass.getLeaseEnd
                Me.datEnd.Checked = True
            Else
                Me.datEnd.Checked = False
            End If
            Me.txtBuilding.Text = Buildings.load(printBuildingId).getName
            ' The window title uses the document id stored in the loaded record.
            Me.Text = "Printing: " & Documents.load(Str(printClass.getPrintDocId)).getName
            Me.txtLegalRent.Text = Format(printClass.getLegalRent, "#####0.00")
            Me.txtPaidRent.Text = Format(printClass.getPaidRent, "#####0.00")
            Me.txtSecurity.Text = Format(printClass.getSecurity, "#####0.00")
            Me.txtPriorApartment.Text = printClass.getPriorApartment
            Me.txtPromptPayDisc.Text = Format(printClass.getPromptPayDisc, "#####0.00")
            Me.txtPriorSecurity.Text = Format(printClass.getPriorSecurity, "#####0.00")

            Dim i As Integer
            If Me.tabRenter.TabCount > 1 Then
                ' Removes from the last tab down so the indexes still to remove stay valid. Only
                ' the designer tab is kept.
                For i = Me.tabRenter.TabCount - 1 To 1 Step -1
                    Me.tabRenter.TabPages.RemoveAt(i)
                Next
            End If
            ' cmdAdd numbers the tabs it adds from the one kept.
            renterCount = 1
            Dim rtr() As clsRenter = printClass.getRenters()
            If Not IsNothing(rtr) Then
                For i = 0 To rtr.Length - 1
                    If i > 0 Then
                        ' Each renter after the first gets a new tab through cmdAdd_Click. The new
                        ' tab is appended last, so its index equals i.
                        cmdAdd_Click(sender, e)
                    End If
                    ' Lookup by control name works on added tabs because cmdAdd_Click copies each
                    ' Name.
                    Me.tabRenter.TabPages.Item(i).Controls("txtName").Text = rtr(i).getName
                    Me.tabRenter.TabPages.Item(i).Controls("txtSS").Text = rtr(i).getSsNumber
                    Me.tabRenter.TabPages.Item(i).Controls("txtAddress1").Text = rtr(i).getAddress1
                    Me.tabRenter.TabPages.Item(i).Controls("txtAddress2").Text = rtr(i).getAddress2
                    Me.tabRenter.TabPages.Item(i).Controls("txtCity").Text = rtr(i).getCity
                    Me.tabRenter.TabPages.Item(i).Controls("txtState").Text = rtr(i).getState
                    Me.tabRenter.TabPages.Item(i).Controls("txtZip").Text = rtr(i).getZip
                    Me.tabRenter.TabPages.Item(i).Controls("txtPhone").Text = rtr(i).getPhone
                Next
                ' After filling, the first renter is shown, not the last tab added.
                Me.tabRenter.SelectedTab = Me.tabRenter.TabPages.Item(0)
            End If
        End If
    End Sub

End Class
