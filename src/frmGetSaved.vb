''' <summary>
''' Lists saved renter records (the .ser files in datPath) in a grid and lets the user open one,
''' delete one, or delete every record saved before a chosen date. Column 3 of each grid row holds
''' the record's file name, and the load, delete and remove actions all work from it. The chosen
''' record is passed on through the shared printClass, then shown in a frmMain dialog with its menu
''' and load button hidden. The window's bounds are restored from getForm on load and stored with
''' saveForm on each resize.
''' </summary>
Public Class frmGetSaved


    Private Sub frmGetSaved_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim r As Rectangle

        r = getForm(Me)
        Me.Location = New System.Drawing.Point(r.Left, r.Top)
        Me.Size = New System.Drawing.Size(r.Width, r.Height)

        getRows()

    End Sub

    Private Sub getRows()
        Dim fn As String
        Dim t As clsTenant
        ' Row columns: 0 renter name, 1 building name, 2 saved-on date, 3 file name.
        Dim row(4) As Object

        fn = "\*.ser"

        grdTenants.Rows.Clear()

        ' Dir with a pattern returns only the bare file name of the first match, and Dir() with no
        ' arguments returns the next one; an empty string ends the loop.
        fn = Dir(datPath & fn)
        While fn <> ""
            ' A record that fails to read is skipped, so one bad file does not stop the listing.
            ' Each record starts from an empty row, so none shows another's values.
            ReDim row(4)
            Try
                t = clsTenant.deSerialize(fn)
                If Not IsNothing(t) Then
                    With t

                        Try
                            ' The file name is stored first, so if a later lookup throws, the row
                            ' still keeps its file name and can be loaded or deleted, with the
                            ' remaining columns left blank.
                            row(3) = fn
                            row(0) = .getRenter(0).getName
                            row(2) = .getSavedOn
                            row(1) = Buildings.load(.getBuildingId).getName
                        Catch
                        End Try

                        grdTenants.Rows.Add(row)

                        t = Nothing
                    End With
                End If
            Catch
            End Try


            fn = Dir()

        End While

    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click

        printClass = Nothing

        frmTenant.getSaved = False
        ' The renter window closes when it is back on top: Mono closes no window while a dialog
        ' over it is open, and disposing it then leaves its ShowDialog waiting.
        frmTenant.DialogResult = DialogResult.Cancel
        MyBase.Close()
        MyBase.Dispose()

    End Sub

    Private Sub cmdLoad_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdLoad.Click

        ' Selecting any cell selects its whole row, so clicking a single cell counts as choosing
        ' that renter.
        If grdTenants.SelectedCells.Count > 0 Then grdTenants.Rows(grdTenants.SelectedCells(0).RowIndex).Selected = True
        If grdTenants.SelectedRows.Count <> 1 Then
            MsgBox("Select one of the Renters to load.")
            Exit Sub
        End If

        printClass = clsTenant.deSerialize(grdTenants.SelectedRows(0).Cells(3).Value.ToString)

        If IsNothing(printClass) Then
            MsgBox("Could not retrieve renter information.")
            Exit Sub
        End If

        Dim f As New frmMain
        Dim c As Control
        Dim cc As Control.ControlCollection

        ' Only direct children of frmMain are checked by this loop, so a control inside a
        ' container would not be relabelled or hidden.
        f.mnuMain.Visible = False

        cc = f.Controls
        For Each c In cc
            If c.Name = "cmdPrint" Then
                c.Text = "CONTINUE"
            End If
            If c.Name = "cmdLoad" Then
                c.Visible = False
            End If
        Next

        ' Blocks until frmMain closes; only then are it and this form disposed.
        f.ShowDialog()
        f.Dispose()

        MyBase.Close()
        MyBase.Dispose()

    End Sub

    Private Sub cmdDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDelete.Click

        Dim i As Integer
        Dim m, s As String

        If grdTenants.SelectedCells.Count > 0 Then grdTenants.Rows(grdTenants.SelectedCells(0).RowIndex).Selected = True
        If grdTenants.SelectedRows.Count <> 1 Then
            MsgBox("Select one of the Renters to delete.")
            Exit Sub
        End If

        m = "Are you sure that you want to delete this renter?"
        i = MsgBox(m, MsgBoxStyle.YesNo)

        If i = MsgBoxResult.Yes Then
            s = grdTenants.SelectedRows(0).Cells(3).Value
            ' The grid holds bare names from Dir, so the full path is rebuilt from datPath.
            System.IO.File.Delete(datPath & "\" & s)
            grdTenants.Rows.Remove(grdTenants.SelectedRows(0))
        End If

    End Sub

    Private Sub frmGetSaved_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize

        ' The grid leaves 80 pixels at the bottom, and all bottom controls sit 5 pixels below it.
        grdTenants.Height = Me.Height - 80
        cmdLoad.Top = grdTenants.Top + grdTenants.Height + 5
        cmdDelete.Top = cmdLoad.Top
        cmdCancel.Top = cmdLoad.Top
        lblRemove.Top = cmdLoad.Top
        dtRemove.Top = cmdLoad.Top
        cmdRemove.Top = cmdLoad.Top

        saveForm(Me)

    End Sub

    Private Sub cmdRemove_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdRemove.Click

        Dim d, d1 As Date
        Dim i As Integer
        Dim s As String

        If MsgBox("Remove renters saved before " & dtRemove.Value & "?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

        d = dtRemove.Value
        ' DateSerial drops the time of day, so a record saved at any time on the chosen day is
        ' kept, while one saved late on the previous day is removed.
        d1 = DateSerial(d.Year, dtRemove.Value.Month, dtRemove.Value.Day)

        For i = 0 To grdTenants.RowCount - 1
            If d1 > DirectCast(grdTenants.Rows(i).Cells(2).Value, Date) Then
                s = grdTenants.Rows(i).Cells(3).Value
                Try
                    System.IO.File.Delete(datPath & "\" & s)
                Catch ex As Exception

                End Try
            End If
        Next

        ' The grid is rebuilt from disk, so it lists exactly the files that remain, including any
        ' whose delete failed.
        getRows()

    End Sub
End Class
