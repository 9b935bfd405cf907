<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGetSaved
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
        Me.grdTenants = New System.Windows.Forms.DataGridView
        Me.Renter = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Building = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SavedOn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Filename = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cmdLoad = New System.Windows.Forms.Button
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.cmdDelete = New System.Windows.Forms.Button
        Me.lblRemove = New System.Windows.Forms.Label
        Me.dtRemove = New System.Windows.Forms.DateTimePicker
        Me.cmdRemove = New System.Windows.Forms.Button
        CType(Me.grdTenants, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grdTenants
        '
        Me.grdTenants.AllowUserToAddRows = False
        Me.grdTenants.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdTenants.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Renter, Me.Building, Me.SavedOn, Me.Filename})
        Me.grdTenants.Location = New System.Drawing.Point(2, -3)
        Me.grdTenants.MultiSelect = False
        Me.grdTenants.Name = "grdTenants"
        Me.grdTenants.RowTemplate.Height = 24
        Me.grdTenants.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdTenants.Size = New System.Drawing.Size(711, 265)
        Me.grdTenants.TabIndex = 0
        '
        'Renter
        '
        Me.Renter.HeaderText = "Renter"
        Me.Renter.Name = "Renter"
        Me.Renter.ReadOnly = True
        Me.Renter.Width = 200
        '
        'Building
        '
        Me.Building.HeaderText = "Building"
        Me.Building.Name = "Building"
        Me.Building.ReadOnly = True
        Me.Building.Width = 250
        '
        'SavedOn
        '
        Me.SavedOn.HeaderText = "Saved On"
        Me.SavedOn.Name = "SavedOn"
        Me.SavedOn.ReadOnly = True
        Me.SavedOn.Width = 200
        '
        'Filename
        '
        Me.Filename.HeaderText = ""
        Me.Filename.Name = "Filename"
        Me.Filename.Visible = False
        '
        'cmdLoad
        '
        Me.cmdLoad.Location = New System.Drawing.Point(6, 278)
        Me.cmdLoad.Name = "cmdLoad"
        Me.cmdLoad.Size = New System.Drawing.Size(87, 23)
        Me.cmdLoad.TabIndex = 1
        Me.cmdLoad.Text = "LOAD"
        Me.cmdLoad.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(180, 278)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(87, 23)
        Me.cmdCancel.TabIndex = 2
        Me.cmdCancel.Text = "CANCEL"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'cmdDelete
        '
        Me.cmdDelete.Location = New System.Drawing.Point(93, 278)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(87, 23)
        Me.cmdDelete.TabIndex = 3
        Me.cmdDelete.Text = "DELETE"
        Me.cmdDelete.UseVisualStyleBackColor = True
        '
        'lblRemove
        '
        Me.lblRemove.AutoSize = True
        Me.lblRemove.Location = New System.Drawing.Point(277, 281)
        Me.lblRemove.Name = "lblRemove"
        Me.lblRemove.Size = New System.Drawing.Size(228, 17)
        Me.lblRemove.TabIndex = 4
        Me.lblRemove.Text = "Remove renters saved before:"
        '
        'dtRemove
        '
        Me.dtRemove.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtRemove.Location = New System.Drawing.Point(507, 281)
        Me.dtRemove.Name = "dtRemove"
        Me.dtRemove.Size = New System.Drawing.Size(128, 23)
        Me.dtRemove.TabIndex = 5
        '
        'cmdRemove
        '
        Me.cmdRemove.Location = New System.Drawing.Point(638, 281)
        Me.cmdRemove.Name = "cmdRemove"
        Me.cmdRemove.Size = New System.Drawing.Size(51, 23)
        Me.cmdRemove.TabIndex = 6
        Me.cmdRemove.Text = "GO"
        Me.cmdRemove.UseVisualStyleBackColor = True
        '
        'frmGetSaved
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(714, 315)
        Me.Controls.Add(Me.cmdRemove)
        Me.Controls.Add(Me.dtRemove)
        Me.Controls.Add(Me.lblRemove)
        Me.Controls.Add(Me.cmdDelete)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdLoad)
        Me.Controls.Add(Me.grdTenants)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmGetSaved"
        Me.Text = "Retireve Saved Renter Information"
        CType(Me.grdTenants, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents grdTenants As System.Windows.Forms.DataGridView
    Friend WithEvents Renter As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Building As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SavedOn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cmdLoad As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents Filename As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cmdDelete As System.Windows.Forms.Button
    Friend WithEvents lblRemove As System.Windows.Forms.Label
    Friend WithEvents dtRemove As System.Windows.Forms.DateTimePicker
    Friend WithEvents cmdRemove As System.Windows.Forms.Button
End Class
