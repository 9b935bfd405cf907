' Lets the user place named insertion fields on a scanned document image and saves their positions
' to a comma-separated .fld file beside the image. Load checks the image and scales it onto an
' 850x1100 bitmap shown in pnlDocument, then turns each saved row into an aqua Label added to the
' form. Each field label's Tag marks it with the "LeaseMakerField" prefix and also holds its
' position as X/Y in Main.formWidth/Main.formHeight units. Handlers convert between those units
' and panel pixels whenever a label moves or the form resizes. Save reads coordinates back from
' the tags, not from pixel locations, so every move must refresh the tag first.
Option Explicit
Option Infer Off

Public Class frmImageEdit
#Region "globals"
    ''' <summary>
    ''' Shared, so both must be set before Load runs; Load and Print read them.
    ''' </summary>
    Public Shared curFilename As String
    Public Shared curDocId As Integer

    ''' <summary>
    ''' True until Load finishes; Resize and SelectedValueChanged ignore events raised while the
    ''' form is being built.
    ''' </summary>
    Private loading As Boolean = True
    ''' <summary>
    ''' Set by any add, move or delete; cmdExit only asks about saving when it is True.
    ''' </summary>
    Private dirty As Boolean = False
    ''' <summary>
    ''' Last field label the pointer entered; arrow-key moves and Delete act on it, not on the event
    ''' sender.
    ''' </summary>
    Private hoveredField As Label
    ''' <summary>
    ''' Pixel height and width of the scaled 850x1100 page, used only for the panel's aspect ratio.
    ''' </summary>
    Private h As Integer
    Private w As Integer
    ''' <summary>
    ''' Rebuilt from the labels on every save; holds boxed fields_struct copies.
    ''' </summary>
    Private fields As New ArrayList


    ''' <summary>
    ''' Label currently being dragged; set on mouse down and read by the panel drag handlers.
    ''' </summary>
    Dim draggedField As Label

#End Region

#Region "Events"
    ' startup routine
    Private Sub frmImageEdit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' grab scanned document from database
        Dim doc As Documents = Documents.load(Str(curDocId))
        ' A missing document record closes the form before anything else is loaded.
        If IsNothing(doc) Then
            Me.Close()
            Exit Sub
        Else
            Me.Text = "Editing Scanned Document: " & curFilename & "." & doc.getExtension
        End If

        ' load up insertion fields
        cmbFields.DataSource = Main.insertionFields
        cmbFields.DisplayMember = "Name"
        ' SelectedValue returns the Display text, which becomes a new field's label text.
        cmbFields.ValueMember = "Display"


        ' load document and resize to standard size
        Try
            ' This first read only checks that the file decodes as an image, so a bad or missing
            ' file shows a message and closes the form instead of failing below; the test image is
            ' discarded at once.
            Dim img As Image = Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(Main.datPath & "\" & curFilename & "." & doc.getExtension)))
            img.Dispose()
        Catch ex As Exception
            MsgBox("Error retrieving image file: " & ex.Message)
            Me.Close()
            Exit Sub
        End Try
        ' Reading through a MemoryStream of the file's bytes leaves the file itself closed; the
        ' image is then redrawn onto a fixed 850x1100 page so field positions map onto one
        ' standard size.
        Dim img0 As New Bitmap(New IO.MemoryStream(IO.File.ReadAllBytes(Main.datPath & "\" & curFilename & "." & doc.getExtension)))
        Dim imgSave As New Bitmap(850, 1100)
        Dim g As Graphics = Graphics.FromImage(imgSave)
        g.DrawImage(img0, 0, 0, imgSave.Width + 1, imgSave.Height + 1)
        g.Dispose()
        img0.Dispose()
        pnlDocument.BackgroundImage = imgSave

        ' NOTE: this assumes that height and width are equal in the image and control panel
        h = imgSave.Height
        w = imgSave.Width
        ' The panel fills the form height less 50 and takes its width from the page ratio; for a
        ' form 900 high the panel is 850 high and 850 * 850 / 1100, about 657, wide.
        pnlDocument.Height = Me.Height - 50
        pnlDocument.Width = pnlDocument.Height * (w / h)

        ' load existing fields
        Try
            Dim currentRow() As String
            Dim delimiter As String = ","
            ' Each .fld row is name,X,Y as cmdSave writes it. If the file cannot be opened, its
            ' error is shown and the form carries on with no fields.
            Dim parser As FileIO.TextFieldParser = My.Computer.FileSystem.OpenTextFieldParser(Main.datPath & "\" & curFilename & ".fld", delimiter)
            Dim i As Integer
            While Not parser.EndOfData
                ' A bad row reports its error and the loop moves on to the next row.
                Try
                    currentRow = parser.ReadFields()
                    lbl = New Label
                    ' i starts at 0, so names run Field0, Field1 and so on.
                    lbl.Name = "Field" & Format(i, "#0")
                    i += 1
                    lbl.Text = currentRow.GetValue(0).ToString
                    ' The tag keeps the saved coordinates in form units; the pixel location below
                    ' is derived from them.
                    lbl.Tag = "LeaseMakerField:" & Format(Val(currentRow.GetValue(1).ToString), "00.000") & "/" & Format(Val(currentRow.GetValue(2).ToString), "00.000")
                    lbl.BackColor = System.Drawing.Color.Aqua
                    lbl.Size = New System.Drawing.Size(95, 20) ' Mono draws no text in a label too short for a line of its font

                    ' Form units to pixels: an X of half Main.formWidth on a 657-wide panel gives
                    ' a left of about 328.
                    lbl.Location = New System.Drawing.Point(Val(currentRow.GetValue(1).ToString) / Main.formWidth * pnlDocument.Width, Val(currentRow.GetValue(2).ToString) / Main.formHeight * pnlDocument.Height)
                    lbl.Visible = True
                    lbl.Enabled = True
                    lbl.BorderStyle = BorderStyle.Fixed3D
                    lbl.TabIndex = Me.Controls.Count + 1
                    lbl.Cursor = Cursors.Hand
                    lbl.AutoSize = False
                    lbl.ContextMenuStrip = ctxMenu
                    ' The same three handlers are attached to labels created in
                    ' cmbFields_SelectedValueChanged; the key handler moves hoveredField rather
                    ' than the sender.
                    AddHandler lbl.MouseDown, New System.Windows.Forms.MouseEventHandler(AddressOf lbl_MouseDown)
                    AddHandler lbl.MouseEnter, New System.EventHandler(AddressOf lbl_MouseEnter)
                    AddHandler lbl.PreviewKeyDown, New System.Windows.Forms.PreviewKeyDownEventHandler(AddressOf Label1_PreviewKeyDown)
                    Me.Controls.Add(lbl)
                Catch Excep As Exception
                    MsgBox(Excep.Message)
                End Try

            End While
            parser.Close()
        Catch Excep As Exception
            MsgBox(Excep.Message)
        End Try

        ' find all of the fields and bring them to the front of the runnign screen
        Dim first As Boolean = True
        ' Field labels are children of the form, not of pnlDocument, and a newly added control
        ' sits at the back of the z-order, so each is brought in front of the panel; the first one
        ' found also gets focus.
        For Each f As Control In Me.Controls
            If f.GetType.ToString = "System.Windows.Forms.Label" Then
                If InStr(f.Tag, "LeaseMakerField") > 0 Then
                    f.BringToFront()
                    If first Then
                        f.Focus()
                        first = False
                    End If
                End If
            End If
        Next

        Me.Refresh()

        ' Cleared before the saved bounds are applied, so the size change below runs the Resize
        ' handler, which lays out the controls and places the fields.
        loading = False

        Dim rect As Rectangle = Main.getForm(Me)
        Me.Location = New Point(rect.Left, rect.Top)
        Me.Size = New Size(rect.Width, rect.Height)
    End Sub
    Private Sub frmImageEdit_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' NOTE: resize cannot happen on the load
        If loading Then
            Exit Sub
        End If


        ' Same sizing rule as Load, keeping the 850:1100 ratio; the combo and buttons are then
        ' pinned to the right edge.
        pnlDocument.Height = Me.Height - 50
        pnlDocument.Width = pnlDocument.Height * (w / h)
        cmbFields.Left = ClientSize.Width - cmbFields.Width
        lblFields.Left = cmbFields.Left
        lblLocation.Left = cmbFields.Left
        cmdSave.Left = Me.Width - 186
        cmdExit.Left = cmdSave.Left + cmdSave.Width + 10
        cmdPrint.Left = cmdSave.Left
        cmdPrint.Top = cmdSave.Top + cmdSave.Height + 10

        For Each f As Control In Me.Controls
            If f.GetType.ToString = "System.Windows.Forms.Label" Then
                If InStr(f.Tag, "LeaseMakerField") > 0 Then
                    ' handle document resizing
                    Dim Xpos, Ypos As Single
                    Xpos = Ypos = 0
                    ' Recovers the stored form-unit coordinates from the tag text after ':'; a tag
                    ' without '/' takes X from the whole remainder and sets Y to 0.
                    Dim startPos As Integer = InStr(f.Tag, ":")
                    If startPos > 0 Then
                        Dim tmp As String = Mid(f.Tag, startPos + 1)
                        Dim slash As Integer = InStr(tmp, "/")
                        If slash > 0 Then
                            Xpos = Val(Mid(tmp, 1, startPos - 1))
                            Ypos = Val(Mid(tmp, slash + 1))
                        Else
                            Xpos = Val(tmp)
                            Ypos = 0
                        End If
                    End If
                    ' Form units back to pixels on the resized panel; a Y of half Main.formHeight
                    ' on an 850-high panel gives a top of 425.
                    f.Location = New Point(Xpos / Main.formWidth * pnlDocument.Width, Ypos / Main.formHeight * pnlDocument.Height)
                    f.BringToFront()
                End If
            End If
        Next

        ' Rewrites every tag from the new pixel positions, then passes the form to Main.saveForm.
        currentPositions()
        Main.saveForm(Me)

    End Sub
    ''' <summary>
    ''' Moves hoveredField one pixel for the matched key values, then rewrites its tag and the
    ''' location readout even when no key matched; nothing happens until some field has been
    ''' hovered.
    ''' </summary>
    Private Sub cmbFields_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbFields.KeyPress
        If IsNothing(hoveredField) Then Exit Sub
        With (hoveredField)
            Select Case AscW(e.KeyChar)
                Case Keys.Down
                    .Top += 1
                    dirty = True
                Case Keys.Left
                    .Left -= 1
                    dirty = True
                Case Keys.Right
                    .Left += 1
                    dirty = True
                Case Keys.Up
                    .Top -= 1
                    dirty = True
            End Select
            .Tag = "LeaseMakerField:" & Format((.Left / pnlDocument.Width * Main.formWidth), "00.000") & "/" & Format((.Top / pnlDocument.Height * Main.formHeight), "00.000")
            lblLocation.Text = Format((.Left / pnlDocument.Width * Main.formWidth), "#0.000") & ", " & Format((.Top / pnlDocument.Height * Main.formHeight), "#0.000") & " (" & .Text & ")"
            lblLocation.Refresh()
        End With

    End Sub
    Private Sub cmbFields_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbFields.SelectedValueChanged
        If loading Then
            Exit Sub
        End If
        Dim fld As String = cmbFields.SelectedValue
        ' Values containing "renter" need a renter number from frmRenterInfo; a negative
        ' Main.numOfRenter after the dialog cancels the add.
        If InStr(LCase(fld), "renter") > 0 Then
            frmRenterInfo.ShowDialog()
            If Main.numOfRenter < 0 Then
                Exit Sub
            Else
                ' The number goes in front of the last character, after a colon: a value "abcX"
                ' with renter 2 becomes "abc:2X".
                Dim sfx As String = Mid(fld, fld.Length, 1)
                fld = Mid(fld, 1, fld.Length - 1) & ":" & Format(Main.numOfRenter, "##") & sfx
            End If
        End If

        Try
            lbl = New Label
            lbl.Name = "Field" & Format(Me.Controls.Count + 1, "#0")
            lbl.Text = fld
            ' New fields start at the panel origin with a matching 0/0 tag until they are moved.
            lbl.Tag = "LeaseMakerField:0/0"
            lbl.BackColor = System.Drawing.Color.Aqua
            lbl.Size = New System.Drawing.Size(95, 20) ' Mono draws no text in a label too short for a line of its font
            lbl.Top = 0
            lbl.Left = 0
            lbl.Visible = True
            lbl.Enabled = True
            lbl.BorderStyle = BorderStyle.Fixed3D
            lbl.TabIndex = Me.Controls.Count + 1
            lbl.Cursor = Cursors.Hand
            lbl.AutoSize = False
            lbl.ContextMenuStrip = ctxMenu
            AddHandler lbl.MouseDown, New System.Windows.Forms.MouseEventHandler(AddressOf lbl_MouseDown)
            AddHandler lbl.MouseEnter, New System.EventHandler(AddressOf lbl_MouseEnter)
            AddHandler lbl.PreviewKeyDown, New System.Windows.Forms.PreviewKeyDownEventHandler(AddressOf Label1_PreviewKeyDown)
            Me.Controls.Add(lbl)
            dirty = True

            ' Brings every field, the new one included, above pnlDocument.
            For Each f As Control In Me.Controls
                If f.GetType.ToString = "System.Windows.Forms.Label" Then
                    If InStr(f.Tag, "LeaseMakerField") > 0 Then
                        f.BringToFront()
                    End If
                End If
            Next

            Me.Refresh()
        Catch Excep As Exception
            MsgBox(Excep.Message)
        End Try

    End Sub
    Private Sub lbl_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        ' A right click stops after this assignment without starting a drag, which leaves the
        ' label's ContextMenuStrip to handle it.
        draggedField = sender
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Exit Sub
        End If


        ' DoDragDrop blocks until the drop ends. The panel's DragDrop handler moves draggedField
        ' during this call.
        draggedField.DoDragDrop(draggedField, DragDropEffects.Move)

        ' save the current position
        draggedField.Tag = "LeaseMakerField:" & Format((draggedField.Left / pnlDocument.Width * Main.formWidth), "00.000") & "/" & Format((draggedField.Top / pnlDocument.Height * Main.formHeight), "00.000")

        ' Select gives the moved label focus, so its PreviewKeyDown arrow handling applies next.
        draggedField.Select()
    End Sub
    Private Sub pnlDocument_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles pnlDocument.DragEnter
        ' Without a Move effect here the panel would refuse the drop and DragDrop would never run.
        e.Effect = DragDropEffects.Move
    End Sub
    Private Sub pnlDocument_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles pnlDocument.DragDrop
        Dim pnl As Panel = sender
        ' Tags are refreshed before and after the move, so every field's tag matches its pixel
        ' position at the moment of the drop.
        currentPositions()
        ' The cursor is converted to panel client coordinates and the label's top-left corner goes
        ' there.
        draggedField.Location = pnl.PointToClient(New Point(e.X, e.Y))
        draggedField.Refresh()

        ' save the current position
        draggedField.Tag = "LeaseMakerField:" & Format((draggedField.Left / pnlDocument.Width * Main.formWidth), "00.000") & "/" & Format((draggedField.Top / pnlDocument.Height * Main.formHeight), "00.000")

        currentPositions()
        dirty = True
    End Sub
    Private Sub pnlDocument_DragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles pnlDocument.DragOver
        Dim pnl As Panel = sender
        ' The readout shows the cursor position in form units while dragging; the dragged label's
        ' tag still reflects its location before the drop.
        Dim p As Point = pnl.PointToClient(New Point(e.X, e.Y))

        lblLocation.Text = Format((p.X / pnl.Width * Main.formWidth), "#0.000") & ", " & Format((p.Y / pnl.Height * Main.formHeight), "#0.000")
        lblLocation.Refresh()

        ' save the current position
        draggedField.Tag = "LeaseMakerField:" & Format((draggedField.Left / pnlDocument.Width * Main.formWidth), "00.000") & "/" & Format((draggedField.Top / pnlDocument.Height * Main.formHeight), "00.000")

        e.Effect = DragDropEffects.Move
    End Sub
    Private Sub lbl_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Hovering also focuses the label and disables the combo and buttons; they are enabled
        ' again when the pointer enters Label1 or when pnlDocument is left or loses focus.
        Dim lbl As Label = sender
        ' Arrow-key nudges and the context-menu Delete both act on hoveredField, so hovering
        ' decides which field they affect.
        hoveredField = lbl
        lblLocation.Text = Format((lbl.Left / pnlDocument.Width * Main.formWidth), "#0.000") & ", " & Format((lbl.Top / pnlDocument.Height * Main.formHeight), "#0.000") & " (" & lbl.Text & ")"

        lblLocation.Refresh()
        ' save the current position
        lbl.Tag = "LeaseMakerField:" & Format((lbl.Left / pnlDocument.Width * Main.formWidth), "00.000") & "/" & Format((lbl.Top / pnlDocument.Height * Main.formHeight), "00.000")
        lbl.Focus()
        cmbFields.Enabled = False
        cmdSave.Enabled = False
        cmdExit.Enabled = False
        cmdPrint.Enabled = False
    End Sub

    ''' <summary>
    ''' Converts each tagged control's pixel location to form units and rewrites its tag, here with
    ''' three integer digits (7.5 becomes 007.500); Val reads both tag formats alike.
    ''' </summary>
    Private Sub currentPositions()

        For Each f As Control In Me.Controls
            If InStr(f.Tag, "LeaseMakerField") > 0 Then
                Dim curXpos As Single = f.Left / pnlDocument.Width * Main.formWidth
                Dim curYpos As Single = f.Top / pnlDocument.Height * Main.formHeight
                f.Tag = "LeaseMakerField:" & Format(curXpos, "000.000") & "/" & Format(curYpos, "000.000")
            End If
        Next


    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        ' Rebuilt from scratch, so deleted fields, whose tags were cleared, drop out.
        fields.Clear()
        Dim fld As fields_struct

        For Each f As Control In Me.Controls
            If f.GetType.ToString = "System.Windows.Forms.Label" Then
                If InStr(f.Tag, "LeaseMakerField") And Not f.Disposing > 0 Then
                    Dim Xpos, Ypos As Single
                    Xpos = Ypos = 0
                    ' Same tag parsing as the Resize handler; the coordinates come from the tag,
                    ' not from the label's location.
                    Dim startPos As Integer = InStr(f.Tag, ":")
                    If startPos > 0 Then
                        Dim tmp As String = Mid(f.Tag, startPos + 1)
                        Dim slash As Integer = InStr(tmp, "/")
                        If slash > 0 Then
                            Xpos = Val(Mid(tmp, 1, startPos - 1))
                            Ypos = Val(Mid(tmp, slash + 1))
                        Else
                            Xpos = Val(tmp)
                            Ypos = 0
                        End If
                    End If
                    fld.name = f.Text
                    fld.X = Xpos
                    fld.Y = Ypos
                    ' fields_struct is a value type, so Add stores a boxed copy and reusing fld
                    ' for the next label leaves earlier entries unchanged.
                    fields.Add(fld)
                End If
            End If
        Next

        ' save data in .fld file
        Try
            ' Errors such as a missing file are ignored; the writer below opens with append False
            ' and replaces the contents anyway.
            My.Computer.FileSystem.DeleteFile(Main.datPath & "\" & curFilename & ".fld")
        Catch
        End Try

        Dim sw As IO.StreamWriter
        sw = My.Computer.FileSystem.OpenTextFileWriter(Main.datPath & "\" & curFilename & ".fld", False)
        For Each f As fields_struct In fields
            fld = f
            ' One unquoted name,X,Y line per field, the format Load reads back with
            ' TextFieldParser.
            sw.WriteLine(fld.name & "," & fld.X & "," & fld.Y)
        Next
        sw.Close()
        ' Saving always closes the form, including when it is reached through cmdExit.
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub Delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Delete.Click
        ' Clearing the tag keeps the removed label out of any later tag scan before it is
        ' disposed.
        hoveredField.Tag = ""
        Me.Controls.Remove(hoveredField)
        hoveredField.Dispose()
        dirty = True
    End Sub
    Private Sub Label1_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.MouseEnter
        cmbFields.Enabled = True
        cmdSave.Enabled = True
        cmdExit.Enabled = True
        cmdPrint.Enabled = True
    End Sub

    ''' <summary>
    ''' Also attached to every field label. It uses KeyData, so an arrow pressed with a modifier
    ''' such as Shift matches no case, yet the tag and readout are rewritten either way.
    ''' </summary>
    Private Sub Label1_PreviewKeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles Label1.PreviewKeyDown
        With (hoveredField)
            Select Case e.KeyData
                Case Keys.Down
                    .Top += 1
                    dirty = True
                Case Keys.Left
                    .Left -= 1
                    dirty = True
                Case Keys.Right
                    .Left += 1
                    dirty = True
                Case Keys.Up
                    .Top -= 1
                    dirty = True
            End Select
            .Tag = "LeaseMakerField:" & Format((.Left / pnlDocument.Width * Main.formWidth), "00.000") & "/" & Format((.Top / pnlDocument.Height * Main.formHeight), "00.000")
            lblLocation.Text = Format((.Left / pnlDocument.Width * Main.formWidth), "#0.000") & ", " & Format((.Top / pnlDocument.Height * Main.formHeight), "#0.000") & " (" & .Text & ")"
            lblLocation.Refresh()
        End With

    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        ' Yes saves through cmdSave_Click, No exits without saving, and Cancel keeps the form
        ' open.
        If dirty Then
            Select Case MsgBox("Save your changes before exiting?", MsgBoxStyle.YesNoCancel)
                Case MsgBoxResult.Yes
                    Call cmdSave_Click(sender, e)
                Case MsgBoxResult.Cancel
                    Exit Sub
            End Select
        End If

        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click
        ' Reloads the document record by id and prints it when found; nothing happens if the
        ' record is missing.
        Dim doc As Documents = Documents.load(CStr(curDocId))
        If Not IsNothing(doc) Then
            doc.printDoc(False, True, "", 1)
        End If
    End Sub
#End Region

#Region "leave handlers"
    ''' <summary>
    ''' Both this handler and the LostFocus one enable again the controls that lbl_MouseEnter
    ''' disabled.
    ''' </summary>
    Private Sub pnlDocument_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles pnlDocument.Leave
        cmbFields.Enabled = True
        cmdSave.Enabled = True
        cmdExit.Enabled = True
        cmdPrint.Enabled = True
    End Sub
    Private Sub pnlDocument_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles pnlDocument.LostFocus
        cmbFields.Enabled = True
        cmdSave.Enabled = True
        cmdExit.Enabled = True
        cmdPrint.Enabled = True
    End Sub
    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click

    End Sub

#End Region

    ''' <summary>
    ''' One saved field: its label text and its position in Main.formWidth/Main.formHeight units.
    ''' </summary>
    Public Structure fields_struct
        Dim name As String
        Dim X As Single
        Dim Y As Single
    End Structure

    ''' <summary>
    ''' Scratch variable for the label being built in Load and cmbFields_SelectedValueChanged; its
    ''' events are wired with AddHandler, not Handles.
    ''' </summary>
    Friend WithEvents lbl As System.Windows.Forms.Label
End Class
