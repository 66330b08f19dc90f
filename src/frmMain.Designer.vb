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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.ListView1 = New System.Windows.Forms.ListView
        Me.pnlBottom = New System.Windows.Forms.Panel
        Me.pbr = New System.Windows.Forms.ProgressBar
        Me.lblSetSize = New System.Windows.Forms.Label
        Me.pbxskin2 = New System.Windows.Forms.PictureBox
        Me.lblStatistics = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.pnlRight = New System.Windows.Forms.Panel
        Me.pnlLeft = New System.Windows.Forms.Panel
        Me.lbx = New System.Windows.Forms.ListBox
        Me.lblGroups = New System.Windows.Forms.Label
        Me.pnlLoad = New System.Windows.Forms.Panel
        Me.lblLoad = New System.Windows.Forms.Label
        Me.pnlItem = New System.Windows.Forms.Panel
        Me.btnItemClose2 = New System.Windows.Forms.Button
        Me.lnkWeblink = New System.Windows.Forms.LinkLabel
        Me.txtItem = New System.Windows.Forms.TextBox
        Me.lbxItemCol = New System.Windows.Forms.ListBox
        Me.btnItemClose = New System.Windows.Forms.Button
        Me.lbxItem = New System.Windows.Forms.ListBox
        Me.lblItem = New System.Windows.Forms.Label
        Me.pbxItem = New System.Windows.Forms.PictureBox
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.muiLoad = New System.Windows.Forms.ToolStripMenuItem
        Me.muiSave = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator
        Me.muiReport = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripSeparator
        Me.muiClose = New System.Windows.Forms.ToolStripMenuItem
        Me.OptionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.muiAdd = New System.Windows.Forms.ToolStripMenuItem
        Me.muiDelete = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator
        Me.muiViewImages = New System.Windows.Forms.ToolStripMenuItem
        Me.muiViewDetails = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.muiSearch = New System.Windows.Forms.ToolStripMenuItem
        Me.muiFull = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripSeparator
        Me.muiSet = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.muiUsage = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripSeparator
        Me.muiBug = New System.Windows.Forms.ToolStripMenuItem
        Me.muiVersion = New System.Windows.Forms.ToolStripMenuItem
        Me.muiUpdate = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator
        Me.muiAbout = New System.Windows.Forms.ToolStripMenuItem
        Me.pnlSearch = New System.Windows.Forms.Panel
        Me.btnCancel = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.cboSearch = New System.Windows.Forms.ComboBox
        Me.lblSearchType = New System.Windows.Forms.Label
        Me.btnGo = New System.Windows.Forms.Button
        Me.txtSearch = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.pnlLoadCol = New System.Windows.Forms.Panel
        Me.pbxskin3 = New System.Windows.Forms.PictureBox
        Me.btnLoadCancel = New System.Windows.Forms.Button
        Me.btnLoadOk = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.cboCollection = New System.Windows.Forms.ComboBox
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.lblColName = New System.Windows.Forms.Label
        Me.tol = New System.Windows.Forms.ToolTip(Me.components)
        Me.pbxSkin1 = New System.Windows.Forms.PictureBox
        Me.xbExit = New garvinor.xbutton
        Me.xbLoad = New garvinor.xbutton
        Me.xbVdtl = New garvinor.xbutton
        Me.xbVimg = New garvinor.xbutton
        Me.xbSet = New garvinor.xbutton
        Me.xbFull = New garvinor.xbutton
        Me.xbSave = New garvinor.xbutton
        Me.xbAdd = New garvinor.xbutton
        Me.xbDelete = New garvinor.xbutton
        Me.xbSearch = New garvinor.xbutton
        Me.xbRpt = New garvinor.xbutton
        Me.lblLoadType = New System.Windows.Forms.Label
        Me.pnlBottom.SuspendLayout()
        CType(Me.pbxskin2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlLoad.SuspendLayout()
        Me.pnlItem.SuspendLayout()
        CType(Me.pbxItem, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel5.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.pnlSearch.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.pnlLoadCol.SuspendLayout()
        CType(Me.pbxskin3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbxSkin1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ListView1
        '
        Me.ListView1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListView1.BackColor = System.Drawing.Color.White
        Me.ListView1.FullRowSelect = True
        Me.ListView1.Location = New System.Drawing.Point(135, 85)
        Me.ListView1.MultiSelect = False
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(818, 534)
        Me.ListView1.TabIndex = 4
        Me.ListView1.UseCompatibleStateImageBehavior = False
        '
        'pnlBottom
        '
        Me.pnlBottom.BackColor = System.Drawing.Color.RoyalBlue
        Me.pnlBottom.Controls.Add(Me.lblLoadType)
        Me.pnlBottom.Controls.Add(Me.pbr)
        Me.pnlBottom.Controls.Add(Me.lblSetSize)
        Me.pnlBottom.Controls.Add(Me.pbxskin2)
        Me.pnlBottom.Controls.Add(Me.lblStatistics)
        Me.pnlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBottom.Location = New System.Drawing.Point(0, 618)
        Me.pnlBottom.Name = "pnlBottom"
        Me.pnlBottom.Size = New System.Drawing.Size(971, 80)
        Me.pnlBottom.TabIndex = 9
        '
        'pbr
        '
        Me.pbr.Location = New System.Drawing.Point(137, 20)
        Me.pbr.Name = "pbr"
        Me.pbr.Size = New System.Drawing.Size(415, 21)
        Me.pbr.TabIndex = 9
        Me.pbr.Visible = False
        '
        'lblSetSize
        '
        Me.lblSetSize.AutoSize = True
        Me.lblSetSize.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSetSize.ForeColor = System.Drawing.Color.White
        Me.lblSetSize.Location = New System.Drawing.Point(138, 33)
        Me.lblSetSize.Name = "lblSetSize"
        Me.lblSetSize.Size = New System.Drawing.Size(11, 13)
        Me.lblSetSize.TabIndex = 14
        Me.lblSetSize.Text = "-"
        '
        'pbxskin2
        '
        Me.pbxskin2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pbxskin2.BackColor = System.Drawing.Color.RoyalBlue
        Me.pbxskin2.Location = New System.Drawing.Point(665, 2)
        Me.pbxskin2.Name = "pbxskin2"
        Me.pbxskin2.Size = New System.Drawing.Size(288, 78)
        Me.pbxskin2.TabIndex = 13
        Me.pbxskin2.TabStop = False
        '
        'lblStatistics
        '
        Me.lblStatistics.AutoSize = True
        Me.lblStatistics.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatistics.ForeColor = System.Drawing.Color.White
        Me.lblStatistics.Location = New System.Drawing.Point(138, 20)
        Me.lblStatistics.Name = "lblStatistics"
        Me.lblStatistics.Size = New System.Drawing.Size(11, 13)
        Me.lblStatistics.TabIndex = 12
        Me.lblStatistics.Text = "-"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(16, 29)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(63, 13)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "Collection"
        '
        'pnlRight
        '
        Me.pnlRight.BackColor = System.Drawing.Color.RoyalBlue
        Me.pnlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.pnlRight.Location = New System.Drawing.Point(952, 0)
        Me.pnlRight.Name = "pnlRight"
        Me.pnlRight.Size = New System.Drawing.Size(19, 618)
        Me.pnlRight.TabIndex = 10
        '
        'pnlLeft
        '
        Me.pnlLeft.BackColor = System.Drawing.Color.RoyalBlue
        Me.pnlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlLeft.Location = New System.Drawing.Point(0, 0)
        Me.pnlLeft.Name = "pnlLeft"
        Me.pnlLeft.Size = New System.Drawing.Size(19, 618)
        Me.pnlLeft.TabIndex = 12
        '
        'lbx
        '
        Me.lbx.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbx.BackColor = System.Drawing.Color.RoyalBlue
        Me.lbx.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lbx.ForeColor = System.Drawing.Color.White
        Me.lbx.FormattingEnabled = True
        Me.lbx.Location = New System.Drawing.Point(19, 112)
        Me.lbx.Name = "lbx"
        Me.lbx.Size = New System.Drawing.Size(116, 221)
        Me.lbx.TabIndex = 13
        '
        'lblGroups
        '
        Me.lblGroups.AutoSize = True
        Me.lblGroups.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGroups.ForeColor = System.Drawing.Color.White
        Me.lblGroups.Location = New System.Drawing.Point(16, 84)
        Me.lblGroups.Name = "lblGroups"
        Me.lblGroups.Size = New System.Drawing.Size(47, 13)
        Me.lblGroups.TabIndex = 14
        Me.lblGroups.Text = "Groups"
        '
        'pnlLoad
        '
        Me.pnlLoad.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlLoad.BackColor = System.Drawing.Color.White
        Me.pnlLoad.Controls.Add(Me.lblLoad)
        Me.pnlLoad.Location = New System.Drawing.Point(137, 86)
        Me.pnlLoad.Name = "pnlLoad"
        Me.pnlLoad.Size = New System.Drawing.Size(816, 532)
        Me.pnlLoad.TabIndex = 17
        Me.pnlLoad.Visible = False
        '
        'lblLoad
        '
        Me.lblLoad.AutoSize = True
        Me.lblLoad.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLoad.Location = New System.Drawing.Point(2, 1)
        Me.lblLoad.Margin = New System.Windows.Forms.Padding(0)
        Me.lblLoad.Name = "lblLoad"
        Me.lblLoad.Size = New System.Drawing.Size(117, 25)
        Me.lblLoad.TabIndex = 0
        Me.lblLoad.Text = "Loading..."
        Me.lblLoad.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlItem
        '
        Me.pnlItem.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlItem.BackColor = System.Drawing.Color.White
        Me.pnlItem.Controls.Add(Me.btnItemClose2)
        Me.pnlItem.Controls.Add(Me.lnkWeblink)
        Me.pnlItem.Controls.Add(Me.txtItem)
        Me.pnlItem.Controls.Add(Me.lbxItemCol)
        Me.pnlItem.Controls.Add(Me.btnItemClose)
        Me.pnlItem.Controls.Add(Me.lbxItem)
        Me.pnlItem.Controls.Add(Me.lblItem)
        Me.pnlItem.Controls.Add(Me.pbxItem)
        Me.pnlItem.Location = New System.Drawing.Point(135, 86)
        Me.pnlItem.Name = "pnlItem"
        Me.pnlItem.Size = New System.Drawing.Size(817, 534)
        Me.pnlItem.TabIndex = 18
        Me.pnlItem.Visible = False
        '
        'btnItemClose2
        '
        Me.btnItemClose2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnItemClose2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnItemClose2.Location = New System.Drawing.Point(735, 7)
        Me.btnItemClose2.Name = "btnItemClose2"
        Me.btnItemClose2.Size = New System.Drawing.Size(75, 25)
        Me.btnItemClose2.TabIndex = 7
        Me.btnItemClose2.Text = "< Back"
        Me.btnItemClose2.UseVisualStyleBackColor = True
        '
        'lnkWeblink
        '
        Me.lnkWeblink.AutoSize = True
        Me.lnkWeblink.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkWeblink.Location = New System.Drawing.Point(17, 50)
        Me.lnkWeblink.Name = "lnkWeblink"
        Me.lnkWeblink.Size = New System.Drawing.Size(59, 13)
        Me.lnkWeblink.TabIndex = 6
        Me.lnkWeblink.TabStop = True
        Me.lnkWeblink.Text = "Web Info"
        Me.lnkWeblink.Visible = False
        '
        'txtItem
        '
        Me.txtItem.Location = New System.Drawing.Point(422, 442)
        Me.txtItem.Name = "txtItem"
        Me.txtItem.Size = New System.Drawing.Size(358, 20)
        Me.txtItem.TabIndex = 5
        Me.txtItem.Visible = False
        '
        'lbxItemCol
        '
        Me.lbxItemCol.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lbxItemCol.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbxItemCol.FormattingEnabled = True
        Me.lbxItemCol.Location = New System.Drawing.Point(267, 89)
        Me.lbxItemCol.Name = "lbxItemCol"
        Me.lbxItemCol.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lbxItemCol.SelectionMode = System.Windows.Forms.SelectionMode.None
        Me.lbxItemCol.Size = New System.Drawing.Size(148, 416)
        Me.lbxItemCol.TabIndex = 4
        '
        'btnItemClose
        '
        Me.btnItemClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnItemClose.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnItemClose.Location = New System.Drawing.Point(735, 503)
        Me.btnItemClose.Name = "btnItemClose"
        Me.btnItemClose.Size = New System.Drawing.Size(75, 25)
        Me.btnItemClose.TabIndex = 3
        Me.btnItemClose.Text = "< Back"
        Me.btnItemClose.UseVisualStyleBackColor = True
        '
        'lbxItem
        '
        Me.lbxItem.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lbxItem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbxItem.FormattingEnabled = True
        Me.lbxItem.Location = New System.Drawing.Point(422, 89)
        Me.lbxItem.Name = "lbxItem"
        Me.lbxItem.Size = New System.Drawing.Size(358, 416)
        Me.lbxItem.TabIndex = 2
        '
        'lblItem
        '
        Me.lblItem.AutoSize = True
        Me.lblItem.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblItem.Location = New System.Drawing.Point(17, 26)
        Me.lblItem.Name = "lblItem"
        Me.lblItem.Size = New System.Drawing.Size(36, 16)
        Me.lblItem.TabIndex = 1
        Me.lblItem.Text = "xxxx"
        '
        'pbxItem
        '
        Me.pbxItem.Location = New System.Drawing.Point(20, 90)
        Me.pbxItem.Name = "pbxItem"
        Me.pbxItem.Size = New System.Drawing.Size(256, 256)
        Me.pbxItem.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pbxItem.TabIndex = 0
        Me.pbxItem.TabStop = False
        '
        'Panel5
        '
        Me.Panel5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel5.Controls.Add(Me.MenuStrip1)
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(971, 26)
        Me.Panel5.TabIndex = 21
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.OptionsToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(971, 24)
        Me.MenuStrip1.TabIndex = 20
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.muiLoad, Me.muiSave, Me.ToolStripMenuItem3, Me.muiReport, Me.ToolStripMenuItem6, Me.muiClose})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(35, 20)
        Me.FileToolStripMenuItem.Text = "&File"
        '
        'muiLoad
        '
        Me.muiLoad.Image = CType(resources.GetObject("muiLoad.Image"), System.Drawing.Image)
        Me.muiLoad.ImageTransparentColor = System.Drawing.Color.White
        Me.muiLoad.Name = "muiLoad"
        Me.muiLoad.Size = New System.Drawing.Size(173, 32)
        Me.muiLoad.Text = "&Load Worksheet"
        '
        'muiSave
        '
        Me.muiSave.Image = CType(resources.GetObject("muiSave.Image"), System.Drawing.Image)
        Me.muiSave.ImageTransparentColor = System.Drawing.Color.White
        Me.muiSave.Name = "muiSave"
        Me.muiSave.Size = New System.Drawing.Size(173, 32)
        Me.muiSave.Text = "&Save Worksheet"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(170, 6)
        '
        'muiReport
        '
        Me.muiReport.Image = CType(resources.GetObject("muiReport.Image"), System.Drawing.Image)
        Me.muiReport.ImageTransparentColor = System.Drawing.Color.White
        Me.muiReport.Name = "muiReport"
        Me.muiReport.Size = New System.Drawing.Size(173, 32)
        Me.muiReport.Text = "Report Wizard"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(170, 6)
        '
        'muiClose
        '
        Me.muiClose.Image = CType(resources.GetObject("muiClose.Image"), System.Drawing.Image)
        Me.muiClose.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.muiClose.ImageTransparentColor = System.Drawing.Color.White
        Me.muiClose.Name = "muiClose"
        Me.muiClose.Size = New System.Drawing.Size(173, 32)
        Me.muiClose.Text = "Exit GarviNor"
        '
        'OptionsToolStripMenuItem
        '
        Me.OptionsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.muiAdd, Me.muiDelete, Me.ToolStripMenuItem2, Me.muiViewImages, Me.muiViewDetails, Me.ToolStripMenuItem1, Me.muiSearch, Me.muiFull, Me.ToolStripMenuItem5, Me.muiSet})
        Me.OptionsToolStripMenuItem.Name = "OptionsToolStripMenuItem"
        Me.OptionsToolStripMenuItem.Size = New System.Drawing.Size(56, 20)
        Me.OptionsToolStripMenuItem.Text = "&Options"
        '
        'muiAdd
        '
        Me.muiAdd.Image = CType(resources.GetObject("muiAdd.Image"), System.Drawing.Image)
        Me.muiAdd.ImageTransparentColor = System.Drawing.Color.White
        Me.muiAdd.Name = "muiAdd"
        Me.muiAdd.Size = New System.Drawing.Size(192, 22)
        Me.muiAdd.Text = "&Add Record"
        '
        'muiDelete
        '
        Me.muiDelete.Image = CType(resources.GetObject("muiDelete.Image"), System.Drawing.Image)
        Me.muiDelete.ImageTransparentColor = System.Drawing.Color.White
        Me.muiDelete.Name = "muiDelete"
        Me.muiDelete.Size = New System.Drawing.Size(192, 22)
        Me.muiDelete.Text = "&Delete Record"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(189, 6)
        '
        'muiViewImages
        '
        Me.muiViewImages.Image = CType(resources.GetObject("muiViewImages.Image"), System.Drawing.Image)
        Me.muiViewImages.ImageTransparentColor = System.Drawing.Color.White
        Me.muiViewImages.Name = "muiViewImages"
        Me.muiViewImages.Size = New System.Drawing.Size(192, 22)
        Me.muiViewImages.Text = "View &Image Mode"
        '
        'muiViewDetails
        '
        Me.muiViewDetails.Image = CType(resources.GetObject("muiViewDetails.Image"), System.Drawing.Image)
        Me.muiViewDetails.ImageTransparentColor = System.Drawing.Color.White
        Me.muiViewDetails.Name = "muiViewDetails"
        Me.muiViewDetails.Size = New System.Drawing.Size(192, 22)
        Me.muiViewDetails.Text = "View D&etails Mode"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(189, 6)
        '
        'muiSearch
        '
        Me.muiSearch.Image = CType(resources.GetObject("muiSearch.Image"), System.Drawing.Image)
        Me.muiSearch.ImageTransparentColor = System.Drawing.Color.White
        Me.muiSearch.Name = "muiSearch"
        Me.muiSearch.Size = New System.Drawing.Size(192, 22)
        Me.muiSearch.Text = "&Search"
        '
        'muiFull
        '
        Me.muiFull.Image = CType(resources.GetObject("muiFull.Image"), System.Drawing.Image)
        Me.muiFull.ImageTransparentColor = System.Drawing.Color.White
        Me.muiFull.Name = "muiFull"
        Me.muiFull.Size = New System.Drawing.Size(192, 22)
        Me.muiFull.Text = "Show &Full List"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(189, 6)
        '
        'muiSet
        '
        Me.muiSet.Image = CType(resources.GetObject("muiSet.Image"), System.Drawing.Image)
        Me.muiSet.ImageTransparentColor = System.Drawing.Color.White
        Me.muiSet.Name = "muiSet"
        Me.muiSet.Size = New System.Drawing.Size(192, 22)
        Me.muiSet.Text = "&Configuration Settings"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.muiUsage, Me.ToolStripMenuItem7, Me.muiBug, Me.muiVersion, Me.muiUpdate, Me.ToolStripMenuItem4, Me.muiAbout})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(40, 20)
        Me.HelpToolStripMenuItem.Text = "&Help"
        '
        'muiUsage
        '
        Me.muiUsage.Name = "muiUsage"
        Me.muiUsage.Size = New System.Drawing.Size(183, 22)
        Me.muiUsage.Text = "Using GarviNor"
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(180, 6)
        '
        'muiBug
        '
        Me.muiBug.Name = "muiBug"
        Me.muiBug.Size = New System.Drawing.Size(183, 22)
        Me.muiBug.Text = "Send Bug Report"
        '
        'muiVersion
        '
        Me.muiVersion.Name = "muiVersion"
        Me.muiVersion.Size = New System.Drawing.Size(183, 22)
        Me.muiVersion.Text = "View Version Control"
        '
        'muiUpdate
        '
        Me.muiUpdate.Name = "muiUpdate"
        Me.muiUpdate.Size = New System.Drawing.Size(183, 22)
        Me.muiUpdate.Text = "Check For Updates"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(180, 6)
        '
        'muiAbout
        '
        Me.muiAbout.Name = "muiAbout"
        Me.muiAbout.Size = New System.Drawing.Size(183, 22)
        Me.muiAbout.Text = "About GarviNor"
        '
        'pnlSearch
        '
        Me.pnlSearch.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlSearch.BackColor = System.Drawing.Color.RoyalBlue
        Me.pnlSearch.Controls.Add(Me.btnCancel)
        Me.pnlSearch.Controls.Add(Me.Label3)
        Me.pnlSearch.Controls.Add(Me.cboSearch)
        Me.pnlSearch.Controls.Add(Me.lblSearchType)
        Me.pnlSearch.Controls.Add(Me.btnGo)
        Me.pnlSearch.Controls.Add(Me.txtSearch)
        Me.pnlSearch.Controls.Add(Me.Label2)
        Me.pnlSearch.Controls.Add(Me.Label1)
        Me.pnlSearch.Location = New System.Drawing.Point(135, 29)
        Me.pnlSearch.Name = "pnlSearch"
        Me.pnlSearch.Size = New System.Drawing.Size(818, 55)
        Me.pnlSearch.TabIndex = 21
        Me.pnlSearch.Visible = False
        '
        'btnCancel
        '
        Me.btnCancel.FlatAppearance.BorderColor = System.Drawing.Color.RoyalBlue
        Me.btnCancel.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.btnCancel.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Silver
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.btnCancel.ForeColor = System.Drawing.Color.White
        Me.btnCancel.Location = New System.Drawing.Point(678, 26)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(78, 20)
        Me.btnCancel.TabIndex = 17
        Me.btnCancel.Text = "Cancel Search"
        Me.btnCancel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(119, 12)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(68, 13)
        Me.Label3.TabIndex = 16
        Me.Label3.Text = "Search Type"
        '
        'cboSearch
        '
        Me.cboSearch.FormattingEnabled = True
        Me.cboSearch.Location = New System.Drawing.Point(122, 26)
        Me.cboSearch.Name = "cboSearch"
        Me.cboSearch.Size = New System.Drawing.Size(121, 21)
        Me.cboSearch.TabIndex = 15
        '
        'lblSearchType
        '
        Me.lblSearchType.AutoSize = True
        Me.lblSearchType.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSearchType.ForeColor = System.Drawing.Color.White
        Me.lblSearchType.Location = New System.Drawing.Point(317, 12)
        Me.lblSearchType.Name = "lblSearchType"
        Me.lblSearchType.Size = New System.Drawing.Size(12, 13)
        Me.lblSearchType.TabIndex = 14
        Me.lblSearchType.Text = "x"
        '
        'btnGo
        '
        Me.btnGo.FlatAppearance.BorderColor = System.Drawing.Color.RoyalBlue
        Me.btnGo.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DimGray
        Me.btnGo.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Silver
        Me.btnGo.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnGo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.btnGo.ForeColor = System.Drawing.Color.White
        Me.btnGo.Location = New System.Drawing.Point(597, 26)
        Me.btnGo.Name = "btnGo"
        Me.btnGo.Size = New System.Drawing.Size(78, 20)
        Me.btnGo.TabIndex = 13
        Me.btnGo.Text = "Start Search"
        Me.btnGo.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnGo.UseVisualStyleBackColor = True
        '
        'txtSearch
        '
        Me.txtSearch.Location = New System.Drawing.Point(320, 26)
        Me.txtSearch.MaxLength = 30
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(271, 20)
        Me.txtSearch.TabIndex = 12
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(6, 3)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(57, 16)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "Search"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(249, 33)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 13)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "Search Text"
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.pnlLoadCol)
        Me.Panel1.Controls.Add(Me.xbExit)
        Me.Panel1.Controls.Add(Me.xbLoad)
        Me.Panel1.Controls.Add(Me.xbVdtl)
        Me.Panel1.Controls.Add(Me.xbVimg)
        Me.Panel1.Controls.Add(Me.xbSet)
        Me.Panel1.Controls.Add(Me.xbFull)
        Me.Panel1.Controls.Add(Me.xbSave)
        Me.Panel1.Controls.Add(Me.xbAdd)
        Me.Panel1.Controls.Add(Me.xbDelete)
        Me.Panel1.Controls.Add(Me.xbSearch)
        Me.Panel1.Controls.Add(Me.xbRpt)
        Me.Panel1.Location = New System.Drawing.Point(135, 29)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(819, 55)
        Me.Panel1.TabIndex = 22
        '
        'pnlLoadCol
        '
        Me.pnlLoadCol.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlLoadCol.BackColor = System.Drawing.Color.RoyalBlue
        Me.pnlLoadCol.Controls.Add(Me.pbxskin3)
        Me.pnlLoadCol.Controls.Add(Me.btnLoadCancel)
        Me.pnlLoadCol.Controls.Add(Me.btnLoadOk)
        Me.pnlLoadCol.Controls.Add(Me.Label5)
        Me.pnlLoadCol.Controls.Add(Me.cboCollection)
        Me.pnlLoadCol.Location = New System.Drawing.Point(64, 0)
        Me.pnlLoadCol.Name = "pnlLoadCol"
        Me.pnlLoadCol.Size = New System.Drawing.Size(753, 55)
        Me.pnlLoadCol.TabIndex = 33
        Me.pnlLoadCol.Visible = False
        '
        'pbxskin3
        '
        Me.pbxskin3.BackColor = System.Drawing.Color.RoyalBlue
        Me.pbxskin3.Location = New System.Drawing.Point(488, 0)
        Me.pbxskin3.Name = "pbxskin3"
        Me.pbxskin3.Size = New System.Drawing.Size(264, 55)
        Me.pbxskin3.TabIndex = 18
        Me.pbxskin3.TabStop = False
        '
        'btnLoadCancel
        '
        Me.btnLoadCancel.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnLoadCancel.ForeColor = System.Drawing.Color.White
        Me.btnLoadCancel.Location = New System.Drawing.Point(407, 12)
        Me.btnLoadCancel.Name = "btnLoadCancel"
        Me.btnLoadCancel.Size = New System.Drawing.Size(75, 21)
        Me.btnLoadCancel.TabIndex = 17
        Me.btnLoadCancel.Text = "Cancel"
        Me.btnLoadCancel.UseVisualStyleBackColor = True
        '
        'btnLoadOk
        '
        Me.btnLoadOk.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnLoadOk.ForeColor = System.Drawing.Color.White
        Me.btnLoadOk.Location = New System.Drawing.Point(325, 12)
        Me.btnLoadOk.Name = "btnLoadOk"
        Me.btnLoadOk.Size = New System.Drawing.Size(75, 21)
        Me.btnLoadOk.TabIndex = 16
        Me.btnLoadOk.Text = "OK"
        Me.btnLoadOk.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(30, 20)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(86, 13)
        Me.Label5.TabIndex = 15
        Me.Label5.Text = "Select Collection"
        '
        'cboCollection
        '
        Me.cboCollection.FormattingEnabled = True
        Me.cboCollection.Location = New System.Drawing.Point(122, 12)
        Me.cboCollection.Name = "cboCollection"
        Me.cboCollection.Size = New System.Drawing.Size(197, 21)
        Me.cboCollection.TabIndex = 14
        '
        'lblColName
        '
        Me.lblColName.AutoSize = True
        Me.lblColName.ForeColor = System.Drawing.Color.White
        Me.lblColName.Location = New System.Drawing.Point(19, 51)
        Me.lblColName.Name = "lblColName"
        Me.lblColName.Size = New System.Drawing.Size(0, 13)
        Me.lblColName.TabIndex = 23
        '
        'tol
        '
        Me.tol.IsBalloon = True
        Me.tol.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.tol.ToolTipTitle = "This Record"
        '
        'pbxSkin1
        '
        Me.pbxSkin1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.pbxSkin1.BackColor = System.Drawing.Color.RoyalBlue
        Me.pbxSkin1.Location = New System.Drawing.Point(0, 334)
        Me.pbxSkin1.Name = "pbxSkin1"
        Me.pbxSkin1.Size = New System.Drawing.Size(135, 364)
        Me.pbxSkin1.TabIndex = 24
        Me.pbxSkin1.TabStop = False
        '
        'xbExit
        '
        Me.xbExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.xbExit.ButtonImageIndex = 9
        Me.xbExit.ButtonText = "exit"
        Me.xbExit.Location = New System.Drawing.Point(724, 4)
        Me.xbExit.Name = "xbExit"
        Me.xbExit.Size = New System.Drawing.Size(50, 50)
        Me.xbExit.TabIndex = 32
        '
        'xbLoad
        '
        Me.xbLoad.ButtonImageIndex = 8
        Me.xbLoad.ButtonText = "load"
        Me.xbLoad.Location = New System.Drawing.Point(9, 2)
        Me.xbLoad.Name = "xbLoad"
        Me.xbLoad.Size = New System.Drawing.Size(50, 50)
        Me.xbLoad.TabIndex = 31
        '
        'xbVdtl
        '
        Me.xbVdtl.ButtonImageIndex = 7
        Me.xbVdtl.ButtonText = "details"
        Me.xbVdtl.Location = New System.Drawing.Point(453, 4)
        Me.xbVdtl.Name = "xbVdtl"
        Me.xbVdtl.Size = New System.Drawing.Size(50, 50)
        Me.xbVdtl.TabIndex = 30
        '
        'xbVimg
        '
        Me.xbVimg.ButtonImageIndex = 6
        Me.xbVimg.ButtonText = "images"
        Me.xbVimg.Location = New System.Drawing.Point(397, 3)
        Me.xbVimg.Name = "xbVimg"
        Me.xbVimg.Size = New System.Drawing.Size(50, 50)
        Me.xbVimg.TabIndex = 29
        '
        'xbSet
        '
        Me.xbSet.ButtonImageIndex = 5
        Me.xbSet.ButtonText = "config"
        Me.xbSet.Location = New System.Drawing.Point(341, 3)
        Me.xbSet.Name = "xbSet"
        Me.xbSet.Size = New System.Drawing.Size(50, 50)
        Me.xbSet.TabIndex = 28
        '
        'xbFull
        '
        Me.xbFull.ButtonImageIndex = 3
        Me.xbFull.ButtonText = "full list"
        Me.xbFull.Location = New System.Drawing.Point(284, 3)
        Me.xbFull.Name = "xbFull"
        Me.xbFull.Size = New System.Drawing.Size(50, 50)
        Me.xbFull.TabIndex = 27
        '
        'xbSave
        '
        Me.xbSave.ButtonImageIndex = 2
        Me.xbSave.ButtonText = "save"
        Me.xbSave.Location = New System.Drawing.Point(64, 2)
        Me.xbSave.Name = "xbSave"
        Me.xbSave.Size = New System.Drawing.Size(50, 50)
        Me.xbSave.TabIndex = 26
        '
        'xbAdd
        '
        Me.xbAdd.ButtonImageIndex = 1
        Me.xbAdd.ButtonText = "add"
        Me.xbAdd.Location = New System.Drawing.Point(119, 2)
        Me.xbAdd.Name = "xbAdd"
        Me.xbAdd.Size = New System.Drawing.Size(50, 50)
        Me.xbAdd.TabIndex = 25
        '
        'xbDelete
        '
        Me.xbDelete.ButtonImageIndex = 4
        Me.xbDelete.ButtonText = "delete"
        Me.xbDelete.Location = New System.Drawing.Point(174, 2)
        Me.xbDelete.Name = "xbDelete"
        Me.xbDelete.Size = New System.Drawing.Size(50, 50)
        Me.xbDelete.TabIndex = 24
        '
        'xbSearch
        '
        Me.xbSearch.ButtonImageIndex = 0
        Me.xbSearch.ButtonText = "search"
        Me.xbSearch.Location = New System.Drawing.Point(229, 2)
        Me.xbSearch.Name = "xbSearch"
        Me.xbSearch.Size = New System.Drawing.Size(50, 50)
        Me.xbSearch.TabIndex = 23
        '
        'xbRpt
        '
        Me.xbRpt.ButtonImageIndex = 10
        Me.xbRpt.ButtonText = "report"
        Me.xbRpt.Location = New System.Drawing.Point(509, 4)
        Me.xbRpt.Name = "xbRpt"
        Me.xbRpt.Size = New System.Drawing.Size(50, 50)
        Me.xbRpt.TabIndex = 35
        '
        'lblLoadType
        '
        Me.lblLoadType.AutoSize = True
        Me.lblLoadType.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLoadType.ForeColor = System.Drawing.Color.White
        Me.lblLoadType.Location = New System.Drawing.Point(138, 46)
        Me.lblLoadType.Name = "lblLoadType"
        Me.lblLoadType.Size = New System.Drawing.Size(11, 13)
        Me.lblLoadType.TabIndex = 15
        Me.lblLoadType.Text = "-"
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.RoyalBlue
        Me.ClientSize = New System.Drawing.Size(971, 698)
        Me.Controls.Add(Me.pbxSkin1)
        Me.Controls.Add(Me.lblColName)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.lblGroups)
        Me.Controls.Add(Me.lbx)
        Me.Controls.Add(Me.pnlLeft)
        Me.Controls.Add(Me.pnlRight)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.pnlSearch)
        Me.Controls.Add(Me.pnlBottom)
        Me.Controls.Add(Me.pnlLoad)
        Me.Controls.Add(Me.ListView1)
        Me.Controls.Add(Me.pnlItem)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "GarviNor - "
        Me.pnlBottom.ResumeLayout(False)
        Me.pnlBottom.PerformLayout()
        CType(Me.pbxskin2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlLoad.ResumeLayout(False)
        Me.pnlLoad.PerformLayout()
        Me.pnlItem.ResumeLayout(False)
        Me.pnlItem.PerformLayout()
        CType(Me.pbxItem, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.pnlSearch.ResumeLayout(False)
        Me.pnlSearch.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.pnlLoadCol.ResumeLayout(False)
        Me.pnlLoadCol.PerformLayout()
        CType(Me.pbxskin3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbxSkin1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents pnlBottom As System.Windows.Forms.Panel
    Friend WithEvents pnlRight As System.Windows.Forms.Panel
    Friend WithEvents pbr As System.Windows.Forms.ProgressBar
    Friend WithEvents pnlLeft As System.Windows.Forms.Panel
    Friend WithEvents lbx As System.Windows.Forms.ListBox
    Friend WithEvents lblGroups As System.Windows.Forms.Label
    Friend WithEvents pnlLoad As System.Windows.Forms.Panel
    Friend WithEvents lblLoad As System.Windows.Forms.Label
    Friend WithEvents pnlItem As System.Windows.Forms.Panel
    Friend WithEvents pbxItem As System.Windows.Forms.PictureBox
    Friend WithEvents lbxItem As System.Windows.Forms.ListBox
    Friend WithEvents lblItem As System.Windows.Forms.Label
    Friend WithEvents btnItemClose As System.Windows.Forms.Button
    Friend WithEvents lbxItemCol As System.Windows.Forms.ListBox
    Friend WithEvents txtItem As System.Windows.Forms.TextBox
    Friend WithEvents lnkWeblink As System.Windows.Forms.LinkLabel
    Friend WithEvents lblStatistics As System.Windows.Forms.Label
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents muiClose As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents pnlSearch As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtSearch As System.Windows.Forms.TextBox
    Friend WithEvents lblSearchType As System.Windows.Forms.Label
    Friend WithEvents cboSearch As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents xbSearch As garvinor.xbutton
    Friend WithEvents xbDelete As garvinor.xbutton
    Friend WithEvents xbAdd As garvinor.xbutton
    Friend WithEvents xbSave As garvinor.xbutton
    Friend WithEvents xbFull As garvinor.xbutton
    Friend WithEvents btnGo As System.Windows.Forms.Button
    Friend WithEvents xbVdtl As garvinor.xbutton
    Friend WithEvents xbVimg As garvinor.xbutton
    Friend WithEvents xbSet As garvinor.xbutton
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents OptionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents muiDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents muiViewImages As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents muiViewDetails As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents muiAdd As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents muiLoad As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents muiSave As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents muiSearch As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents muiFull As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents xbLoad As garvinor.xbutton
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents muiSet As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents xbExit As garvinor.xbutton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents pnlLoadCol As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cboCollection As System.Windows.Forms.ComboBox
    Friend WithEvents btnLoadCancel As System.Windows.Forms.Button
    Friend WithEvents btnLoadOk As System.Windows.Forms.Button
    Friend WithEvents muiReport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents xbRpt As garvinor.xbutton
    Friend WithEvents lblColName As System.Windows.Forms.Label
    Friend WithEvents muiAbout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents muiVersion As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents muiBug As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents muiUsage As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tol As System.Windows.Forms.ToolTip
    Friend WithEvents btnItemClose2 As System.Windows.Forms.Button
    Friend WithEvents pbxSkin1 As System.Windows.Forms.PictureBox
    Friend WithEvents pbxskin2 As System.Windows.Forms.PictureBox
    Friend WithEvents pbxskin3 As System.Windows.Forms.PictureBox
    Friend WithEvents lblSetSize As System.Windows.Forms.Label
    Friend WithEvents muiUpdate As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblLoadType As System.Windows.Forms.Label

End Class
