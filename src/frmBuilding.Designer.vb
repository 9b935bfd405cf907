<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBuilding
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
        Me.lblName = New System.Windows.Forms.Label
        Me.txtName = New System.Windows.Forms.TextBox
        Me.lblAddress1 = New System.Windows.Forms.Label
        Me.txtAddress1 = New System.Windows.Forms.TextBox
        Me.lblAddress2 = New System.Windows.Forms.Label
        Me.txtAddress2 = New System.Windows.Forms.TextBox
        Me.lblCity = New System.Windows.Forms.Label
        Me.txtCity = New System.Windows.Forms.TextBox
        Me.lblState = New System.Windows.Forms.Label
        Me.txtState = New System.Windows.Forms.TextBox
        Me.lblZip = New System.Windows.Forms.Label
        Me.txtZip = New System.Windows.Forms.TextBox
        Me.lblTelephone = New System.Windows.Forms.Label
        Me.txtTelephone = New System.Windows.Forms.TextBox
        Me.lblFax = New System.Windows.Forms.Label
        Me.txtFax = New System.Windows.Forms.TextBox
        Me.lblContact = New System.Windows.Forms.Label
        Me.txtContact = New System.Windows.Forms.TextBox
        Me.lblOwnerName = New System.Windows.Forms.Label
        Me.txtOwnerName = New System.Windows.Forms.TextBox
        Me.lblOwnerAddress1 = New System.Windows.Forms.Label
        Me.txtOwnerAddress1 = New System.Windows.Forms.TextBox
        Me.lblOwnerAddress2 = New System.Windows.Forms.Label
        Me.txtOwnerAddress2 = New System.Windows.Forms.TextBox
        Me.lblOwnerAddress3 = New System.Windows.Forms.Label
        Me.txtOwnerAddress3 = New System.Windows.Forms.TextBox
        Me.lblOwnerBank = New System.Windows.Forms.Label
        Me.txtOwnerBank = New System.Windows.Forms.TextBox
        Me.cmdSave = New System.Windows.Forms.Button
        Me.cmdLeases = New System.Windows.Forms.Button
        Me.cmdClose = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lblName
        '
        Me.lblName.Text = "Name"
        Me.lblName.Location = New System.Drawing.Point(12, 15)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(100, 13)
        Me.lblName.TabIndex = 0
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(118, 12)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(300, 20)
        Me.txtName.TabIndex = 1
        '
        'lblAddress1
        '
        Me.lblAddress1.Text = "Address 1"
        Me.lblAddress1.Location = New System.Drawing.Point(12, 41)
        Me.lblAddress1.Name = "lblAddress1"
        Me.lblAddress1.Size = New System.Drawing.Size(100, 13)
        Me.lblAddress1.TabIndex = 2
        '
        'txtAddress1
        '
        Me.txtAddress1.Location = New System.Drawing.Point(118, 38)
        Me.txtAddress1.Name = "txtAddress1"
        Me.txtAddress1.Size = New System.Drawing.Size(300, 20)
        Me.txtAddress1.TabIndex = 3
        '
        'lblAddress2
        '
        Me.lblAddress2.Text = "Address 2"
        Me.lblAddress2.Location = New System.Drawing.Point(12, 67)
        Me.lblAddress2.Name = "lblAddress2"
        Me.lblAddress2.Size = New System.Drawing.Size(100, 13)
        Me.lblAddress2.TabIndex = 4
        '
        'txtAddress2
        '
        Me.txtAddress2.Location = New System.Drawing.Point(118, 64)
        Me.txtAddress2.Name = "txtAddress2"
        Me.txtAddress2.Size = New System.Drawing.Size(300, 20)
        Me.txtAddress2.TabIndex = 5
        '
        'lblCity
        '
        Me.lblCity.Text = "City"
        Me.lblCity.Location = New System.Drawing.Point(12, 93)
        Me.lblCity.Name = "lblCity"
        Me.lblCity.Size = New System.Drawing.Size(100, 13)
        Me.lblCity.TabIndex = 6
        '
        'txtCity
        '
        Me.txtCity.Location = New System.Drawing.Point(118, 90)
        Me.txtCity.Name = "txtCity"
        Me.txtCity.Size = New System.Drawing.Size(300, 20)
        Me.txtCity.TabIndex = 7
        '
        'lblState
        '
        Me.lblState.Text = "State"
        Me.lblState.Location = New System.Drawing.Point(12, 119)
        Me.lblState.Name = "lblState"
        Me.lblState.Size = New System.Drawing.Size(100, 13)
        Me.lblState.TabIndex = 8
        '
        'txtState
        '
        Me.txtState.Location = New System.Drawing.Point(118, 116)
        Me.txtState.Name = "txtState"
        Me.txtState.Size = New System.Drawing.Size(300, 20)
        Me.txtState.TabIndex = 9
        '
        'lblZip
        '
        Me.lblZip.Text = "Zip"
        Me.lblZip.Location = New System.Drawing.Point(12, 145)
        Me.lblZip.Name = "lblZip"
        Me.lblZip.Size = New System.Drawing.Size(100, 13)
        Me.lblZip.TabIndex = 10
        '
        'txtZip
        '
        Me.txtZip.Location = New System.Drawing.Point(118, 142)
        Me.txtZip.Name = "txtZip"
        Me.txtZip.Size = New System.Drawing.Size(300, 20)
        Me.txtZip.TabIndex = 11
        '
        'lblTelephone
        '
        Me.lblTelephone.Text = "Telephone"
        Me.lblTelephone.Location = New System.Drawing.Point(12, 171)
        Me.lblTelephone.Name = "lblTelephone"
        Me.lblTelephone.Size = New System.Drawing.Size(100, 13)
        Me.lblTelephone.TabIndex = 12
        '
        'txtTelephone
        '
        Me.txtTelephone.Location = New System.Drawing.Point(118, 168)
        Me.txtTelephone.Name = "txtTelephone"
        Me.txtTelephone.Size = New System.Drawing.Size(300, 20)
        Me.txtTelephone.TabIndex = 13
        '
        'lblFax
        '
        Me.lblFax.Text = "Fax"
        Me.lblFax.Location = New System.Drawing.Point(12, 197)
        Me.lblFax.Name = "lblFax"
        Me.lblFax.Size = New System.Drawing.Size(100, 13)
        Me.lblFax.TabIndex = 14
        '
        'txtFax
        '
        Me.txtFax.Location = New System.Drawing.Point(118, 194)
        Me.txtFax.Name = "txtFax"
        Me.txtFax.Size = New System.Drawing.Size(300, 20)
        Me.txtFax.TabIndex = 15
        '
        'lblContact
        '
        Me.lblContact.Text = "Contact"
        Me.lblContact.Location = New System.Drawing.Point(12, 223)
        Me.lblContact.Name = "lblContact"
        Me.lblContact.Size = New System.Drawing.Size(100, 13)
        Me.lblContact.TabIndex = 16
        '
        'txtContact
        '
        Me.txtContact.Location = New System.Drawing.Point(118, 220)
        Me.txtContact.Name = "txtContact"
        Me.txtContact.Size = New System.Drawing.Size(300, 20)
        Me.txtContact.TabIndex = 17
        '
        'lblOwnerName
        '
        Me.lblOwnerName.Text = "Owner Name"
        Me.lblOwnerName.Location = New System.Drawing.Point(12, 249)
        Me.lblOwnerName.Name = "lblOwnerName"
        Me.lblOwnerName.Size = New System.Drawing.Size(100, 13)
        Me.lblOwnerName.TabIndex = 18
        '
        'txtOwnerName
        '
        Me.txtOwnerName.Location = New System.Drawing.Point(118, 246)
        Me.txtOwnerName.Name = "txtOwnerName"
        Me.txtOwnerName.Size = New System.Drawing.Size(300, 20)
        Me.txtOwnerName.TabIndex = 19
        '
        'lblOwnerAddress1
        '
        Me.lblOwnerAddress1.Text = "Owner Address 1"
        Me.lblOwnerAddress1.Location = New System.Drawing.Point(12, 275)
        Me.lblOwnerAddress1.Name = "lblOwnerAddress1"
        Me.lblOwnerAddress1.Size = New System.Drawing.Size(100, 13)
        Me.lblOwnerAddress1.TabIndex = 20
        '
        'txtOwnerAddress1
        '
        Me.txtOwnerAddress1.Location = New System.Drawing.Point(118, 272)
        Me.txtOwnerAddress1.Name = "txtOwnerAddress1"
        Me.txtOwnerAddress1.Size = New System.Drawing.Size(300, 20)
        Me.txtOwnerAddress1.TabIndex = 21
        '
        'lblOwnerAddress2
        '
        Me.lblOwnerAddress2.Text = "Owner Address 2"
        Me.lblOwnerAddress2.Location = New System.Drawing.Point(12, 301)
        Me.lblOwnerAddress2.Name = "lblOwnerAddress2"
        Me.lblOwnerAddress2.Size = New System.Drawing.Size(100, 13)
        Me.lblOwnerAddress2.TabIndex = 22
        '
        'txtOwnerAddress2
        '
        Me.txtOwnerAddress2.Location = New System.Drawing.Point(118, 298)
        Me.txtOwnerAddress2.Name = "txtOwnerAddress2"
        Me.txtOwnerAddress2.Size = New System.Drawing.Size(300, 20)
        Me.txtOwnerAddress2.TabIndex = 23
        '
        'lblOwnerAddress3
        '
        Me.lblOwnerAddress3.Text = "Owner Address 3"
        Me.lblOwnerAddress3.Location = New System.Drawing.Point(12, 327)
        Me.lblOwnerAddress3.Name = "lblOwnerAddress3"
        Me.lblOwnerAddress3.Size = New System.Drawing.Size(100, 13)
        Me.lblOwnerAddress3.TabIndex = 24
        '
        'txtOwnerAddress3
        '
        Me.txtOwnerAddress3.Location = New System.Drawing.Point(118, 324)
        Me.txtOwnerAddress3.Name = "txtOwnerAddress3"
        Me.txtOwnerAddress3.Size = New System.Drawing.Size(300, 20)
        Me.txtOwnerAddress3.TabIndex = 25
        '
        'lblOwnerBank
        '
        Me.lblOwnerBank.Text = "Owner Bank"
        Me.lblOwnerBank.Location = New System.Drawing.Point(12, 353)
        Me.lblOwnerBank.Name = "lblOwnerBank"
        Me.lblOwnerBank.Size = New System.Drawing.Size(100, 13)
        Me.lblOwnerBank.TabIndex = 26
        '
        'txtOwnerBank
        '
        Me.txtOwnerBank.Location = New System.Drawing.Point(118, 350)
        Me.txtOwnerBank.Name = "txtOwnerBank"
        Me.txtOwnerBank.Size = New System.Drawing.Size(300, 20)
        Me.txtOwnerBank.TabIndex = 27
        '
        'cmdSave
        '
        Me.cmdSave.Text = "SAVE"
        Me.cmdSave.Location = New System.Drawing.Point(118, 386)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(90, 27)
        Me.cmdSave.TabIndex = 28
        '
        'cmdLeases
        '
        Me.cmdLeases.Text = "Standard Leases"
        Me.cmdLeases.Location = New System.Drawing.Point(218, 386)
        Me.cmdLeases.Name = "cmdLeases"
        Me.cmdLeases.Size = New System.Drawing.Size(110, 27)
        Me.cmdLeases.TabIndex = 29
        '
        'cmdClose
        '
        Me.cmdClose.Text = "CLOSE"
        Me.cmdClose.Location = New System.Drawing.Point(338, 386)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(80, 27)
        Me.cmdClose.TabIndex = 30
        '
        'frmBuilding
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(432, 426)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.cmdLeases)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.txtOwnerBank)
        Me.Controls.Add(Me.lblOwnerBank)
        Me.Controls.Add(Me.txtOwnerAddress3)
        Me.Controls.Add(Me.lblOwnerAddress3)
        Me.Controls.Add(Me.txtOwnerAddress2)
        Me.Controls.Add(Me.lblOwnerAddress2)
        Me.Controls.Add(Me.txtOwnerAddress1)
        Me.Controls.Add(Me.lblOwnerAddress1)
        Me.Controls.Add(Me.txtOwnerName)
        Me.Controls.Add(Me.lblOwnerName)
        Me.Controls.Add(Me.txtContact)
        Me.Controls.Add(Me.lblContact)
        Me.Controls.Add(Me.txtFax)
        Me.Controls.Add(Me.lblFax)
        Me.Controls.Add(Me.txtTelephone)
        Me.Controls.Add(Me.lblTelephone)
        Me.Controls.Add(Me.txtZip)
        Me.Controls.Add(Me.lblZip)
        Me.Controls.Add(Me.txtState)
        Me.Controls.Add(Me.lblState)
        Me.Controls.Add(Me.txtCity)
        Me.Controls.Add(Me.lblCity)
        Me.Controls.Add(Me.txtAddress2)
        Me.Controls.Add(Me.lblAddress2)
        Me.Controls.Add(Me.txtAddress1)
        Me.Controls.Add(Me.lblAddress1)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.lblName)
        Me.Name = "frmBuilding"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Building"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents lblAddress1 As System.Windows.Forms.Label
    Friend WithEvents txtAddress1 As System.Windows.Forms.TextBox
    Friend WithEvents lblAddress2 As System.Windows.Forms.Label
    Friend WithEvents txtAddress2 As System.Windows.Forms.TextBox
    Friend WithEvents lblCity As System.Windows.Forms.Label
    Friend WithEvents txtCity As System.Windows.Forms.TextBox
    Friend WithEvents lblState As System.Windows.Forms.Label
    Friend WithEvents txtState As System.Windows.Forms.TextBox
    Friend WithEvents lblZip As System.Windows.Forms.Label
    Friend WithEvents txtZip As System.Windows.Forms.TextBox
    Friend WithEvents lblTelephone As System.Windows.Forms.Label
    Friend WithEvents txtTelephone As System.Windows.Forms.TextBox
    Friend WithEvents lblFax As System.Windows.Forms.Label
    Friend WithEvents txtFax As System.Windows.Forms.TextBox
    Friend WithEvents lblContact As System.Windows.Forms.Label
    Friend WithEvents txtContact As System.Windows.Forms.TextBox
    Friend WithEvents lblOwnerName As System.Windows.Forms.Label
    Friend WithEvents txtOwnerName As System.Windows.Forms.TextBox
    Friend WithEvents lblOwnerAddress1 As System.Windows.Forms.Label
    Friend WithEvents txtOwnerAddress1 As System.Windows.Forms.TextBox
    Friend WithEvents lblOwnerAddress2 As System.Windows.Forms.Label
    Friend WithEvents txtOwnerAddress2 As System.Windows.Forms.TextBox
    Friend WithEvents lblOwnerAddress3 As System.Windows.Forms.Label
    Friend WithEvents txtOwnerAddress3 As System.Windows.Forms.TextBox
    Friend WithEvents lblOwnerBank As System.Windows.Forms.Label
    Friend WithEvents txtOwnerBank As System.Windows.Forms.TextBox
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmdLeases As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button
End Class
