<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDocuments
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            Main.saveForm(Me)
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
        Me.grdMaster = New System.Windows.Forms.DataGridView
        Me.ID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.leaseName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DESCRIPTION = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Label1 = New System.Windows.Forms.Label
        Me.grdDocuments = New System.Windows.Forms.DataGridView
        Me.docID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.docType = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.docName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.docDescription = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.lblDocuments = New System.Windows.Forms.Label
        Me.btnLeaseAdd = New System.Windows.Forms.Button
        Me.btnLeaseEdit = New System.Windows.Forms.Button
        Me.btnLeaseDelete = New System.Windows.Forms.Button
        Me.btnDocumentDelete = New System.Windows.Forms.Button
        Me.btnDocumentEdit = New System.Windows.Forms.Button
        Me.btnDocumentAdd = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.lblLegend = New System.Windows.Forms.Label
        Me.btnDocumentEditText = New System.Windows.Forms.Button
        Me.cmdCopy = New System.Windows.Forms.Button
        Me.cmdImport = New System.Windows.Forms.Button
        Me.dlgOpen = New System.Windows.Forms.OpenFileDialog
        Me.cmdConvert = New System.Windows.Forms.Button
        CType(Me.grdMaster, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdDocuments, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grdMaster
        '
        Me.grdMaster.AllowUserToAddRows = False
        Me.grdMaster.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdMaster.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ID, Me.leaseName, Me.DESCRIPTION})
        Me.grdMaster.Location = New System.Drawing.Point(12, 25)
        Me.grdMaster.MultiSelect = False
        Me.grdMaster.Name = "grdMaster"
        Me.grdMaster.ReadOnly = True
        Me.grdMaster.RowHeadersVisible = False
        Me.grdMaster.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdMaster.Size = New System.Drawing.Size(651, 152)
        Me.grdMaster.TabIndex = 0
        '
        'ID
        '
        Me.ID.HeaderText = "ID"
        Me.ID.Name = "ID"
        Me.ID.ReadOnly = True
        Me.ID.Width = 50
        '
        'leaseName
        '
        Me.leaseName.HeaderText = "NAME"
        Me.leaseName.Name = "leaseName"
        Me.leaseName.ReadOnly = True
        Me.leaseName.Width = 275
        '
        'DESCRIPTION
        '
        Me.DESCRIPTION.HeaderText = "DESCRIPTION"
        Me.DESCRIPTION.Name = "DESCRIPTION"
        Me.DESCRIPTION.ReadOnly = True
        Me.DESCRIPTION.Width = 300
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(126, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "STANDARD LEASES"
        '
        'grdDocuments
        '
        Me.grdDocuments.AllowUserToAddRows = False
        Me.grdDocuments.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdDocuments.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.docID, Me.docType, Me.docName, Me.docDescription})
        Me.grdDocuments.Location = New System.Drawing.Point(12, 217)
        Me.grdDocuments.MultiSelect = False
        Me.grdDocuments.Name = "grdDocuments"
        Me.grdDocuments.ReadOnly = True
        Me.grdDocuments.RowHeadersVisible = False
        Me.grdDocuments.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdDocuments.Size = New System.Drawing.Size(651, 150)
        Me.grdDocuments.TabIndex = 2
        '
        'docID
        '
        Me.docID.HeaderText = "ID"
        Me.docID.Name = "docID"
        Me.docID.ReadOnly = True
        Me.docID.Width = 50
        '
        'docType
        '
        Me.docType.HeaderText = "TYPE"
        Me.docType.Name = "docType"
        Me.docType.ReadOnly = True
        Me.docType.Width = 35
        '
        'docName
        '
        Me.docName.HeaderText = "NAME"
        Me.docName.Name = "docName"
        Me.docName.ReadOnly = True
        Me.docName.Width = 275
        '
        'docDescription
        '
        Me.docDescription.HeaderText = "DESCRIPTION"
        Me.docDescription.Name = "docDescription"
        Me.docDescription.ReadOnly = True
        Me.docDescription.Width = 275
        '
        'lblDocuments
        '
        Me.lblDocuments.AutoSize = True
        Me.lblDocuments.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDocuments.Location = New System.Drawing.Point(12, 201)
        Me.lblDocuments.Name = "lblDocuments"
        Me.lblDocuments.Size = New System.Drawing.Size(85, 13)
        Me.lblDocuments.TabIndex = 3
        Me.lblDocuments.Text = "DOCUMENTS"
        '
        'btnLeaseAdd
        '
        Me.btnLeaseAdd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLeaseAdd.Location = New System.Drawing.Point(669, 25)
        Me.btnLeaseAdd.Name = "btnLeaseAdd"
        Me.btnLeaseAdd.Size = New System.Drawing.Size(75, 23)
        Me.btnLeaseAdd.TabIndex = 4
        Me.btnLeaseAdd.Text = "ADD"
        Me.btnLeaseAdd.UseVisualStyleBackColor = True
        '
        'btnLeaseEdit
        '
        Me.btnLeaseEdit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLeaseEdit.Location = New System.Drawing.Point(669, 54)
        Me.btnLeaseEdit.Name = "btnLeaseEdit"
        Me.btnLeaseEdit.Size = New System.Drawing.Size(75, 23)
        Me.btnLeaseEdit.TabIndex = 5
        Me.btnLeaseEdit.Text = "EDIT"
        Me.btnLeaseEdit.UseVisualStyleBackColor = True
        '
        'btnLeaseDelete
        '
        Me.btnLeaseDelete.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLeaseDelete.Location = New System.Drawing.Point(669, 83)
        Me.btnLeaseDelete.Name = "btnLeaseDelete"
        Me.btnLeaseDelete.Size = New System.Drawing.Size(75, 23)
        Me.btnLeaseDelete.TabIndex = 6
        Me.btnLeaseDelete.Text = "DELETE"
        Me.btnLeaseDelete.UseVisualStyleBackColor = True
        '
        'btnDocumentDelete
        '
        Me.btnDocumentDelete.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDocumentDelete.Location = New System.Drawing.Point(669, 321)
        Me.btnDocumentDelete.Name = "btnDocumentDelete"
        Me.btnDocumentDelete.Size = New System.Drawing.Size(75, 25)
        Me.btnDocumentDelete.TabIndex = 9
        Me.btnDocumentDelete.Text = "DELETE"
        Me.btnDocumentDelete.UseVisualStyleBackColor = True
        '
        'btnDocumentEdit
        '
        Me.btnDocumentEdit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDocumentEdit.Location = New System.Drawing.Point(669, 216)
        Me.btnDocumentEdit.Name = "btnDocumentEdit"
        Me.btnDocumentEdit.Size = New System.Drawing.Size(75, 23)
        Me.btnDocumentEdit.TabIndex = 8
        Me.btnDocumentEdit.Text = "EDIT"
        Me.btnDocumentEdit.UseVisualStyleBackColor = True
        '
        'btnDocumentAdd
        '
        Me.btnDocumentAdd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDocumentAdd.Location = New System.Drawing.Point(669, 193)
        Me.btnDocumentAdd.Name = "btnDocumentAdd"
        Me.btnDocumentAdd.Size = New System.Drawing.Size(75, 23)
        Me.btnDocumentAdd.TabIndex = 7
        Me.btnDocumentAdd.Text = "ADD"
        Me.btnDocumentAdd.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.Location = New System.Drawing.Point(669, 381)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 10
        Me.btnClose.Text = "CLOSE"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'lblLegend
        '
        Me.lblLegend.AutoSize = True
        Me.lblLegend.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblLegend.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.lblLegend.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLegend.Location = New System.Drawing.Point(107, 370)
        Me.lblLegend.Name = "lblLegend"
        Me.lblLegend.Size = New System.Drawing.Size(257, 15)
        Me.lblLegend.TabIndex = 11
        Me.lblLegend.Text = "Types: T = Template, C = Clause, R = Rider"
        '
        'btnDocumentEditText
        '
        Me.btnDocumentEditText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDocumentEditText.Location = New System.Drawing.Point(669, 285)
        Me.btnDocumentEditText.Name = "btnDocumentEditText"
        Me.btnDocumentEditText.Size = New System.Drawing.Size(75, 36)
        Me.btnDocumentEditText.TabIndex = 12
        Me.btnDocumentEditText.Text = "EDIT PAGES"
        Me.btnDocumentEditText.UseVisualStyleBackColor = True
        '
        'cmdCopy
        '
        Me.cmdCopy.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCopy.Location = New System.Drawing.Point(669, 239)
        Me.cmdCopy.Name = "cmdCopy"
        Me.cmdCopy.Size = New System.Drawing.Size(75, 23)
        Me.cmdCopy.TabIndex = 13
        Me.cmdCopy.Text = "COPY"
        Me.cmdCopy.UseVisualStyleBackColor = True
        '
        'cmdImport
        '
        Me.cmdImport.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdImport.Location = New System.Drawing.Point(669, 262)
        Me.cmdImport.Name = "cmdImport"
        Me.cmdImport.Size = New System.Drawing.Size(75, 23)
        Me.cmdImport.TabIndex = 14
        Me.cmdImport.Text = "IMPORT"
        Me.cmdImport.UseVisualStyleBackColor = True
        '
        'cmdConvert
        '
        Me.cmdConvert.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdConvert.Location = New System.Drawing.Point(669, 346)
        Me.cmdConvert.Name = "cmdConvert"
        Me.cmdConvert.Size = New System.Drawing.Size(75, 25)
        Me.cmdConvert.TabIndex = 15
        Me.cmdConvert.Text = "CONVERT"
        Me.cmdConvert.UseVisualStyleBackColor = True
        '
        'frmDocuments
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ClientSize = New System.Drawing.Size(761, 416)
        Me.Controls.Add(Me.cmdConvert)
        Me.Controls.Add(Me.cmdImport)
        Me.Controls.Add(Me.cmdCopy)
        Me.Controls.Add(Me.btnDocumentEditText)
        Me.Controls.Add(Me.lblLegend)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnDocumentDelete)
        Me.Controls.Add(Me.btnDocumentEdit)
        Me.Controls.Add(Me.btnDocumentAdd)
        Me.Controls.Add(Me.btnLeaseDelete)
        Me.Controls.Add(Me.btnLeaseEdit)
        Me.Controls.Add(Me.btnLeaseAdd)
        Me.Controls.Add(Me.lblDocuments)
        Me.Controls.Add(Me.grdDocuments)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.grdMaster)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDocuments"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Manage Documents"
        CType(Me.grdMaster, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdDocuments, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents grdMaster As System.Windows.Forms.DataGridView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents grdDocuments As System.Windows.Forms.DataGridView
    Friend WithEvents lblDocuments As System.Windows.Forms.Label
    Friend WithEvents btnLeaseAdd As System.Windows.Forms.Button
    Friend WithEvents btnLeaseEdit As System.Windows.Forms.Button
    Friend WithEvents btnLeaseDelete As System.Windows.Forms.Button
    Friend WithEvents btnDocumentDelete As System.Windows.Forms.Button
    Friend WithEvents btnDocumentEdit As System.Windows.Forms.Button
    Friend WithEvents btnDocumentAdd As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents NameDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblLegend As System.Windows.Forms.Label
    Friend WithEvents btnDocumentEditText As System.Windows.Forms.Button
    Friend WithEvents cmdCopy As System.Windows.Forms.Button
    Friend WithEvents cmdImport As System.Windows.Forms.Button
    Friend WithEvents dlgOpen As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents leaseName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DESCRIPTION As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents docID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents docType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents docName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents docDescription As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cmdConvert As System.Windows.Forms.Button
End Class
