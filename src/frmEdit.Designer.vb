<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEdit
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblFields = New System.Windows.Forms.Label
        Me.cmbFields = New System.Windows.Forms.ComboBox
        Me.cmdInsert = New System.Windows.Forms.Button
        Me.cmdPageSetup = New System.Windows.Forms.Button
        Me.cmdSave = New System.Windows.Forms.Button
        Me.cmdClose = New System.Windows.Forms.Button
        Me.lblFind = New System.Windows.Forms.Label
        Me.txtFind = New System.Windows.Forms.TextBox
        Me.chkCase = New System.Windows.Forms.CheckBox
        Me.chkWhole = New System.Windows.Forms.CheckBox
        Me.chkReverse = New System.Windows.Forms.CheckBox
        Me.cmdFind = New System.Windows.Forms.Button
        Me.cmdFindNext = New System.Windows.Forms.Button
        Me.rtbText = New LeaseMaker.RichTextBoxEx
        Me.dlgPageSetup = New System.Windows.Forms.PageSetupDialog
        Me.SuspendLayout()
        '
        'lblFields
        '
        Me.lblFields.Text = "Insert Field"
        Me.lblFields.Location = New System.Drawing.Point(12, 15)
        Me.lblFields.Name = "lblFields"
        Me.lblFields.Size = New System.Drawing.Size(70, 13)
        Me.lblFields.TabIndex = 0
        '
        'cmbFields
        '
        Me.cmbFields.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFields.Location = New System.Drawing.Point(88, 12)
        Me.cmbFields.Name = "cmbFields"
        Me.cmbFields.Size = New System.Drawing.Size(200, 21)
        Me.cmbFields.TabIndex = 1
        '
        'cmdInsert
        '
        Me.cmdInsert.Text = "INSERT"
        Me.cmdInsert.Location = New System.Drawing.Point(294, 10)
        Me.cmdInsert.Name = "cmdInsert"
        Me.cmdInsert.Size = New System.Drawing.Size(75, 25)
        Me.cmdInsert.TabIndex = 2
        '
        'cmdPageSetup
        '
        Me.cmdPageSetup.Text = "PAGE SETUP"
        Me.cmdPageSetup.Location = New System.Drawing.Point(390, 10)
        Me.cmdPageSetup.Name = "cmdPageSetup"
        Me.cmdPageSetup.Size = New System.Drawing.Size(95, 25)
        Me.cmdPageSetup.TabIndex = 3
        '
        'cmdSave
        '
        Me.cmdSave.Text = "SAVE"
        Me.cmdSave.Location = New System.Drawing.Point(491, 10)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(75, 25)
        Me.cmdSave.TabIndex = 4
        '
        'cmdClose
        '
        Me.cmdClose.Text = "CLOSE"
        Me.cmdClose.Location = New System.Drawing.Point(572, 10)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(75, 25)
        Me.cmdClose.TabIndex = 5
        '
        'lblFind
        '
        Me.lblFind.Text = "Find"
        Me.lblFind.Location = New System.Drawing.Point(12, 46)
        Me.lblFind.Name = "lblFind"
        Me.lblFind.Size = New System.Drawing.Size(70, 13)
        Me.lblFind.TabIndex = 6
        '
        'txtFind
        '
        Me.txtFind.Location = New System.Drawing.Point(88, 43)
        Me.txtFind.Name = "txtFind"
        Me.txtFind.Size = New System.Drawing.Size(200, 20)
        Me.txtFind.TabIndex = 7
        '
        'chkCase
        '
        Me.chkCase.Text = "Match case"
        Me.chkCase.Location = New System.Drawing.Point(294, 45)
        Me.chkCase.Name = "chkCase"
        Me.chkCase.Size = New System.Drawing.Size(90, 17)
        Me.chkCase.TabIndex = 8
        '
        'chkWhole
        '
        Me.chkWhole.Text = "Whole word"
        Me.chkWhole.Location = New System.Drawing.Point(390, 45)
        Me.chkWhole.Name = "chkWhole"
        Me.chkWhole.Size = New System.Drawing.Size(90, 17)
        Me.chkWhole.TabIndex = 9
        '
        'chkReverse
        '
        Me.chkReverse.Text = "Reverse"
        Me.chkReverse.Location = New System.Drawing.Point(486, 45)
        Me.chkReverse.Name = "chkReverse"
        Me.chkReverse.Size = New System.Drawing.Size(75, 17)
        Me.chkReverse.TabIndex = 10
        '
        'cmdFind
        '
        Me.cmdFind.Text = "FIND"
        Me.cmdFind.Location = New System.Drawing.Point(572, 41)
        Me.cmdFind.Name = "cmdFind"
        Me.cmdFind.Size = New System.Drawing.Size(75, 25)
        Me.cmdFind.TabIndex = 11
        '
        'cmdFindNext
        '
        Me.cmdFindNext.Text = "FIND NEXT"
        Me.cmdFindNext.Location = New System.Drawing.Point(653, 41)
        Me.cmdFindNext.Name = "cmdFindNext"
        Me.cmdFindNext.Size = New System.Drawing.Size(90, 25)
        Me.cmdFindNext.TabIndex = 12
        '
        'rtbText
        '
        Me.rtbText.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rtbText.AcceptsTab = True
        Me.rtbText.Location = New System.Drawing.Point(12, 75)
        Me.rtbText.Name = "rtbText"
        Me.rtbText.Size = New System.Drawing.Size(760, 475)
        Me.rtbText.TabIndex = 13
        '
        'dlgPageSetup
        '
        '
        'frmEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 562)
        Me.Controls.Add(Me.rtbText)
        Me.Controls.Add(Me.cmdFindNext)
        Me.Controls.Add(Me.cmdFind)
        Me.Controls.Add(Me.chkReverse)
        Me.Controls.Add(Me.chkWhole)
        Me.Controls.Add(Me.chkCase)
        Me.Controls.Add(Me.txtFind)
        Me.Controls.Add(Me.lblFind)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.cmdPageSetup)
        Me.Controls.Add(Me.cmdInsert)
        Me.Controls.Add(Me.cmbFields)
        Me.Controls.Add(Me.lblFields)
        Me.Name = "frmEdit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Edit Document"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblFields As System.Windows.Forms.Label
    Friend WithEvents cmbFields As System.Windows.Forms.ComboBox
    Friend WithEvents cmdInsert As System.Windows.Forms.Button
    Friend WithEvents cmdPageSetup As System.Windows.Forms.Button
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents lblFind As System.Windows.Forms.Label
    Friend WithEvents txtFind As System.Windows.Forms.TextBox
    Friend WithEvents chkCase As System.Windows.Forms.CheckBox
    Friend WithEvents chkWhole As System.Windows.Forms.CheckBox
    Friend WithEvents chkReverse As System.Windows.Forms.CheckBox
    Friend WithEvents cmdFind As System.Windows.Forms.Button
    Friend WithEvents cmdFindNext As System.Windows.Forms.Button
    Friend WithEvents rtbText As LeaseMaker.RichTextBoxEx
    Friend WithEvents dlgPageSetup As System.Windows.Forms.PageSetupDialog
End Class
