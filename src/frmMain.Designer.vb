<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.mnuMain = New System.Windows.Forms.MenuStrip()
        Me.itmFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.SetDataLocationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.itmDocuments = New System.Windows.Forms.ToolStripMenuItem()
        Me.itmHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.itmHelpTopics = New System.Windows.Forms.ToolStripMenuItem()
        Me.itmHelpAbout = New System.Windows.Forms.ToolStripMenuItem()
        Me.lstLeases = New System.Windows.Forms.ListBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lstBuildings = New System.Windows.Forms.ListBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmdPrint = New System.Windows.Forms.Button()
        Me.cmdAddBuilding = New System.Windows.Forms.Button()
        Me.cmdEditBuilding = New System.Windows.Forms.Button()
        Me.lstRiders = New System.Windows.Forms.CheckedListBox()
        Me.lstBuildingDocuments = New System.Windows.Forms.ListBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.cmdDelete = New System.Windows.Forms.Button()
        Me.dlgDataLocation = New System.Windows.Forms.FolderBrowserDialog()
        Me.hlpMain = New System.Windows.Forms.HelpProvider()
        Me.cmdLoad = New System.Windows.Forms.Button()
        Me.cmdClearStandard = New System.Windows.Forms.Button()
        Me.cmdClearLease = New System.Windows.Forms.Button()
        Me.cmdClearRiders = New System.Windows.Forms.Button()
        Me.mnuMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'mnuMain
        '
        Me.mnuMain.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.mnuMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.itmFile, Me.itmDocuments, Me.itmHelp})
        Me.mnuMain.Location = New System.Drawing.Point(0, 0)
        Me.mnuMain.Name = "mnuMain"
        Me.mnuMain.Padding = New System.Windows.Forms.Padding(6, 2, 0, 0)
        Me.mnuMain.Size = New System.Drawing.Size(948, 24)
        Me.mnuMain.TabIndex = 1
        Me.mnuMain.Text = "MenuStrip1"
        '
        'itmFile
        '
        Me.itmFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SetDataLocationToolStripMenuItem, Me.ExitToolStripMenuItem})
        Me.itmFile.Name = "itmFile"
        Me.itmFile.Size = New System.Drawing.Size(44, 22)
        Me.itmFile.Text = "Files"
        '
        'SetDataLocationToolStripMenuItem
        '
        Me.SetDataLocationToolStripMenuItem.Name = "SetDataLocationToolStripMenuItem"
        Me.SetDataLocationToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.SetDataLocationToolStripMenuItem.Text = "Set Data Location"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'itmDocuments
        '
        Me.itmDocuments.Name = "itmDocuments"
        Me.itmDocuments.Size = New System.Drawing.Size(131, 22)
        Me.itmDocuments.Text = "Manage Documents"
        '
        'itmHelp
        '
        Me.itmHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.itmHelpTopics, Me.itmHelpAbout})
        Me.itmHelp.Name = "itmHelp"
        Me.itmHelp.Size = New System.Drawing.Size(44, 22)
        Me.itmHelp.Text = "Help"
        '
        'itmHelpTopics
        '
        Me.itmHelpTopics.Name = "itmHelpTopics"
        Me.itmHelpTopics.Size = New System.Drawing.Size(188, 22)
        Me.itmHelpTopics.Text = "Help Topics"
        '
        'itmHelpAbout
        '
        Me.itmHelpAbout.Name = "itmHelpAbout"
        Me.itmHelpAbout.Size = New System.Drawing.Size(188, 22)
        Me.itmHelpAbout.Text = "About Lease Letters"
        '
        'lstLeases
        '
        Me.lstLeases.BackColor = System.Drawing.Color.LightCyan
        Me.lstLeases.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstLeases.FormattingEnabled = True
        Me.hlpMain.SetHelpNavigator(Me.lstLeases, System.Windows.Forms.HelpNavigator.TableOfContents)
        Me.lstLeases.ItemHeight = 16
        Me.lstLeases.Location = New System.Drawing.Point(520, 198)
        Me.lstLeases.Name = "lstLeases"
        Me.hlpMain.SetShowHelp(Me.lstLeases, True)
        Me.lstLeases.Size = New System.Drawing.Size(416, 164)
        Me.lstLeases.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(522, 178)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(132, 17)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Lease Templates"
        '
        'lstBuildings
        '
        Me.lstBuildings.BackColor = System.Drawing.Color.LightCyan
        Me.lstBuildings.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstBuildings.FormattingEnabled = True
        Me.hlpMain.SetHelpKeyword(Me.lstBuildings, "buildings")
        Me.hlpMain.SetHelpNavigator(Me.lstBuildings, System.Windows.Forms.HelpNavigator.TableOfContents)
        Me.lstBuildings.ItemHeight = 16
        Me.lstBuildings.Location = New System.Drawing.Point(12, 56)
        Me.lstBuildings.Name = "lstBuildings"
        Me.hlpMain.SetShowHelp(Me.lstBuildings, True)
        Me.lstBuildings.Size = New System.Drawing.Size(493, 452)
        Me.lstBuildings.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(12, 36)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(74, 17)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Buildings"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(522, 374)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(55, 17)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Riders"
        '
        'cmdPrint
        '
        Me.cmdPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrint.Location = New System.Drawing.Point(333, 535)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Size = New System.Drawing.Size(86, 41)
        Me.cmdPrint.TabIndex = 8
        Me.cmdPrint.Text = "PRINT"
        Me.cmdPrint.UseVisualStyleBackColor = True
        '
        'cmdAddBuilding
        '
        Me.cmdAddBuilding.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAddBuilding.Location = New System.Drawing.Point(10, 535)
        Me.cmdAddBuilding.Name = "cmdAddBuilding"
        Me.cmdAddBuilding.Size = New System.Drawing.Size(75, 41)
        Me.cmdAddBuilding.TabIndex = 9
        Me.cmdAddBuilding.Text = "ADD Building"
        Me.cmdAddBuilding.UseVisualStyleBackColor = True
        '
        'cmdEditBuilding
        '
        Me.cmdEditBuilding.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdEditBuilding.Location = New System.Drawing.Point(85, 535)
        Me.cmdEditBuilding.Name = "cmdEditBuilding"
        Me.cmdEditBuilding.Size = New System.Drawing.Size(75, 41)
        Me.cmdEditBuilding.TabIndex = 10
        Me.cmdEditBuilding.Text = "EDIT Building"
        Me.cmdEditBuilding.UseVisualStyleBackColor = True
        '
        'lstRiders
        '
        Me.lstRiders.BackColor = System.Drawing.Color.LightCyan
        Me.lstRiders.CheckOnClick = True
        Me.lstRiders.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstRiders.FormattingEnabled = True
        Me.hlpMain.SetHelpNavigator(Me.lstRiders, System.Windows.Forms.HelpNavigator.TableOfContents)
        Me.lstRiders.Location = New System.Drawing.Point(520, 392)
        Me.lstRiders.Name = "lstRiders"
        Me.hlpMain.SetShowHelp(Me.lstRiders, True)
        Me.lstRiders.Size = New System.Drawing.Size(416, 184)
        Me.lstRiders.TabIndex = 11
        '
        'lstBuildingDocuments
        '
        Me.lstBuildingDocuments.BackColor = System.Drawing.Color.LightCyan
        Me.lstBuildingDocuments.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstBuildingDocuments.FormattingEnabled = True
        Me.hlpMain.SetHelpNavigator(Me.lstBuildingDocuments, System.Windows.Forms.HelpNavigator.TableOfContents)
        Me.lstBuildingDocuments.ItemHeight = 16
        Me.lstBuildingDocuments.Location = New System.Drawing.Point(520, 54)
        Me.lstBuildingDocuments.Name = "lstBuildingDocuments"
        Me.hlpMain.SetShowHelp(Me.lstBuildingDocuments, True)
        Me.lstBuildingDocuments.Size = New System.Drawing.Size(416, 116)
        Me.lstBuildingDocuments.TabIndex = 12
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(491, 30)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(250, 17)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "Standard Leases for this Building"
        '
        'cmdClose
        '
        Me.cmdClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClose.Location = New System.Drawing.Point(419, 535)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(83, 41)
        Me.cmdClose.TabIndex = 14
        Me.cmdClose.Text = "CLOSE"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'cmdDelete
        '
        Me.cmdDelete.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDelete.Location = New System.Drawing.Point(160, 535)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(75, 41)
        Me.cmdDelete.TabIndex = 15
        Me.cmdDelete.Text = "DELETE Building"
        Me.cmdDelete.UseVisualStyleBackColor = True
        '
        'dlgDataLocation
        '
        Me.dlgDataLocation.RootFolder = System.Environment.SpecialFolder.MyComputer
        '
        'cmdLoad
        '
        Me.cmdLoad.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdLoad.Location = New System.Drawing.Point(241, 514)
        Me.cmdLoad.Name = "cmdLoad"
        Me.cmdLoad.Size = New System.Drawing.Size(86, 73)
        Me.cmdLoad.TabIndex = 16
        Me.cmdLoad.Text = "LOAD PREVIOUS RENTER"
        Me.cmdLoad.UseVisualStyleBackColor = True
        '
        'cmdClearStandard
        '
        Me.cmdClearStandard.Location = New System.Drawing.Point(838, 30)
        Me.cmdClearStandard.Name = "cmdClearStandard"
        Me.cmdClearStandard.Size = New System.Drawing.Size(98, 23)
        Me.cmdClearStandard.TabIndex = 17
        Me.cmdClearStandard.Text = "Clear Selection"
        Me.cmdClearStandard.UseVisualStyleBackColor = True
        '
        'cmdClearLease
        '
        Me.cmdClearLease.Location = New System.Drawing.Point(838, 175)
        Me.cmdClearLease.Name = "cmdClearLease"
        Me.cmdClearLease.Size = New System.Drawing.Size(98, 23)
        Me.cmdClearLease.TabIndex = 18
        Me.cmdClearLease.Text = "Clear Selection"
        Me.cmdClearLease.UseVisualStyleBackColor = True
        '
        'cmdClearRiders
        '
        Me.cmdClearRiders.Location = New System.Drawing.Point(838, 368)
        Me.cmdClearRiders.Name = "cmdClearRiders"
        Me.cmdClearRiders.Size = New System.Drawing.Size(98, 23)
        Me.cmdClearRiders.TabIndex = 19
        Me.cmdClearRiders.Text = "Clear Selections"
        Me.cmdClearRiders.UseVisualStyleBackColor = True
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.ClientSize = New System.Drawing.Size(948, 601)
        Me.Controls.Add(Me.cmdClearRiders)
        Me.Controls.Add(Me.cmdClearLease)
        Me.Controls.Add(Me.cmdClearStandard)
        Me.Controls.Add(Me.cmdLoad)
        Me.Controls.Add(Me.cmdDelete)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lstBuildingDocuments)
        Me.Controls.Add(Me.lstRiders)
        Me.Controls.Add(Me.cmdEditBuilding)
        Me.Controls.Add(Me.cmdAddBuilding)
        Me.Controls.Add(Me.cmdPrint)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lstBuildings)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lstLeases)
        Me.Controls.Add(Me.mnuMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.HelpButton = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.mnuMain
        Me.MaximizeBox = False
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Lease Maker"
        Me.mnuMain.ResumeLayout(False)
        Me.mnuMain.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents mnuMain As System.Windows.Forms.MenuStrip
    Friend WithEvents itmFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lstLeases As System.Windows.Forms.ListBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lstBuildings As System.Windows.Forms.ListBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmdPrint As System.Windows.Forms.Button
    Friend WithEvents cmdAddBuilding As System.Windows.Forms.Button
    Friend WithEvents cmdEditBuilding As System.Windows.Forms.Button
    Friend WithEvents lstRiders As System.Windows.Forms.CheckedListBox
    Friend WithEvents itmDocuments As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents itmHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents itmHelpTopics As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents itmHelpAbout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lstBuildingDocuments As System.Windows.Forms.ListBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents cmdDelete As System.Windows.Forms.Button
    Friend WithEvents SetDataLocationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents dlgDataLocation As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents hlpMain As System.Windows.Forms.HelpProvider
    Friend WithEvents cmdLoad As System.Windows.Forms.Button
    Friend WithEvents cmdClearStandard As System.Windows.Forms.Button
    Friend WithEvents cmdClearLease As System.Windows.Forms.Button
    Friend WithEvents cmdClearRiders As System.Windows.Forms.Button

End Class
