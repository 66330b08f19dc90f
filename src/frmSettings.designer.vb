<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmSettings
   Inherits frmNormal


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
      Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmSettings))
      Me.pnlSettings = New System.Windows.Forms.Panel
      Me.cbxTip = New System.Windows.Forms.CheckBox
      Me.btnDef = New System.Windows.Forms.Button
      Me.btnFor = New System.Windows.Forms.Button
      Me.Label19 = New System.Windows.Forms.Label
      Me.btnBck = New System.Windows.Forms.Button
      Me.Label18 = New System.Windows.Forms.Label
      Me.cboState = New System.Windows.Forms.ComboBox
      Me.Label17 = New System.Windows.Forms.Label
      Me.cbxMove = New System.Windows.Forms.CheckBox
      Me.btnBrowse3 = New System.Windows.Forms.Button
      Me.txtBackupFolder = New System.Windows.Forms.TextBox
      Me.cbxLink = New System.Windows.Forms.CheckBox
      Me.txtLnkCol = New System.Windows.Forms.TextBox
      Me.txtImgCol = New System.Windows.Forms.TextBox
      Me.Label7 = New System.Windows.Forms.Label
      Me.Label6 = New System.Windows.Forms.Label
      Me.Label5 = New System.Windows.Forms.Label
      Me.nudOpacity = New System.Windows.Forms.NumericUpDown
      Me.cbxImageCol = New System.Windows.Forms.CheckBox
      Me.Label2 = New System.Windows.Forms.Label
      Me.cboView = New System.Windows.Forms.ComboBox
      Me.Label1 = New System.Windows.Forms.Label
      Me.lnkSettings = New System.Windows.Forms.LinkLabel
      Me.fbd = New System.Windows.Forms.FolderBrowserDialog
      Me.ofd = New System.Windows.Forms.OpenFileDialog
      Me.lnkMessages = New System.Windows.Forms.LinkLabel
      Me.pnlMessage = New System.Windows.Forms.Panel
      Me.cbxRecalibrate = New System.Windows.Forms.CheckBox
      Me.cbxSaveWarning = New System.Windows.Forms.CheckBox
      Me.cbxDeleteAfter = New System.Windows.Forms.CheckBox
      Me.cbxDeleteBefore = New System.Windows.Forms.CheckBox
      Me.cbxInsertAfter = New System.Windows.Forms.CheckBox
      Me.cbxInsertBefore = New System.Windows.Forms.CheckBox
      Me.Label8 = New System.Windows.Forms.Label
      Me.lnkData = New System.Windows.Forms.LinkLabel
      Me.lnkPrint = New System.Windows.Forms.LinkLabel
      Me.pnlData = New System.Windows.Forms.Panel
      Me.Label29 = New System.Windows.Forms.Label
      Me.cboConnection = New System.Windows.Forms.ComboBox
      Me.Label26 = New System.Windows.Forms.Label
      Me.Label27 = New System.Windows.Forms.Label
      Me.nudHght3 = New System.Windows.Forms.NumericUpDown
      Me.Label28 = New System.Windows.Forms.Label
      Me.nudWdth3 = New System.Windows.Forms.NumericUpDown
      Me.Label23 = New System.Windows.Forms.Label
      Me.Label24 = New System.Windows.Forms.Label
      Me.nudHght2 = New System.Windows.Forms.NumericUpDown
      Me.Label25 = New System.Windows.Forms.Label
      Me.nudWdth2 = New System.Windows.Forms.NumericUpDown
      Me.Label22 = New System.Windows.Forms.Label
      Me.Label21 = New System.Windows.Forms.Label
      Me.nudHght1 = New System.Windows.Forms.NumericUpDown
      Me.Label20 = New System.Windows.Forms.Label
      Me.nudWdth1 = New System.Windows.Forms.NumericUpDown
      Me.Label11 = New System.Windows.Forms.Label
      Me.txtCol3 = New System.Windows.Forms.TextBox
      Me.btnBrowse23 = New System.Windows.Forms.Button
      Me.btnBrowse13 = New System.Windows.Forms.Button
      Me.Label14 = New System.Windows.Forms.Label
      Me.Label16 = New System.Windows.Forms.Label
      Me.txtImageFolder3 = New System.Windows.Forms.TextBox
      Me.txtDataFile3 = New System.Windows.Forms.TextBox
      Me.Label4 = New System.Windows.Forms.Label
      Me.txtCol2 = New System.Windows.Forms.TextBox
      Me.btnBrowse22 = New System.Windows.Forms.Button
      Me.btnBrowse12 = New System.Windows.Forms.Button
      Me.Label9 = New System.Windows.Forms.Label
      Me.Label10 = New System.Windows.Forms.Label
      Me.txtImageFolder2 = New System.Windows.Forms.TextBox
      Me.txtDataFile2 = New System.Windows.Forms.TextBox
      Me.Label3 = New System.Windows.Forms.Label
      Me.txtCol1 = New System.Windows.Forms.TextBox
      Me.btnBrowse2 = New System.Windows.Forms.Button
      Me.btnBrowse1 = New System.Windows.Forms.Button
      Me.Label12 = New System.Windows.Forms.Label
      Me.Label13 = New System.Windows.Forms.Label
      Me.txtImageFolder1 = New System.Windows.Forms.TextBox
      Me.txtDataFile1 = New System.Windows.Forms.TextBox
      Me.Label15 = New System.Windows.Forms.Label
      Me.cld = New System.Windows.Forms.ColorDialog
      Me.pnlButton.SuspendLayout()
      Me.pnlSettings.SuspendLayout()
      CType(Me.nudOpacity, System.ComponentModel.ISupportInitialize).BeginInit()
      Me.pnlMessage.SuspendLayout()
      Me.pnlData.SuspendLayout()
      CType(Me.nudHght3, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.nudWdth3, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.nudHght2, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.nudWdth2, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.nudHght1, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.nudWdth1, System.ComponentModel.ISupportInitialize).BeginInit()
      Me.SuspendLayout()
      '
      'btnUpdate
      '
      Me.btnUpdate.Location = New System.Drawing.Point(400, 5)
      '
      'pnlSettings
      '
      Me.pnlSettings.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
      Me.pnlSettings.Controls.Add(Me.cbxTip)
      Me.pnlSettings.Controls.Add(Me.btnDef)
      Me.pnlSettings.Controls.Add(Me.btnFor)
      Me.pnlSettings.Controls.Add(Me.Label19)
      Me.pnlSettings.Controls.Add(Me.btnBck)
      Me.pnlSettings.Controls.Add(Me.Label18)
      Me.pnlSettings.Controls.Add(Me.cboState)
      Me.pnlSettings.Controls.Add(Me.Label17)
      Me.pnlSettings.Controls.Add(Me.cbxMove)
      Me.pnlSettings.Controls.Add(Me.btnBrowse3)
      Me.pnlSettings.Controls.Add(Me.txtBackupFolder)
      Me.pnlSettings.Controls.Add(Me.cbxLink)
      Me.pnlSettings.Controls.Add(Me.txtLnkCol)
      Me.pnlSettings.Controls.Add(Me.txtImgCol)
      Me.pnlSettings.Controls.Add(Me.Label7)
      Me.pnlSettings.Controls.Add(Me.Label6)
      Me.pnlSettings.Controls.Add(Me.Label5)
      Me.pnlSettings.Controls.Add(Me.nudOpacity)
      Me.pnlSettings.Controls.Add(Me.cbxImageCol)
      Me.pnlSettings.Controls.Add(Me.Label2)
      Me.pnlSettings.Controls.Add(Me.cboView)
      Me.pnlSettings.Controls.Add(Me.Label1)
      Me.pnlSettings.Location = New System.Drawing.Point(132, 4)
      Me.pnlSettings.Name = "pnlSettings"
      Me.pnlSettings.Size = New System.Drawing.Size(526, 396)
      Me.pnlSettings.TabIndex = 4
      '
      'cbxTip
      '
      Me.cbxTip.AutoSize = True
      Me.cbxTip.ForeColor = System.Drawing.Color.White
      Me.cbxTip.Location = New System.Drawing.Point(28, 329)
      Me.cbxTip.Name = "cbxTip"
      Me.cbxTip.Size = New System.Drawing.Size(184, 17)
      Me.cbxTip.TabIndex = 31
      Me.cbxTip.Text = "Show Record Tips In Image View"
      Me.cbxTip.UseVisualStyleBackColor = True
      '
      'btnDef
      '
      Me.btnDef.Location = New System.Drawing.Point(206, 267)
      Me.btnDef.Name = "btnDef"
      Me.btnDef.Size = New System.Drawing.Size(139, 23)
      Me.btnDef.TabIndex = 30
      Me.btnDef.Text = "Reset Default Colours"
      Me.btnDef.UseVisualStyleBackColor = True
      '
      'btnFor
      '
      Me.btnFor.Location = New System.Drawing.Point(126, 291)
      Me.btnFor.Name = "btnFor"
      Me.btnFor.Size = New System.Drawing.Size(75, 23)
      Me.btnFor.TabIndex = 29
      Me.btnFor.UseVisualStyleBackColor = True
      '
      'Label19
      '
      Me.Label19.AutoSize = True
      Me.Label19.ForeColor = System.Drawing.Color.White
      Me.Label19.Location = New System.Drawing.Point(25, 296)
      Me.Label19.Name = "Label19"
      Me.Label19.Size = New System.Drawing.Size(94, 13)
      Me.Label19.TabIndex = 28
      Me.Label19.Text = "Foreground Colour"
      '
      'btnBck
      '
      Me.btnBck.Location = New System.Drawing.Point(125, 267)
      Me.btnBck.Name = "btnBck"
      Me.btnBck.Size = New System.Drawing.Size(75, 23)
      Me.btnBck.TabIndex = 27
      Me.btnBck.UseVisualStyleBackColor = True
      '
      'Label18
      '
      Me.Label18.AutoSize = True
      Me.Label18.ForeColor = System.Drawing.Color.White
      Me.Label18.Location = New System.Drawing.Point(25, 272)
      Me.Label18.Name = "Label18"
      Me.Label18.Size = New System.Drawing.Size(98, 13)
      Me.Label18.TabIndex = 25
      Me.Label18.Text = "Background Colour"
      '
      'cboState
      '
      Me.cboState.FormattingEnabled = True
      Me.cboState.Items.AddRange(New Object() {"Normal", "Maximised"})
      Me.cboState.Location = New System.Drawing.Point(154, 124)
      Me.cboState.Name = "cboState"
      Me.cboState.Size = New System.Drawing.Size(121, 21)
      Me.cboState.TabIndex = 24
      '
      'Label17
      '
      Me.Label17.AutoSize = True
      Me.Label17.ForeColor = System.Drawing.Color.White
      Me.Label17.Location = New System.Drawing.Point(27, 131)
      Me.Label17.Name = "Label17"
      Me.Label17.Size = New System.Drawing.Size(74, 13)
      Me.Label17.TabIndex = 23
      Me.Label17.Text = "Window State"
      '
      'cbxMove
      '
      Me.cbxMove.AutoSize = True
      Me.cbxMove.ForeColor = System.Drawing.Color.White
      Me.cbxMove.Location = New System.Drawing.Point(29, 212)
      Me.cbxMove.Name = "cbxMove"
      Me.cbxMove.Size = New System.Drawing.Size(233, 17)
      Me.cbxMove.TabIndex = 22
      Me.cbxMove.Text = "On Save backup and move sheet to Folder:"
      Me.cbxMove.UseVisualStyleBackColor = True
      '
      'btnBrowse3
      '
      Me.btnBrowse3.FlatStyle = System.Windows.Forms.FlatStyle.Popup
      Me.btnBrowse3.ForeColor = System.Drawing.Color.White
      Me.btnBrowse3.Location = New System.Drawing.Point(449, 234)
      Me.btnBrowse3.Name = "btnBrowse3"
      Me.btnBrowse3.Size = New System.Drawing.Size(54, 20)
      Me.btnBrowse3.TabIndex = 21
      Me.btnBrowse3.Text = "Browse"
      Me.btnBrowse3.UseVisualStyleBackColor = True
      '
      'txtBackupFolder
      '
      Me.txtBackupFolder.Location = New System.Drawing.Point(28, 234)
      Me.txtBackupFolder.Name = "txtBackupFolder"
      Me.txtBackupFolder.ReadOnly = True
      Me.txtBackupFolder.Size = New System.Drawing.Size(422, 20)
      Me.txtBackupFolder.TabIndex = 19
      '
      'cbxLink
      '
      Me.cbxLink.AutoSize = True
      Me.cbxLink.ForeColor = System.Drawing.Color.White
      Me.cbxLink.Location = New System.Drawing.Point(29, 189)
      Me.cbxLink.Name = "cbxLink"
      Me.cbxLink.Size = New System.Drawing.Size(171, 17)
      Me.cbxLink.TabIndex = 18
      Me.cbxLink.Text = "Show Web Link Name Column"
      Me.cbxLink.UseVisualStyleBackColor = True
      '
      'txtLnkCol
      '
      Me.txtLnkCol.Location = New System.Drawing.Point(155, 78)
      Me.txtLnkCol.MaxLength = 20
      Me.txtLnkCol.Name = "txtLnkCol"
      Me.txtLnkCol.Size = New System.Drawing.Size(215, 20)
      Me.txtLnkCol.TabIndex = 15
      '
      'txtImgCol
      '
      Me.txtImgCol.Location = New System.Drawing.Point(155, 55)
      Me.txtImgCol.Name = "txtImgCol"
      Me.txtImgCol.Size = New System.Drawing.Size(215, 20)
      Me.txtImgCol.TabIndex = 14
      '
      'Label7
      '
      Me.Label7.AutoSize = True
      Me.Label7.ForeColor = System.Drawing.Color.White
      Me.Label7.Location = New System.Drawing.Point(27, 83)
      Me.Label7.Name = "Label7"
      Me.Label7.Size = New System.Drawing.Size(122, 13)
      Me.Label7.TabIndex = 13
      Me.Label7.Text = "Web Link Column Name"
      '
      'Label6
      '
      Me.Label6.AutoSize = True
      Me.Label6.ForeColor = System.Drawing.Color.White
      Me.Label6.Location = New System.Drawing.Point(25, 61)
      Me.Label6.Name = "Label6"
      Me.Label6.Size = New System.Drawing.Size(105, 13)
      Me.Label6.TabIndex = 12
      Me.Label6.Text = "Image Column Name"
      '
      'Label5
      '
      Me.Label5.AutoSize = True
      Me.Label5.ForeColor = System.Drawing.Color.White
      Me.Label5.Location = New System.Drawing.Point(27, 108)
      Me.Label5.Name = "Label5"
      Me.Label5.Size = New System.Drawing.Size(99, 13)
      Me.Label5.TabIndex = 11
      Me.Label5.Text = "Form Opacity Value"
      '
      'nudOpacity
      '
      Me.nudOpacity.Location = New System.Drawing.Point(155, 101)
      Me.nudOpacity.Minimum = New Decimal(New Integer() {85, 0, 0, 0})
      Me.nudOpacity.Name = "nudOpacity"
      Me.nudOpacity.Size = New System.Drawing.Size(120, 20)
      Me.nudOpacity.TabIndex = 10
      Me.nudOpacity.Value = New Decimal(New Integer() {85, 0, 0, 0})
      '
      'cbxImageCol
      '
      Me.cbxImageCol.AutoSize = True
      Me.cbxImageCol.ForeColor = System.Drawing.Color.White
      Me.cbxImageCol.Location = New System.Drawing.Point(28, 166)
      Me.cbxImageCol.Name = "cbxImageCol"
      Me.cbxImageCol.Size = New System.Drawing.Size(154, 17)
      Me.cbxImageCol.TabIndex = 3
      Me.cbxImageCol.Text = "Show Image Name Column"
      Me.cbxImageCol.UseVisualStyleBackColor = True
      '
      'Label2
      '
      Me.Label2.AutoSize = True
      Me.Label2.ForeColor = System.Drawing.Color.White
      Me.Label2.Location = New System.Drawing.Point(25, 36)
      Me.Label2.Name = "Label2"
      Me.Label2.Size = New System.Drawing.Size(67, 13)
      Me.Label2.TabIndex = 2
      Me.Label2.Text = "Default View"
      '
      'cboView
      '
      Me.cboView.FormattingEnabled = True
      Me.cboView.Items.AddRange(New Object() {"Details List", "Icon List"})
      Me.cboView.Location = New System.Drawing.Point(155, 30)
      Me.cboView.Name = "cboView"
      Me.cboView.Size = New System.Drawing.Size(215, 21)
      Me.cboView.TabIndex = 1
      '
      'Label1
      '
      Me.Label1.AutoSize = True
      Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold)
      Me.Label1.ForeColor = System.Drawing.Color.White
      Me.Label1.Location = New System.Drawing.Point(391, 4)
      Me.Label1.Name = "Label1"
      Me.Label1.Size = New System.Drawing.Size(130, 17)
      Me.Label1.TabIndex = 0
      Me.Label1.Text = "General Settings"
      '
      'lnkSettings
      '
      Me.lnkSettings.ActiveLinkColor = System.Drawing.Color.Yellow
      Me.lnkSettings.AutoSize = True
      Me.lnkSettings.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lnkSettings.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
      Me.lnkSettings.LinkColor = System.Drawing.Color.White
      Me.lnkSettings.Location = New System.Drawing.Point(12, 21)
      Me.lnkSettings.Name = "lnkSettings"
      Me.lnkSettings.Size = New System.Drawing.Size(101, 13)
      Me.lnkSettings.TabIndex = 17
      Me.lnkSettings.TabStop = True
      Me.lnkSettings.Text = "General Settings"
      Me.lnkSettings.VisitedLinkColor = System.Drawing.Color.White
      '
      'ofd
      '
      Me.ofd.Filter = "Excel Files | *.xls"
      '
      'lnkMessages
      '
      Me.lnkMessages.ActiveLinkColor = System.Drawing.Color.Yellow
      Me.lnkMessages.AutoSize = True
      Me.lnkMessages.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lnkMessages.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
      Me.lnkMessages.LinkColor = System.Drawing.Color.White
      Me.lnkMessages.Location = New System.Drawing.Point(12, 41)
      Me.lnkMessages.Name = "lnkMessages"
      Me.lnkMessages.Size = New System.Drawing.Size(107, 13)
      Me.lnkMessages.TabIndex = 18
      Me.lnkMessages.TabStop = True
      Me.lnkMessages.Text = "Message Settings"
      Me.lnkMessages.VisitedLinkColor = System.Drawing.Color.White
      '
      'pnlMessage
      '
      Me.pnlMessage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
      Me.pnlMessage.Controls.Add(Me.cbxRecalibrate)
      Me.pnlMessage.Controls.Add(Me.cbxSaveWarning)
      Me.pnlMessage.Controls.Add(Me.cbxDeleteAfter)
      Me.pnlMessage.Controls.Add(Me.cbxDeleteBefore)
      Me.pnlMessage.Controls.Add(Me.cbxInsertAfter)
      Me.pnlMessage.Controls.Add(Me.cbxInsertBefore)
      Me.pnlMessage.Controls.Add(Me.Label8)
      Me.pnlMessage.Location = New System.Drawing.Point(132, 4)
      Me.pnlMessage.Name = "pnlMessage"
      Me.pnlMessage.Size = New System.Drawing.Size(526, 396)
      Me.pnlMessage.TabIndex = 19
      Me.pnlMessage.Visible = False
      '
      'cbxRecalibrate
      '
      Me.cbxRecalibrate.AutoSize = True
      Me.cbxRecalibrate.ForeColor = System.Drawing.Color.White
      Me.cbxRecalibrate.Location = New System.Drawing.Point(35, 148)
      Me.cbxRecalibrate.Name = "cbxRecalibrate"
      Me.cbxRecalibrate.Size = New System.Drawing.Size(223, 17)
      Me.cbxRecalibrate.TabIndex = 9
      Me.cbxRecalibrate.Text = "Prompt if Image Recalibration is Required "
      Me.cbxRecalibrate.UseVisualStyleBackColor = True
      '
      'cbxSaveWarning
      '
      Me.cbxSaveWarning.AutoSize = True
      Me.cbxSaveWarning.ForeColor = System.Drawing.Color.White
      Me.cbxSaveWarning.Location = New System.Drawing.Point(35, 126)
      Me.cbxSaveWarning.Name = "cbxSaveWarning"
      Me.cbxSaveWarning.Size = New System.Drawing.Size(333, 17)
      Me.cbxSaveWarning.TabIndex = 8
      Me.cbxSaveWarning.Text = "Show Save Warning Message Prior to Loading of New Collection"
      Me.cbxSaveWarning.UseVisualStyleBackColor = True
      '
      'cbxDeleteAfter
      '
      Me.cbxDeleteAfter.AutoSize = True
      Me.cbxDeleteAfter.ForeColor = System.Drawing.Color.White
      Me.cbxDeleteAfter.Location = New System.Drawing.Point(35, 101)
      Me.cbxDeleteAfter.Name = "cbxDeleteAfter"
      Me.cbxDeleteAfter.Size = New System.Drawing.Size(166, 17)
      Me.cbxDeleteAfter.TabIndex = 7
      Me.cbxDeleteAfter.Text = "Show Message After Deletion"
      Me.cbxDeleteAfter.UseVisualStyleBackColor = True
      '
      'cbxDeleteBefore
      '
      Me.cbxDeleteBefore.AutoSize = True
      Me.cbxDeleteBefore.ForeColor = System.Drawing.Color.White
      Me.cbxDeleteBefore.Location = New System.Drawing.Point(35, 78)
      Me.cbxDeleteBefore.Name = "cbxDeleteBefore"
      Me.cbxDeleteBefore.Size = New System.Drawing.Size(202, 17)
      Me.cbxDeleteBefore.TabIndex = 6
      Me.cbxDeleteBefore.Text = "Show Deletion Confirmation Message"
      Me.cbxDeleteBefore.UseVisualStyleBackColor = True
      '
      'cbxInsertAfter
      '
      Me.cbxInsertAfter.AutoSize = True
      Me.cbxInsertAfter.ForeColor = System.Drawing.Color.White
      Me.cbxInsertAfter.Location = New System.Drawing.Point(35, 55)
      Me.cbxInsertAfter.Name = "cbxInsertAfter"
      Me.cbxInsertAfter.Size = New System.Drawing.Size(162, 17)
      Me.cbxInsertAfter.TabIndex = 5
      Me.cbxInsertAfter.Text = "Show Message After Update"
      Me.cbxInsertAfter.UseVisualStyleBackColor = True
      '
      'cbxInsertBefore
      '
      Me.cbxInsertBefore.AutoSize = True
      Me.cbxInsertBefore.ForeColor = System.Drawing.Color.White
      Me.cbxInsertBefore.Location = New System.Drawing.Point(35, 32)
      Me.cbxInsertBefore.Name = "cbxInsertBefore"
      Me.cbxInsertBefore.Size = New System.Drawing.Size(203, 17)
      Me.cbxInsertBefore.TabIndex = 4
      Me.cbxInsertBefore.Text = "Show Insertion Confirmation Message"
      Me.cbxInsertBefore.UseVisualStyleBackColor = True
      '
      'Label8
      '
      Me.Label8.AutoSize = True
      Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold)
      Me.Label8.ForeColor = System.Drawing.Color.White
      Me.Label8.Location = New System.Drawing.Point(391, 4)
      Me.Label8.Name = "Label8"
      Me.Label8.Size = New System.Drawing.Size(136, 17)
      Me.Label8.TabIndex = 1
      Me.Label8.Text = "Message Settings"
      '
      'lnkData
      '
      Me.lnkData.ActiveLinkColor = System.Drawing.Color.Yellow
      Me.lnkData.AutoSize = True
      Me.lnkData.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lnkData.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
      Me.lnkData.LinkColor = System.Drawing.Color.White
      Me.lnkData.Location = New System.Drawing.Point(12, 63)
      Me.lnkData.Name = "lnkData"
      Me.lnkData.Size = New System.Drawing.Size(84, 13)
      Me.lnkData.TabIndex = 20
      Me.lnkData.TabStop = True
      Me.lnkData.Text = "Data Settings"
      Me.lnkData.VisitedLinkColor = System.Drawing.Color.White
      '
      'lnkPrint
      '
      Me.lnkPrint.ActiveLinkColor = System.Drawing.Color.Yellow
      Me.lnkPrint.AutoSize = True
      Me.lnkPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lnkPrint.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
      Me.lnkPrint.LinkColor = System.Drawing.Color.White
      Me.lnkPrint.Location = New System.Drawing.Point(12, 84)
      Me.lnkPrint.Name = "lnkPrint"
      Me.lnkPrint.Size = New System.Drawing.Size(83, 13)
      Me.lnkPrint.TabIndex = 21
      Me.lnkPrint.TabStop = True
      Me.lnkPrint.Text = "Print Settings"
      Me.lnkPrint.Visible = False
      Me.lnkPrint.VisitedLinkColor = System.Drawing.Color.White
      '
      'pnlData
      '
      Me.pnlData.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
      Me.pnlData.Controls.Add(Me.Label29)
      Me.pnlData.Controls.Add(Me.cboConnection)
      Me.pnlData.Controls.Add(Me.Label26)
      Me.pnlData.Controls.Add(Me.Label27)
      Me.pnlData.Controls.Add(Me.nudHght3)
      Me.pnlData.Controls.Add(Me.Label28)
      Me.pnlData.Controls.Add(Me.nudWdth3)
      Me.pnlData.Controls.Add(Me.Label23)
      Me.pnlData.Controls.Add(Me.Label24)
      Me.pnlData.Controls.Add(Me.nudHght2)
      Me.pnlData.Controls.Add(Me.Label25)
      Me.pnlData.Controls.Add(Me.nudWdth2)
      Me.pnlData.Controls.Add(Me.Label22)
      Me.pnlData.Controls.Add(Me.Label21)
      Me.pnlData.Controls.Add(Me.nudHght1)
      Me.pnlData.Controls.Add(Me.Label20)
      Me.pnlData.Controls.Add(Me.nudWdth1)
      Me.pnlData.Controls.Add(Me.Label11)
      Me.pnlData.Controls.Add(Me.txtCol3)
      Me.pnlData.Controls.Add(Me.btnBrowse23)
      Me.pnlData.Controls.Add(Me.btnBrowse13)
      Me.pnlData.Controls.Add(Me.Label14)
      Me.pnlData.Controls.Add(Me.Label16)
      Me.pnlData.Controls.Add(Me.txtImageFolder3)
      Me.pnlData.Controls.Add(Me.txtDataFile3)
      Me.pnlData.Controls.Add(Me.Label4)
      Me.pnlData.Controls.Add(Me.txtCol2)
      Me.pnlData.Controls.Add(Me.btnBrowse22)
      Me.pnlData.Controls.Add(Me.btnBrowse12)
      Me.pnlData.Controls.Add(Me.Label9)
      Me.pnlData.Controls.Add(Me.Label10)
      Me.pnlData.Controls.Add(Me.txtImageFolder2)
      Me.pnlData.Controls.Add(Me.txtDataFile2)
      Me.pnlData.Controls.Add(Me.Label3)
      Me.pnlData.Controls.Add(Me.txtCol1)
      Me.pnlData.Controls.Add(Me.btnBrowse2)
      Me.pnlData.Controls.Add(Me.btnBrowse1)
      Me.pnlData.Controls.Add(Me.Label12)
      Me.pnlData.Controls.Add(Me.Label13)
      Me.pnlData.Controls.Add(Me.txtImageFolder1)
      Me.pnlData.Controls.Add(Me.txtDataFile1)
      Me.pnlData.Controls.Add(Me.Label15)
      Me.pnlData.Location = New System.Drawing.Point(132, 4)
      Me.pnlData.Name = "pnlData"
      Me.pnlData.Size = New System.Drawing.Size(526, 396)
      Me.pnlData.TabIndex = 22
      '
      'Label29
      '
      Me.Label29.AutoSize = True
      Me.Label29.ForeColor = System.Drawing.Color.White
      Me.Label29.Location = New System.Drawing.Point(26, 67)
      Me.Label29.Name = "Label29"
      Me.Label29.Size = New System.Drawing.Size(61, 13)
      Me.Label29.TabIndex = 44
      Me.Label29.Text = "Connection"
      '
      'cboConnection
      '
      Me.cboConnection.FormattingEnabled = True
      Me.cboConnection.Items.AddRange(New Object() {"Microsoft Excel XP", "Microsoft Excel 2003", "Microsoft Excel 2007"})
      Me.cboConnection.Location = New System.Drawing.Point(98, 59)
      Me.cboConnection.Name = "cboConnection"
      Me.cboConnection.Size = New System.Drawing.Size(177, 21)
      Me.cboConnection.TabIndex = 43
      '
      'Label26
      '
      Me.Label26.AutoSize = True
      Me.Label26.ForeColor = System.Drawing.Color.White
      Me.Label26.Location = New System.Drawing.Point(254, 370)
      Me.Label26.Name = "Label26"
      Me.Label26.Size = New System.Drawing.Size(38, 13)
      Me.Label26.TabIndex = 42
      Me.Label26.Text = "Height"
      '
      'Label27
      '
      Me.Label27.AutoSize = True
      Me.Label27.ForeColor = System.Drawing.Color.White
      Me.Label27.Location = New System.Drawing.Point(151, 370)
      Me.Label27.Name = "Label27"
      Me.Label27.Size = New System.Drawing.Size(35, 13)
      Me.Label27.TabIndex = 41
      Me.Label27.Text = "Width"
      '
      'nudHght3
      '
      Me.nudHght3.Location = New System.Drawing.Point(197, 366)
      Me.nudHght3.Maximum = New Decimal(New Integer() {256, 0, 0, 0})
      Me.nudHght3.Name = "nudHght3"
      Me.nudHght3.Size = New System.Drawing.Size(51, 20)
      Me.nudHght3.TabIndex = 40
      Me.nudHght3.Value = New Decimal(New Integer() {1, 0, 0, 0})
      '
      'Label28
      '
      Me.Label28.AutoSize = True
      Me.Label28.ForeColor = System.Drawing.Color.White
      Me.Label28.Location = New System.Drawing.Point(25, 370)
      Me.Label28.Name = "Label28"
      Me.Label28.Size = New System.Drawing.Size(59, 13)
      Me.Label28.TabIndex = 39
      Me.Label28.Text = "Image Size"
      '
      'nudWdth3
      '
      Me.nudWdth3.Location = New System.Drawing.Point(98, 366)
      Me.nudWdth3.Maximum = New Decimal(New Integer() {256, 0, 0, 0})
      Me.nudWdth3.Name = "nudWdth3"
      Me.nudWdth3.Size = New System.Drawing.Size(51, 20)
      Me.nudWdth3.TabIndex = 38
      Me.nudWdth3.Value = New Decimal(New Integer() {1, 0, 0, 0})
      '
      'Label23
      '
      Me.Label23.AutoSize = True
      Me.Label23.ForeColor = System.Drawing.Color.White
      Me.Label23.Location = New System.Drawing.Point(254, 277)
      Me.Label23.Name = "Label23"
      Me.Label23.Size = New System.Drawing.Size(38, 13)
      Me.Label23.TabIndex = 37
      Me.Label23.Text = "Height"
      '
      'Label24
      '
      Me.Label24.AutoSize = True
      Me.Label24.ForeColor = System.Drawing.Color.White
      Me.Label24.Location = New System.Drawing.Point(151, 277)
      Me.Label24.Name = "Label24"
      Me.Label24.Size = New System.Drawing.Size(35, 13)
      Me.Label24.TabIndex = 36
      Me.Label24.Text = "Width"
      '
      'nudHght2
      '
      Me.nudHght2.Location = New System.Drawing.Point(197, 272)
      Me.nudHght2.Maximum = New Decimal(New Integer() {256, 0, 0, 0})
      Me.nudHght2.Name = "nudHght2"
      Me.nudHght2.Size = New System.Drawing.Size(51, 20)
      Me.nudHght2.TabIndex = 35
      Me.nudHght2.Value = New Decimal(New Integer() {1, 0, 0, 0})
      '
      'Label25
      '
      Me.Label25.AutoSize = True
      Me.Label25.ForeColor = System.Drawing.Color.White
      Me.Label25.Location = New System.Drawing.Point(25, 277)
      Me.Label25.Name = "Label25"
      Me.Label25.Size = New System.Drawing.Size(59, 13)
      Me.Label25.TabIndex = 34
      Me.Label25.Text = "Image Size"
      '
      'nudWdth2
      '
      Me.nudWdth2.Location = New System.Drawing.Point(98, 272)
      Me.nudWdth2.Maximum = New Decimal(New Integer() {256, 0, 0, 0})
      Me.nudWdth2.Name = "nudWdth2"
      Me.nudWdth2.Size = New System.Drawing.Size(51, 20)
      Me.nudWdth2.TabIndex = 33
      Me.nudWdth2.Value = New Decimal(New Integer() {1, 0, 0, 0})
      '
      'Label22
      '
      Me.Label22.AutoSize = True
      Me.Label22.ForeColor = System.Drawing.Color.White
      Me.Label22.Location = New System.Drawing.Point(254, 181)
      Me.Label22.Name = "Label22"
      Me.Label22.Size = New System.Drawing.Size(38, 13)
      Me.Label22.TabIndex = 32
      Me.Label22.Text = "Height"
      '
      'Label21
      '
      Me.Label21.AutoSize = True
      Me.Label21.ForeColor = System.Drawing.Color.White
      Me.Label21.Location = New System.Drawing.Point(151, 181)
      Me.Label21.Name = "Label21"
      Me.Label21.Size = New System.Drawing.Size(35, 13)
      Me.Label21.TabIndex = 31
      Me.Label21.Text = "Width"
      '
      'nudHght1
      '
      Me.nudHght1.Location = New System.Drawing.Point(197, 175)
      Me.nudHght1.Maximum = New Decimal(New Integer() {256, 0, 0, 0})
      Me.nudHght1.Name = "nudHght1"
      Me.nudHght1.Size = New System.Drawing.Size(51, 20)
      Me.nudHght1.TabIndex = 30
      Me.nudHght1.Value = New Decimal(New Integer() {1, 0, 0, 0})
      '
      'Label20
      '
      Me.Label20.AutoSize = True
      Me.Label20.ForeColor = System.Drawing.Color.White
      Me.Label20.Location = New System.Drawing.Point(25, 181)
      Me.Label20.Name = "Label20"
      Me.Label20.Size = New System.Drawing.Size(59, 13)
      Me.Label20.TabIndex = 29
      Me.Label20.Text = "Image Size"
      '
      'nudWdth1
      '
      Me.nudWdth1.Location = New System.Drawing.Point(98, 175)
      Me.nudWdth1.Maximum = New Decimal(New Integer() {256, 0, 0, 0})
      Me.nudWdth1.Name = "nudWdth1"
      Me.nudWdth1.Size = New System.Drawing.Size(51, 20)
      Me.nudWdth1.TabIndex = 28
      Me.nudWdth1.Value = New Decimal(New Integer() {1, 0, 0, 0})
      '
      'Label11
      '
      Me.Label11.AutoSize = True
      Me.Label11.ForeColor = System.Drawing.Color.White
      Me.Label11.Location = New System.Drawing.Point(25, 352)
      Me.Label11.Name = "Label11"
      Me.Label11.Size = New System.Drawing.Size(53, 13)
      Me.Label11.TabIndex = 27
      Me.Label11.Text = "Collection"
      '
      'txtCol3
      '
      Me.txtCol3.Location = New System.Drawing.Point(98, 345)
      Me.txtCol3.MaxLength = 25
      Me.txtCol3.Name = "txtCol3"
      Me.txtCol3.Size = New System.Drawing.Size(177, 20)
      Me.txtCol3.TabIndex = 26
      '
      'btnBrowse23
      '
      Me.btnBrowse23.FlatStyle = System.Windows.Forms.FlatStyle.Popup
      Me.btnBrowse23.ForeColor = System.Drawing.Color.White
      Me.btnBrowse23.Location = New System.Drawing.Point(449, 324)
      Me.btnBrowse23.Name = "btnBrowse23"
      Me.btnBrowse23.Size = New System.Drawing.Size(54, 20)
      Me.btnBrowse23.TabIndex = 25
      Me.btnBrowse23.Text = "Browse"
      Me.btnBrowse23.UseVisualStyleBackColor = True
      '
      'btnBrowse13
      '
      Me.btnBrowse13.FlatStyle = System.Windows.Forms.FlatStyle.Popup
      Me.btnBrowse13.ForeColor = System.Drawing.Color.White
      Me.btnBrowse13.Location = New System.Drawing.Point(449, 302)
      Me.btnBrowse13.Name = "btnBrowse13"
      Me.btnBrowse13.Size = New System.Drawing.Size(54, 20)
      Me.btnBrowse13.TabIndex = 24
      Me.btnBrowse13.Text = "Browse"
      Me.btnBrowse13.UseVisualStyleBackColor = True
      '
      'Label14
      '
      Me.Label14.AutoSize = True
      Me.Label14.ForeColor = System.Drawing.Color.White
      Me.Label14.Location = New System.Drawing.Point(26, 329)
      Me.Label14.Name = "Label14"
      Me.Label14.Size = New System.Drawing.Size(68, 13)
      Me.Label14.TabIndex = 23
      Me.Label14.Text = "Image Folder"
      '
      'Label16
      '
      Me.Label16.AutoSize = True
      Me.Label16.ForeColor = System.Drawing.Color.White
      Me.Label16.Location = New System.Drawing.Point(26, 310)
      Me.Label16.Name = "Label16"
      Me.Label16.Size = New System.Drawing.Size(46, 13)
      Me.Label16.TabIndex = 22
      Me.Label16.Text = "DataFile"
      '
      'txtImageFolder3
      '
      Me.txtImageFolder3.Location = New System.Drawing.Point(98, 324)
      Me.txtImageFolder3.Name = "txtImageFolder3"
      Me.txtImageFolder3.ReadOnly = True
      Me.txtImageFolder3.Size = New System.Drawing.Size(352, 20)
      Me.txtImageFolder3.TabIndex = 21
      '
      'txtDataFile3
      '
      Me.txtDataFile3.Location = New System.Drawing.Point(98, 303)
      Me.txtDataFile3.Name = "txtDataFile3"
      Me.txtDataFile3.ReadOnly = True
      Me.txtDataFile3.Size = New System.Drawing.Size(352, 20)
      Me.txtDataFile3.TabIndex = 20
      '
      'Label4
      '
      Me.Label4.AutoSize = True
      Me.Label4.ForeColor = System.Drawing.Color.White
      Me.Label4.Location = New System.Drawing.Point(25, 258)
      Me.Label4.Name = "Label4"
      Me.Label4.Size = New System.Drawing.Size(53, 13)
      Me.Label4.TabIndex = 19
      Me.Label4.Text = "Collection"
      '
      'txtCol2
      '
      Me.txtCol2.Location = New System.Drawing.Point(98, 251)
      Me.txtCol2.MaxLength = 25
      Me.txtCol2.Name = "txtCol2"
      Me.txtCol2.Size = New System.Drawing.Size(177, 20)
      Me.txtCol2.TabIndex = 18
      '
      'btnBrowse22
      '
      Me.btnBrowse22.FlatStyle = System.Windows.Forms.FlatStyle.Popup
      Me.btnBrowse22.ForeColor = System.Drawing.Color.White
      Me.btnBrowse22.Location = New System.Drawing.Point(449, 230)
      Me.btnBrowse22.Name = "btnBrowse22"
      Me.btnBrowse22.Size = New System.Drawing.Size(54, 20)
      Me.btnBrowse22.TabIndex = 17
      Me.btnBrowse22.Text = "Browse"
      Me.btnBrowse22.UseVisualStyleBackColor = True
      '
      'btnBrowse12
      '
      Me.btnBrowse12.FlatStyle = System.Windows.Forms.FlatStyle.Popup
      Me.btnBrowse12.ForeColor = System.Drawing.Color.White
      Me.btnBrowse12.Location = New System.Drawing.Point(449, 208)
      Me.btnBrowse12.Name = "btnBrowse12"
      Me.btnBrowse12.Size = New System.Drawing.Size(54, 20)
      Me.btnBrowse12.TabIndex = 16
      Me.btnBrowse12.Text = "Browse"
      Me.btnBrowse12.UseVisualStyleBackColor = True
      '
      'Label9
      '
      Me.Label9.AutoSize = True
      Me.Label9.ForeColor = System.Drawing.Color.White
      Me.Label9.Location = New System.Drawing.Point(26, 235)
      Me.Label9.Name = "Label9"
      Me.Label9.Size = New System.Drawing.Size(68, 13)
      Me.Label9.TabIndex = 15
      Me.Label9.Text = "Image Folder"
      '
      'Label10
      '
      Me.Label10.AutoSize = True
      Me.Label10.ForeColor = System.Drawing.Color.White
      Me.Label10.Location = New System.Drawing.Point(26, 216)
      Me.Label10.Name = "Label10"
      Me.Label10.Size = New System.Drawing.Size(46, 13)
      Me.Label10.TabIndex = 14
      Me.Label10.Text = "DataFile"
      '
      'txtImageFolder2
      '
      Me.txtImageFolder2.Location = New System.Drawing.Point(98, 230)
      Me.txtImageFolder2.Name = "txtImageFolder2"
      Me.txtImageFolder2.ReadOnly = True
      Me.txtImageFolder2.Size = New System.Drawing.Size(352, 20)
      Me.txtImageFolder2.TabIndex = 13
      '
      'txtDataFile2
      '
      Me.txtDataFile2.Location = New System.Drawing.Point(98, 209)
      Me.txtDataFile2.Name = "txtDataFile2"
      Me.txtDataFile2.ReadOnly = True
      Me.txtDataFile2.Size = New System.Drawing.Size(352, 20)
      Me.txtDataFile2.TabIndex = 12
      '
      'Label3
      '
      Me.Label3.AutoSize = True
      Me.Label3.ForeColor = System.Drawing.Color.White
      Me.Label3.Location = New System.Drawing.Point(25, 161)
      Me.Label3.Name = "Label3"
      Me.Label3.Size = New System.Drawing.Size(53, 13)
      Me.Label3.TabIndex = 11
      Me.Label3.Text = "Collection"
      '
      'txtCol1
      '
      Me.txtCol1.Location = New System.Drawing.Point(98, 154)
      Me.txtCol1.MaxLength = 25
      Me.txtCol1.Name = "txtCol1"
      Me.txtCol1.Size = New System.Drawing.Size(177, 20)
      Me.txtCol1.TabIndex = 10
      '
      'btnBrowse2
      '
      Me.btnBrowse2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
      Me.btnBrowse2.ForeColor = System.Drawing.Color.White
      Me.btnBrowse2.Location = New System.Drawing.Point(449, 133)
      Me.btnBrowse2.Name = "btnBrowse2"
      Me.btnBrowse2.Size = New System.Drawing.Size(54, 20)
      Me.btnBrowse2.TabIndex = 9
      Me.btnBrowse2.Text = "Browse"
      Me.btnBrowse2.UseVisualStyleBackColor = True
      '
      'btnBrowse1
      '
      Me.btnBrowse1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
      Me.btnBrowse1.ForeColor = System.Drawing.Color.White
      Me.btnBrowse1.Location = New System.Drawing.Point(449, 111)
      Me.btnBrowse1.Name = "btnBrowse1"
      Me.btnBrowse1.Size = New System.Drawing.Size(54, 20)
      Me.btnBrowse1.TabIndex = 8
      Me.btnBrowse1.Text = "Browse"
      Me.btnBrowse1.UseVisualStyleBackColor = True
      '
      'Label12
      '
      Me.Label12.AutoSize = True
      Me.Label12.ForeColor = System.Drawing.Color.White
      Me.Label12.Location = New System.Drawing.Point(26, 138)
      Me.Label12.Name = "Label12"
      Me.Label12.Size = New System.Drawing.Size(68, 13)
      Me.Label12.TabIndex = 7
      Me.Label12.Text = "Image Folder"
      '
      'Label13
      '
      Me.Label13.AutoSize = True
      Me.Label13.ForeColor = System.Drawing.Color.White
      Me.Label13.Location = New System.Drawing.Point(26, 119)
      Me.Label13.Name = "Label13"
      Me.Label13.Size = New System.Drawing.Size(46, 13)
      Me.Label13.TabIndex = 6
      Me.Label13.Text = "DataFile"
      '
      'txtImageFolder1
      '
      Me.txtImageFolder1.Location = New System.Drawing.Point(98, 133)
      Me.txtImageFolder1.Name = "txtImageFolder1"
      Me.txtImageFolder1.ReadOnly = True
      Me.txtImageFolder1.Size = New System.Drawing.Size(352, 20)
      Me.txtImageFolder1.TabIndex = 5
      '
      'txtDataFile1
      '
      Me.txtDataFile1.Location = New System.Drawing.Point(98, 112)
      Me.txtDataFile1.Name = "txtDataFile1"
      Me.txtDataFile1.ReadOnly = True
      Me.txtDataFile1.Size = New System.Drawing.Size(352, 20)
      Me.txtDataFile1.TabIndex = 4
      '
      'Label15
      '
      Me.Label15.AutoSize = True
      Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold)
      Me.Label15.ForeColor = System.Drawing.Color.White
      Me.Label15.Location = New System.Drawing.Point(415, 5)
      Me.Label15.Name = "Label15"
      Me.Label15.Size = New System.Drawing.Size(106, 17)
      Me.Label15.TabIndex = 0
      Me.Label15.Text = "Data Settings"
      '
      'FrmSettings
      '
      Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
      Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
      Me.BackColor = System.Drawing.Color.RoyalBlue
      Me.ClientSize = New System.Drawing.Size(661, 450)
      Me.Controls.Add(Me.lnkPrint)
      Me.Controls.Add(Me.lnkData)
      Me.Controls.Add(Me.lnkMessages)
      Me.Controls.Add(Me.lnkSettings)
      Me.Controls.Add(Me.pnlData)
      Me.Controls.Add(Me.pnlSettings)
      Me.Controls.Add(Me.pnlMessage)
      Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
      Me.Name = "FrmSettings"
      Me.Opacity = 0.9
      Me.Text = "Settings"
      Me.Controls.SetChildIndex(Me.pnlMessage, 0)
      Me.Controls.SetChildIndex(Me.pnlSettings, 0)
      Me.Controls.SetChildIndex(Me.pnlData, 0)
      Me.Controls.SetChildIndex(Me.pnlButton, 0)
      Me.Controls.SetChildIndex(Me.lnkSettings, 0)
      Me.Controls.SetChildIndex(Me.lnkMessages, 0)
      Me.Controls.SetChildIndex(Me.lnkData, 0)
      Me.Controls.SetChildIndex(Me.lnkPrint, 0)
      Me.pnlButton.ResumeLayout(False)
      Me.pnlSettings.ResumeLayout(False)
      Me.pnlSettings.PerformLayout()
      CType(Me.nudOpacity, System.ComponentModel.ISupportInitialize).EndInit()
      Me.pnlMessage.ResumeLayout(False)
      Me.pnlMessage.PerformLayout()
      Me.pnlData.ResumeLayout(False)
      Me.pnlData.PerformLayout()
      CType(Me.nudHght3, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.nudWdth3, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.nudHght2, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.nudWdth2, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.nudHght1, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.nudWdth1, System.ComponentModel.ISupportInitialize).EndInit()
      Me.ResumeLayout(False)
      Me.PerformLayout()

   End Sub
   Friend WithEvents pnlSettings As System.Windows.Forms.Panel
   Friend WithEvents Label1 As System.Windows.Forms.Label
   Friend WithEvents lnkSettings As System.Windows.Forms.LinkLabel
   Friend WithEvents Label2 As System.Windows.Forms.Label
   Friend WithEvents cboView As System.Windows.Forms.ComboBox
   Friend WithEvents cbxImageCol As System.Windows.Forms.CheckBox
   Friend WithEvents fbd As System.Windows.Forms.FolderBrowserDialog
   Friend WithEvents ofd As System.Windows.Forms.OpenFileDialog
   Friend WithEvents Label5 As System.Windows.Forms.Label
   Friend WithEvents nudOpacity As System.Windows.Forms.NumericUpDown
   Friend WithEvents cbxLink As System.Windows.Forms.CheckBox
   Friend WithEvents txtLnkCol As System.Windows.Forms.TextBox
   Friend WithEvents txtImgCol As System.Windows.Forms.TextBox
   Friend WithEvents Label7 As System.Windows.Forms.Label
   Friend WithEvents Label6 As System.Windows.Forms.Label
   Friend WithEvents lnkMessages As System.Windows.Forms.LinkLabel
   Friend WithEvents pnlMessage As System.Windows.Forms.Panel
   Friend WithEvents cbxInsertBefore As System.Windows.Forms.CheckBox
   Friend WithEvents Label8 As System.Windows.Forms.Label
   Friend WithEvents cbxDeleteAfter As System.Windows.Forms.CheckBox
   Friend WithEvents cbxDeleteBefore As System.Windows.Forms.CheckBox
   Friend WithEvents cbxInsertAfter As System.Windows.Forms.CheckBox
   Friend WithEvents lnkData As System.Windows.Forms.LinkLabel
   Friend WithEvents lnkPrint As System.Windows.Forms.LinkLabel
   Friend WithEvents pnlData As System.Windows.Forms.Panel
   Friend WithEvents btnBrowse2 As System.Windows.Forms.Button
   Friend WithEvents btnBrowse1 As System.Windows.Forms.Button
   Friend WithEvents Label12 As System.Windows.Forms.Label
   Friend WithEvents Label13 As System.Windows.Forms.Label
   Friend WithEvents txtImageFolder1 As System.Windows.Forms.TextBox
   Friend WithEvents txtDataFile1 As System.Windows.Forms.TextBox
   Friend WithEvents Label15 As System.Windows.Forms.Label
   Friend WithEvents cbxMove As System.Windows.Forms.CheckBox
   Friend WithEvents btnBrowse3 As System.Windows.Forms.Button
   Friend WithEvents txtBackupFolder As System.Windows.Forms.TextBox
   Friend WithEvents Label3 As System.Windows.Forms.Label
   Friend WithEvents txtCol1 As System.Windows.Forms.TextBox
   Friend WithEvents Label11 As System.Windows.Forms.Label
   Friend WithEvents txtCol3 As System.Windows.Forms.TextBox
   Friend WithEvents btnBrowse23 As System.Windows.Forms.Button
   Friend WithEvents btnBrowse13 As System.Windows.Forms.Button
   Friend WithEvents Label14 As System.Windows.Forms.Label
   Friend WithEvents Label16 As System.Windows.Forms.Label
   Friend WithEvents txtImageFolder3 As System.Windows.Forms.TextBox
   Friend WithEvents txtDataFile3 As System.Windows.Forms.TextBox
   Friend WithEvents Label4 As System.Windows.Forms.Label
   Friend WithEvents txtCol2 As System.Windows.Forms.TextBox
   Friend WithEvents btnBrowse22 As System.Windows.Forms.Button
   Friend WithEvents btnBrowse12 As System.Windows.Forms.Button
   Friend WithEvents Label9 As System.Windows.Forms.Label
   Friend WithEvents Label10 As System.Windows.Forms.Label
   Friend WithEvents txtImageFolder2 As System.Windows.Forms.TextBox
   Friend WithEvents txtDataFile2 As System.Windows.Forms.TextBox
   Friend WithEvents cbxSaveWarning As System.Windows.Forms.CheckBox
   Friend WithEvents cboState As System.Windows.Forms.ComboBox
   Friend WithEvents Label17 As System.Windows.Forms.Label
   Friend WithEvents Label18 As System.Windows.Forms.Label
   Friend WithEvents cld As System.Windows.Forms.ColorDialog
   Friend WithEvents btnBck As System.Windows.Forms.Button
   Friend WithEvents btnFor As System.Windows.Forms.Button
   Friend WithEvents Label19 As System.Windows.Forms.Label
   Friend WithEvents btnDef As System.Windows.Forms.Button
   Friend WithEvents cbxTip As System.Windows.Forms.CheckBox
   Friend WithEvents Label21 As System.Windows.Forms.Label
   Friend WithEvents nudHght1 As System.Windows.Forms.NumericUpDown
   Friend WithEvents Label20 As System.Windows.Forms.Label
   Friend WithEvents nudWdth1 As System.Windows.Forms.NumericUpDown
   Friend WithEvents Label26 As System.Windows.Forms.Label
   Friend WithEvents Label27 As System.Windows.Forms.Label
   Friend WithEvents nudHght3 As System.Windows.Forms.NumericUpDown
   Friend WithEvents Label28 As System.Windows.Forms.Label
   Friend WithEvents nudWdth3 As System.Windows.Forms.NumericUpDown
   Friend WithEvents Label23 As System.Windows.Forms.Label
   Friend WithEvents Label24 As System.Windows.Forms.Label
   Friend WithEvents nudHght2 As System.Windows.Forms.NumericUpDown
   Friend WithEvents Label25 As System.Windows.Forms.Label
   Friend WithEvents nudWdth2 As System.Windows.Forms.NumericUpDown
   Friend WithEvents Label22 As System.Windows.Forms.Label
   Friend WithEvents cbxRecalibrate As System.Windows.Forms.CheckBox
   Friend WithEvents Label29 As System.Windows.Forms.Label
   Friend WithEvents cboConnection As System.Windows.Forms.ComboBox

End Class
