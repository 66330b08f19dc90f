Partial Class FrmRptWiz
    Inherits garvinor.frmReport

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmRptWiz))
        Me.Button1 = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.cboOrient = New System.Windows.Forms.ComboBox
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.cbxImages = New System.Windows.Forms.CheckBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.cboImageSize = New System.Windows.Forms.ComboBox
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.cbxg11 = New System.Windows.Forms.CheckBox
        Me.cbxg10 = New System.Windows.Forms.CheckBox
        Me.cbxg9 = New System.Windows.Forms.CheckBox
        Me.cbxg8 = New System.Windows.Forms.CheckBox
        Me.cbxg7 = New System.Windows.Forms.CheckBox
        Me.cbxg6 = New System.Windows.Forms.CheckBox
        Me.cbxg5 = New System.Windows.Forms.CheckBox
        Me.cbxg4 = New System.Windows.Forms.CheckBox
        Me.cbxg3 = New System.Windows.Forms.CheckBox
        Me.cbxg2 = New System.Windows.Forms.CheckBox
        Me.cbxg1 = New System.Windows.Forms.CheckBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.cbof11 = New System.Windows.Forms.ComboBox
        Me.cbof10 = New System.Windows.Forms.ComboBox
        Me.cbof9 = New System.Windows.Forms.ComboBox
        Me.cbof8 = New System.Windows.Forms.ComboBox
        Me.cbof7 = New System.Windows.Forms.ComboBox
        Me.cbof6 = New System.Windows.Forms.ComboBox
        Me.cbof5 = New System.Windows.Forms.ComboBox
        Me.cbof4 = New System.Windows.Forms.ComboBox
        Me.cbof3 = New System.Windows.Forms.ComboBox
        Me.cbof2 = New System.Windows.Forms.ComboBox
        Me.cbof1 = New System.Windows.Forms.ComboBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.cbow11 = New System.Windows.Forms.ComboBox
        Me.cbow10 = New System.Windows.Forms.ComboBox
        Me.cbow9 = New System.Windows.Forms.ComboBox
        Me.cbow8 = New System.Windows.Forms.ComboBox
        Me.cbow7 = New System.Windows.Forms.ComboBox
        Me.cbow6 = New System.Windows.Forms.ComboBox
        Me.cbow5 = New System.Windows.Forms.ComboBox
        Me.cbow4 = New System.Windows.Forms.ComboBox
        Me.cbow3 = New System.Windows.Forms.ComboBox
        Me.cbow2 = New System.Windows.Forms.ComboBox
        Me.cbow1 = New System.Windows.Forms.ComboBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.cboCol11 = New System.Windows.Forms.ComboBox
        Me.cboCol10 = New System.Windows.Forms.ComboBox
        Me.cboCol9 = New System.Windows.Forms.ComboBox
        Me.cboCol8 = New System.Windows.Forms.ComboBox
        Me.cboCol7 = New System.Windows.Forms.ComboBox
        Me.cboCol6 = New System.Windows.Forms.ComboBox
        Me.cboCol5 = New System.Windows.Forms.ComboBox
        Me.cboCol4 = New System.Windows.Forms.ComboBox
        Me.cboCol3 = New System.Windows.Forms.ComboBox
        Me.cboCol2 = New System.Windows.Forms.ComboBox
        Me.cboCol1 = New System.Windows.Forms.ComboBox
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.txtName = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.lblNPages = New System.Windows.Forms.Label
        Me.lblNRows = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.lblStCalc = New System.Windows.Forms.Label
        Me.lblStRow = New System.Windows.Forms.Label
        Me.lblStGrp = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.lblStImg = New System.Windows.Forms.Label
        Me.lblStCol = New System.Windows.Forms.Label
        Me.lblStOrient = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.Label28 = New System.Windows.Forms.Label
        Me.cboDecimal = New System.Windows.Forms.ComboBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.cboOrder = New System.Windows.Forms.ComboBox
        Me.pnlButton.SuspendLayout()
        CType(Me.dtRpt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtGrp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlButton
        '
        Me.pnlButton.Location = New System.Drawing.Point(0, 539)
        '
        'dtRpt
        '
        Me.dtRpt.TableName = "ReportData"
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Red
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button1.Location = New System.Drawing.Point(462, 514)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(140, 24)
        Me.Button1.TabIndex = 4
        Me.Button1.Text = "Generate Data"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.cboOrient)
        Me.Panel1.Location = New System.Drawing.Point(12, 12)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(244, 41)
        Me.Panel1.TabIndex = 5
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(14, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(58, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Orientation"
        '
        'cboOrient
        '
        Me.cboOrient.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboOrient.FormattingEnabled = True
        Me.cboOrient.Items.AddRange(New Object() {"Portrait", "Landscape"})
        Me.cboOrient.Location = New System.Drawing.Point(78, 10)
        Me.cboOrient.Name = "cboOrient"
        Me.cboOrient.Size = New System.Drawing.Size(148, 21)
        Me.cboOrient.TabIndex = 0
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.cbxImages)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.cboImageSize)
        Me.Panel2.Location = New System.Drawing.Point(262, 12)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(340, 41)
        Me.Panel2.TabIndex = 6
        '
        'cbxImages
        '
        Me.cbxImages.AutoSize = True
        Me.cbxImages.ForeColor = System.Drawing.Color.White
        Me.cbxImages.Location = New System.Drawing.Point(21, 14)
        Me.cbxImages.Name = "cbxImages"
        Me.cbxImages.Size = New System.Drawing.Size(98, 17)
        Me.cbxImages.TabIndex = 2
        Me.cbxImages.Text = "Include Images"
        Me.cbxImages.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(179, 18)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(27, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Size"
        '
        'cboImageSize
        '
        Me.cboImageSize.AutoCompleteCustomSource.AddRange(New String() {"80x80", "16x16"})
        Me.cboImageSize.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboImageSize.FormattingEnabled = True
        Me.cboImageSize.Items.AddRange(New Object() {"80x80", "16x16"})
        Me.cboImageSize.Location = New System.Drawing.Point(212, 10)
        Me.cboImageSize.Name = "cboImageSize"
        Me.cboImageSize.Size = New System.Drawing.Size(105, 21)
        Me.cboImageSize.TabIndex = 0
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.cbxg11)
        Me.Panel3.Controls.Add(Me.cbxg10)
        Me.Panel3.Controls.Add(Me.cbxg9)
        Me.Panel3.Controls.Add(Me.cbxg8)
        Me.Panel3.Controls.Add(Me.cbxg7)
        Me.Panel3.Controls.Add(Me.cbxg6)
        Me.Panel3.Controls.Add(Me.cbxg5)
        Me.Panel3.Controls.Add(Me.cbxg4)
        Me.Panel3.Controls.Add(Me.cbxg3)
        Me.Panel3.Controls.Add(Me.cbxg2)
        Me.Panel3.Controls.Add(Me.cbxg1)
        Me.Panel3.Controls.Add(Me.Label29)
        Me.Panel3.Controls.Add(Me.Label17)
        Me.Panel3.Controls.Add(Me.cbof11)
        Me.Panel3.Controls.Add(Me.cbof10)
        Me.Panel3.Controls.Add(Me.cbof9)
        Me.Panel3.Controls.Add(Me.cbof8)
        Me.Panel3.Controls.Add(Me.cbof7)
        Me.Panel3.Controls.Add(Me.cbof6)
        Me.Panel3.Controls.Add(Me.cbof5)
        Me.Panel3.Controls.Add(Me.cbof4)
        Me.Panel3.Controls.Add(Me.cbof3)
        Me.Panel3.Controls.Add(Me.cbof2)
        Me.Panel3.Controls.Add(Me.cbof1)
        Me.Panel3.Controls.Add(Me.Label15)
        Me.Panel3.Controls.Add(Me.Label14)
        Me.Panel3.Controls.Add(Me.cbow11)
        Me.Panel3.Controls.Add(Me.cbow10)
        Me.Panel3.Controls.Add(Me.cbow9)
        Me.Panel3.Controls.Add(Me.cbow8)
        Me.Panel3.Controls.Add(Me.cbow7)
        Me.Panel3.Controls.Add(Me.cbow6)
        Me.Panel3.Controls.Add(Me.cbow5)
        Me.Panel3.Controls.Add(Me.cbow4)
        Me.Panel3.Controls.Add(Me.cbow3)
        Me.Panel3.Controls.Add(Me.cbow2)
        Me.Panel3.Controls.Add(Me.cbow1)
        Me.Panel3.Controls.Add(Me.Label13)
        Me.Panel3.Controls.Add(Me.Label12)
        Me.Panel3.Controls.Add(Me.Label11)
        Me.Panel3.Controls.Add(Me.Label10)
        Me.Panel3.Controls.Add(Me.Label9)
        Me.Panel3.Controls.Add(Me.Label8)
        Me.Panel3.Controls.Add(Me.Label7)
        Me.Panel3.Controls.Add(Me.Label6)
        Me.Panel3.Controls.Add(Me.Label5)
        Me.Panel3.Controls.Add(Me.Label4)
        Me.Panel3.Controls.Add(Me.Label3)
        Me.Panel3.Controls.Add(Me.cboCol11)
        Me.Panel3.Controls.Add(Me.cboCol10)
        Me.Panel3.Controls.Add(Me.cboCol9)
        Me.Panel3.Controls.Add(Me.cboCol8)
        Me.Panel3.Controls.Add(Me.cboCol7)
        Me.Panel3.Controls.Add(Me.cboCol6)
        Me.Panel3.Controls.Add(Me.cboCol5)
        Me.Panel3.Controls.Add(Me.cboCol4)
        Me.Panel3.Controls.Add(Me.cboCol3)
        Me.Panel3.Controls.Add(Me.cboCol2)
        Me.Panel3.Controls.Add(Me.cboCol1)
        Me.Panel3.Location = New System.Drawing.Point(12, 59)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(590, 258)
        Me.Panel3.TabIndex = 7
        '
        'cbxg11
        '
        Me.cbxg11.AutoSize = True
        Me.cbxg11.Location = New System.Drawing.Point(485, 223)
        Me.cbxg11.Name = "cbxg11"
        Me.cbxg11.Size = New System.Drawing.Size(15, 14)
        Me.cbxg11.TabIndex = 58
        Me.cbxg11.UseVisualStyleBackColor = True
        '
        'cbxg10
        '
        Me.cbxg10.AutoSize = True
        Me.cbxg10.Location = New System.Drawing.Point(485, 203)
        Me.cbxg10.Name = "cbxg10"
        Me.cbxg10.Size = New System.Drawing.Size(15, 14)
        Me.cbxg10.TabIndex = 57
        Me.cbxg10.UseVisualStyleBackColor = True
        '
        'cbxg9
        '
        Me.cbxg9.AutoSize = True
        Me.cbxg9.Location = New System.Drawing.Point(485, 183)
        Me.cbxg9.Name = "cbxg9"
        Me.cbxg9.Size = New System.Drawing.Size(15, 14)
        Me.cbxg9.TabIndex = 56
        Me.cbxg9.UseVisualStyleBackColor = True
        '
        'cbxg8
        '
        Me.cbxg8.AutoSize = True
        Me.cbxg8.Location = New System.Drawing.Point(485, 166)
        Me.cbxg8.Name = "cbxg8"
        Me.cbxg8.Size = New System.Drawing.Size(15, 14)
        Me.cbxg8.TabIndex = 55
        Me.cbxg8.UseVisualStyleBackColor = True
        '
        'cbxg7
        '
        Me.cbxg7.AutoSize = True
        Me.cbxg7.Location = New System.Drawing.Point(485, 146)
        Me.cbxg7.Name = "cbxg7"
        Me.cbxg7.Size = New System.Drawing.Size(15, 14)
        Me.cbxg7.TabIndex = 54
        Me.cbxg7.UseVisualStyleBackColor = True
        '
        'cbxg6
        '
        Me.cbxg6.AutoSize = True
        Me.cbxg6.Location = New System.Drawing.Point(485, 126)
        Me.cbxg6.Name = "cbxg6"
        Me.cbxg6.Size = New System.Drawing.Size(15, 14)
        Me.cbxg6.TabIndex = 53
        Me.cbxg6.UseVisualStyleBackColor = True
        '
        'cbxg5
        '
        Me.cbxg5.AutoSize = True
        Me.cbxg5.Location = New System.Drawing.Point(485, 106)
        Me.cbxg5.Name = "cbxg5"
        Me.cbxg5.Size = New System.Drawing.Size(15, 14)
        Me.cbxg5.TabIndex = 52
        Me.cbxg5.UseVisualStyleBackColor = True
        '
        'cbxg4
        '
        Me.cbxg4.AutoSize = True
        Me.cbxg4.Location = New System.Drawing.Point(485, 86)
        Me.cbxg4.Name = "cbxg4"
        Me.cbxg4.Size = New System.Drawing.Size(15, 14)
        Me.cbxg4.TabIndex = 51
        Me.cbxg4.UseVisualStyleBackColor = True
        '
        'cbxg3
        '
        Me.cbxg3.AutoSize = True
        Me.cbxg3.Location = New System.Drawing.Point(485, 66)
        Me.cbxg3.Name = "cbxg3"
        Me.cbxg3.Size = New System.Drawing.Size(15, 14)
        Me.cbxg3.TabIndex = 50
        Me.cbxg3.UseVisualStyleBackColor = True
        '
        'cbxg2
        '
        Me.cbxg2.AutoSize = True
        Me.cbxg2.Location = New System.Drawing.Point(485, 46)
        Me.cbxg2.Name = "cbxg2"
        Me.cbxg2.Size = New System.Drawing.Size(15, 14)
        Me.cbxg2.TabIndex = 49
        Me.cbxg2.UseVisualStyleBackColor = True
        '
        'cbxg1
        '
        Me.cbxg1.AutoSize = True
        Me.cbxg1.Location = New System.Drawing.Point(485, 26)
        Me.cbxg1.Name = "cbxg1"
        Me.cbxg1.Size = New System.Drawing.Size(15, 14)
        Me.cbxg1.TabIndex = 48
        Me.cbxg1.UseVisualStyleBackColor = True
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.ForeColor = System.Drawing.Color.White
        Me.Label29.Location = New System.Drawing.Point(482, 7)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(51, 13)
        Me.Label29.TabIndex = 47
        Me.Label29.Text = "Group By"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.ForeColor = System.Drawing.Color.White
        Me.Label17.Location = New System.Drawing.Point(332, 7)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(59, 13)
        Me.Label17.TabIndex = 46
        Me.Label17.Text = "Calculation"
        '
        'cbof11
        '
        Me.cbof11.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbof11.FormattingEnabled = True
        Me.cbof11.Location = New System.Drawing.Point(308, 223)
        Me.cbof11.Name = "cbof11"
        Me.cbof11.Size = New System.Drawing.Size(148, 21)
        Me.cbof11.TabIndex = 45
        '
        'cbof10
        '
        Me.cbof10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbof10.FormattingEnabled = True
        Me.cbof10.Location = New System.Drawing.Point(308, 203)
        Me.cbof10.Name = "cbof10"
        Me.cbof10.Size = New System.Drawing.Size(148, 21)
        Me.cbof10.TabIndex = 44
        '
        'cbof9
        '
        Me.cbof9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbof9.FormattingEnabled = True
        Me.cbof9.Location = New System.Drawing.Point(308, 183)
        Me.cbof9.Name = "cbof9"
        Me.cbof9.Size = New System.Drawing.Size(148, 21)
        Me.cbof9.TabIndex = 43
        '
        'cbof8
        '
        Me.cbof8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbof8.FormattingEnabled = True
        Me.cbof8.Location = New System.Drawing.Point(308, 163)
        Me.cbof8.Name = "cbof8"
        Me.cbof8.Size = New System.Drawing.Size(148, 21)
        Me.cbof8.TabIndex = 42
        '
        'cbof7
        '
        Me.cbof7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbof7.FormattingEnabled = True
        Me.cbof7.Location = New System.Drawing.Point(308, 143)
        Me.cbof7.Name = "cbof7"
        Me.cbof7.Size = New System.Drawing.Size(148, 21)
        Me.cbof7.TabIndex = 41
        '
        'cbof6
        '
        Me.cbof6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbof6.FormattingEnabled = True
        Me.cbof6.Location = New System.Drawing.Point(308, 123)
        Me.cbof6.Name = "cbof6"
        Me.cbof6.Size = New System.Drawing.Size(148, 21)
        Me.cbof6.TabIndex = 40
        '
        'cbof5
        '
        Me.cbof5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbof5.FormattingEnabled = True
        Me.cbof5.Location = New System.Drawing.Point(308, 103)
        Me.cbof5.Name = "cbof5"
        Me.cbof5.Size = New System.Drawing.Size(148, 21)
        Me.cbof5.TabIndex = 39
        '
        'cbof4
        '
        Me.cbof4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbof4.FormattingEnabled = True
        Me.cbof4.Location = New System.Drawing.Point(308, 83)
        Me.cbof4.Name = "cbof4"
        Me.cbof4.Size = New System.Drawing.Size(148, 21)
        Me.cbof4.TabIndex = 38
        '
        'cbof3
        '
        Me.cbof3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbof3.FormattingEnabled = True
        Me.cbof3.Location = New System.Drawing.Point(308, 63)
        Me.cbof3.Name = "cbof3"
        Me.cbof3.Size = New System.Drawing.Size(148, 21)
        Me.cbof3.TabIndex = 37
        '
        'cbof2
        '
        Me.cbof2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbof2.FormattingEnabled = True
        Me.cbof2.Location = New System.Drawing.Point(308, 43)
        Me.cbof2.Name = "cbof2"
        Me.cbof2.Size = New System.Drawing.Size(148, 21)
        Me.cbof2.TabIndex = 36
        '
        'cbof1
        '
        Me.cbof1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbof1.FormattingEnabled = True
        Me.cbof1.Location = New System.Drawing.Point(308, 23)
        Me.cbof1.Name = "cbof1"
        Me.cbof1.Size = New System.Drawing.Size(148, 21)
        Me.cbof1.TabIndex = 35
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.ForeColor = System.Drawing.Color.White
        Me.Label15.Location = New System.Drawing.Point(246, 7)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(35, 13)
        Me.Label15.TabIndex = 34
        Me.Label15.Text = "Width"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.ForeColor = System.Drawing.Color.White
        Me.Label14.Location = New System.Drawing.Point(114, 7)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(73, 13)
        Me.Label14.TabIndex = 33
        Me.Label14.Text = "Column Name"
        '
        'cbow11
        '
        Me.cbow11.AutoCompleteCustomSource.AddRange(New String() {"10", "20", "30"})
        Me.cbow11.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbow11.FormattingEnabled = True
        Me.cbow11.Location = New System.Drawing.Point(232, 223)
        Me.cbow11.Name = "cbow11"
        Me.cbow11.Size = New System.Drawing.Size(63, 21)
        Me.cbow11.TabIndex = 32
        '
        'cbow10
        '
        Me.cbow10.AutoCompleteCustomSource.AddRange(New String() {"10", "20", "30"})
        Me.cbow10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbow10.FormattingEnabled = True
        Me.cbow10.Location = New System.Drawing.Point(232, 203)
        Me.cbow10.Name = "cbow10"
        Me.cbow10.Size = New System.Drawing.Size(63, 21)
        Me.cbow10.TabIndex = 31
        '
        'cbow9
        '
        Me.cbow9.AutoCompleteCustomSource.AddRange(New String() {"10", "20", "30"})
        Me.cbow9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbow9.FormattingEnabled = True
        Me.cbow9.Location = New System.Drawing.Point(232, 183)
        Me.cbow9.Name = "cbow9"
        Me.cbow9.Size = New System.Drawing.Size(63, 21)
        Me.cbow9.TabIndex = 30
        '
        'cbow8
        '
        Me.cbow8.AutoCompleteCustomSource.AddRange(New String() {"10", "20", "30"})
        Me.cbow8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbow8.FormattingEnabled = True
        Me.cbow8.Location = New System.Drawing.Point(232, 163)
        Me.cbow8.Name = "cbow8"
        Me.cbow8.Size = New System.Drawing.Size(63, 21)
        Me.cbow8.TabIndex = 29
        '
        'cbow7
        '
        Me.cbow7.AutoCompleteCustomSource.AddRange(New String() {"10", "20", "30"})
        Me.cbow7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbow7.FormattingEnabled = True
        Me.cbow7.Location = New System.Drawing.Point(232, 143)
        Me.cbow7.Name = "cbow7"
        Me.cbow7.Size = New System.Drawing.Size(63, 21)
        Me.cbow7.TabIndex = 28
        '
        'cbow6
        '
        Me.cbow6.AutoCompleteCustomSource.AddRange(New String() {"10", "20", "30"})
        Me.cbow6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbow6.FormattingEnabled = True
        Me.cbow6.Location = New System.Drawing.Point(232, 123)
        Me.cbow6.Name = "cbow6"
        Me.cbow6.Size = New System.Drawing.Size(63, 21)
        Me.cbow6.TabIndex = 27
        '
        'cbow5
        '
        Me.cbow5.AutoCompleteCustomSource.AddRange(New String() {"10", "20", "30"})
        Me.cbow5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbow5.FormattingEnabled = True
        Me.cbow5.Location = New System.Drawing.Point(232, 103)
        Me.cbow5.Name = "cbow5"
        Me.cbow5.Size = New System.Drawing.Size(63, 21)
        Me.cbow5.TabIndex = 26
        '
        'cbow4
        '
        Me.cbow4.AutoCompleteCustomSource.AddRange(New String() {"10", "20", "30"})
        Me.cbow4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbow4.FormattingEnabled = True
        Me.cbow4.Location = New System.Drawing.Point(232, 83)
        Me.cbow4.Name = "cbow4"
        Me.cbow4.Size = New System.Drawing.Size(63, 21)
        Me.cbow4.TabIndex = 25
        '
        'cbow3
        '
        Me.cbow3.AutoCompleteCustomSource.AddRange(New String() {"10", "20", "30"})
        Me.cbow3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbow3.FormattingEnabled = True
        Me.cbow3.Location = New System.Drawing.Point(232, 63)
        Me.cbow3.Name = "cbow3"
        Me.cbow3.Size = New System.Drawing.Size(63, 21)
        Me.cbow3.TabIndex = 24
        '
        'cbow2
        '
        Me.cbow2.AutoCompleteCustomSource.AddRange(New String() {"10", "20", "30"})
        Me.cbow2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbow2.FormattingEnabled = True
        Me.cbow2.Location = New System.Drawing.Point(232, 43)
        Me.cbow2.Name = "cbow2"
        Me.cbow2.Size = New System.Drawing.Size(63, 21)
        Me.cbow2.TabIndex = 23
        '
        'cbow1
        '
        Me.cbow1.AutoCompleteCustomSource.AddRange(New String() {"10", "20", "30"})
        Me.cbow1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbow1.FormattingEnabled = True
        Me.cbow1.Location = New System.Drawing.Point(232, 23)
        Me.cbow1.Name = "cbow1"
        Me.cbow1.Size = New System.Drawing.Size(63, 21)
        Me.cbow1.TabIndex = 22
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.ForeColor = System.Drawing.Color.White
        Me.Label13.Location = New System.Drawing.Point(14, 231)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(44, 13)
        Me.Label13.TabIndex = 21
        Me.Label13.Text = "Col #11"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.ForeColor = System.Drawing.Color.White
        Me.Label12.Location = New System.Drawing.Point(14, 211)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(44, 13)
        Me.Label12.TabIndex = 20
        Me.Label12.Text = "Col #10"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Location = New System.Drawing.Point(14, 191)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(38, 13)
        Me.Label11.TabIndex = 19
        Me.Label11.Text = "Col #9"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(14, 171)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(38, 13)
        Me.Label10.TabIndex = 18
        Me.Label10.Text = "Col #8"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(14, 151)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(38, 13)
        Me.Label9.TabIndex = 17
        Me.Label9.Text = "Col #7"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(14, 131)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(38, 13)
        Me.Label8.TabIndex = 16
        Me.Label8.Text = "Col #6"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(14, 111)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(38, 13)
        Me.Label7.TabIndex = 15
        Me.Label7.Text = "Col #5"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(14, 91)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(38, 13)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "Col #4"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(14, 71)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(38, 13)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "Col #3"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(14, 51)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(38, 13)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "Col #2"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(14, 31)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(38, 13)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "Col #1"
        '
        'cboCol11
        '
        Me.cboCol11.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCol11.FormattingEnabled = True
        Me.cboCol11.Location = New System.Drawing.Point(78, 223)
        Me.cboCol11.Name = "cboCol11"
        Me.cboCol11.Size = New System.Drawing.Size(148, 21)
        Me.cboCol11.TabIndex = 10
        '
        'cboCol10
        '
        Me.cboCol10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCol10.FormattingEnabled = True
        Me.cboCol10.Location = New System.Drawing.Point(78, 203)
        Me.cboCol10.Name = "cboCol10"
        Me.cboCol10.Size = New System.Drawing.Size(148, 21)
        Me.cboCol10.TabIndex = 9
        '
        'cboCol9
        '
        Me.cboCol9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCol9.FormattingEnabled = True
        Me.cboCol9.Location = New System.Drawing.Point(78, 183)
        Me.cboCol9.Name = "cboCol9"
        Me.cboCol9.Size = New System.Drawing.Size(148, 21)
        Me.cboCol9.TabIndex = 8
        '
        'cboCol8
        '
        Me.cboCol8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCol8.FormattingEnabled = True
        Me.cboCol8.Location = New System.Drawing.Point(78, 163)
        Me.cboCol8.Name = "cboCol8"
        Me.cboCol8.Size = New System.Drawing.Size(148, 21)
        Me.cboCol8.TabIndex = 7
        '
        'cboCol7
        '
        Me.cboCol7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCol7.FormattingEnabled = True
        Me.cboCol7.Location = New System.Drawing.Point(78, 143)
        Me.cboCol7.Name = "cboCol7"
        Me.cboCol7.Size = New System.Drawing.Size(148, 21)
        Me.cboCol7.TabIndex = 6
        '
        'cboCol6
        '
        Me.cboCol6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCol6.FormattingEnabled = True
        Me.cboCol6.Location = New System.Drawing.Point(78, 123)
        Me.cboCol6.Name = "cboCol6"
        Me.cboCol6.Size = New System.Drawing.Size(148, 21)
        Me.cboCol6.TabIndex = 5
        '
        'cboCol5
        '
        Me.cboCol5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCol5.FormattingEnabled = True
        Me.cboCol5.Location = New System.Drawing.Point(78, 103)
        Me.cboCol5.Name = "cboCol5"
        Me.cboCol5.Size = New System.Drawing.Size(148, 21)
        Me.cboCol5.TabIndex = 4
        '
        'cboCol4
        '
        Me.cboCol4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCol4.FormattingEnabled = True
        Me.cboCol4.Location = New System.Drawing.Point(78, 83)
        Me.cboCol4.Name = "cboCol4"
        Me.cboCol4.Size = New System.Drawing.Size(148, 21)
        Me.cboCol4.TabIndex = 3
        '
        'cboCol3
        '
        Me.cboCol3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCol3.FormattingEnabled = True
        Me.cboCol3.Location = New System.Drawing.Point(78, 63)
        Me.cboCol3.Name = "cboCol3"
        Me.cboCol3.Size = New System.Drawing.Size(148, 21)
        Me.cboCol3.TabIndex = 2
        '
        'cboCol2
        '
        Me.cboCol2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCol2.FormattingEnabled = True
        Me.cboCol2.Location = New System.Drawing.Point(78, 43)
        Me.cboCol2.Name = "cboCol2"
        Me.cboCol2.Size = New System.Drawing.Size(148, 21)
        Me.cboCol2.TabIndex = 1
        '
        'cboCol1
        '
        Me.cboCol1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCol1.FormattingEnabled = True
        Me.cboCol1.Location = New System.Drawing.Point(78, 23)
        Me.cboCol1.Name = "cboCol1"
        Me.cboCol1.Size = New System.Drawing.Size(148, 21)
        Me.cboCol1.TabIndex = 0
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.txtName)
        Me.Panel4.Controls.Add(Me.Label16)
        Me.Panel4.Location = New System.Drawing.Point(12, 323)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(590, 48)
        Me.Panel4.TabIndex = 8
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(92, 17)
        Me.txtName.MaxLength = 30
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(268, 20)
        Me.txtName.TabIndex = 2
        Me.txtName.Text = "My Report"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.ForeColor = System.Drawing.Color.White
        Me.Label16.Location = New System.Drawing.Point(14, 24)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(70, 13)
        Me.Label16.TabIndex = 1
        Me.Label16.Text = "Report Name"
        '
        'Panel5
        '
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.lblNPages)
        Me.Panel5.Controls.Add(Me.lblNRows)
        Me.Panel5.Controls.Add(Me.Label26)
        Me.Panel5.Controls.Add(Me.Label25)
        Me.Panel5.Controls.Add(Me.lblStCalc)
        Me.Panel5.Controls.Add(Me.lblStRow)
        Me.Panel5.Controls.Add(Me.lblStGrp)
        Me.Panel5.Controls.Add(Me.Label24)
        Me.Panel5.Controls.Add(Me.Label23)
        Me.Panel5.Controls.Add(Me.Label22)
        Me.Panel5.Controls.Add(Me.lblStImg)
        Me.Panel5.Controls.Add(Me.lblStCol)
        Me.Panel5.Controls.Add(Me.lblStOrient)
        Me.Panel5.Controls.Add(Me.Label21)
        Me.Panel5.Controls.Add(Me.Label20)
        Me.Panel5.Controls.Add(Me.Label19)
        Me.Panel5.Controls.Add(Me.Label18)
        Me.Panel5.Location = New System.Drawing.Point(12, 435)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(590, 73)
        Me.Panel5.TabIndex = 9
        '
        'lblNPages
        '
        Me.lblNPages.AutoSize = True
        Me.lblNPages.ForeColor = System.Drawing.Color.White
        Me.lblNPages.Location = New System.Drawing.Point(485, 38)
        Me.lblNPages.Name = "lblNPages"
        Me.lblNPages.Size = New System.Drawing.Size(19, 13)
        Me.lblNPages.TabIndex = 50
        Me.lblNPages.Text = "48"
        '
        'lblNRows
        '
        Me.lblNRows.AutoSize = True
        Me.lblNRows.ForeColor = System.Drawing.Color.White
        Me.lblNRows.Location = New System.Drawing.Point(485, 22)
        Me.lblNRows.Name = "lblNRows"
        Me.lblNRows.Size = New System.Drawing.Size(19, 13)
        Me.lblNRows.TabIndex = 49
        Me.lblNRows.Text = "48"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.ForeColor = System.Drawing.Color.White
        Me.Label26.Location = New System.Drawing.Point(402, 38)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(77, 13)
        Me.Label26.TabIndex = 48
        Me.Label26.Text = "Pages To Print"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.ForeColor = System.Drawing.Color.White
        Me.Label25.Location = New System.Drawing.Point(402, 22)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(74, 13)
        Me.Label25.TabIndex = 47
        Me.Label25.Text = "Rows To Print"
        '
        'lblStCalc
        '
        Me.lblStCalc.AutoSize = True
        Me.lblStCalc.ForeColor = System.Drawing.Color.White
        Me.lblStCalc.Location = New System.Drawing.Point(293, 55)
        Me.lblStCalc.Name = "lblStCalc"
        Me.lblStCalc.Size = New System.Drawing.Size(21, 13)
        Me.lblStCalc.TabIndex = 46
        Me.lblStCalc.Text = "No"
        '
        'lblStRow
        '
        Me.lblStRow.AutoSize = True
        Me.lblStRow.ForeColor = System.Drawing.Color.White
        Me.lblStRow.Location = New System.Drawing.Point(293, 38)
        Me.lblStRow.Name = "lblStRow"
        Me.lblStRow.Size = New System.Drawing.Size(19, 13)
        Me.lblStRow.TabIndex = 45
        Me.lblStRow.Text = "48"
        '
        'lblStGrp
        '
        Me.lblStGrp.AutoSize = True
        Me.lblStGrp.ForeColor = System.Drawing.Color.White
        Me.lblStGrp.Location = New System.Drawing.Point(293, 22)
        Me.lblStGrp.Name = "lblStGrp"
        Me.lblStGrp.Size = New System.Drawing.Size(67, 13)
        Me.lblStGrp.TabIndex = 44
        Me.lblStGrp.Text = "No Grouping"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.ForeColor = System.Drawing.Color.White
        Me.Label24.Location = New System.Drawing.Point(180, 55)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(103, 13)
        Me.Label24.TabIndex = 43
        Me.Label24.Text = "Calculations Present"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.ForeColor = System.Drawing.Color.White
        Me.Label23.Location = New System.Drawing.Point(180, 38)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(100, 13)
        Me.Label23.TabIndex = 42
        Me.Label23.Text = "No. of Rows (Page)"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.ForeColor = System.Drawing.Color.White
        Me.Label22.Location = New System.Drawing.Point(180, 22)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(63, 13)
        Me.Label22.TabIndex = 41
        Me.Label22.Text = "Grouped By"
        '
        'lblStImg
        '
        Me.lblStImg.AutoSize = True
        Me.lblStImg.ForeColor = System.Drawing.Color.White
        Me.lblStImg.Location = New System.Drawing.Point(107, 55)
        Me.lblStImg.Name = "lblStImg"
        Me.lblStImg.Size = New System.Drawing.Size(21, 13)
        Me.lblStImg.TabIndex = 40
        Me.lblStImg.Text = "No"
        '
        'lblStCol
        '
        Me.lblStCol.AutoSize = True
        Me.lblStCol.ForeColor = System.Drawing.Color.White
        Me.lblStCol.Location = New System.Drawing.Point(107, 38)
        Me.lblStCol.Name = "lblStCol"
        Me.lblStCol.Size = New System.Drawing.Size(13, 13)
        Me.lblStCol.TabIndex = 39
        Me.lblStCol.Text = "7"
        '
        'lblStOrient
        '
        Me.lblStOrient.AutoSize = True
        Me.lblStOrient.ForeColor = System.Drawing.Color.White
        Me.lblStOrient.Location = New System.Drawing.Point(107, 22)
        Me.lblStOrient.Name = "lblStOrient"
        Me.lblStOrient.Size = New System.Drawing.Size(40, 13)
        Me.lblStOrient.TabIndex = 38
        Me.lblStOrient.Text = "Portrait"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.ForeColor = System.Drawing.Color.White
        Me.Label21.Location = New System.Drawing.Point(14, 55)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(85, 13)
        Me.Label21.TabIndex = 37
        Me.Label21.Text = "Images Included"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.ForeColor = System.Drawing.Color.White
        Me.Label20.Location = New System.Drawing.Point(14, 38)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(79, 13)
        Me.Label20.TabIndex = 36
        Me.Label20.Text = "No. of Columns"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.ForeColor = System.Drawing.Color.White
        Me.Label19.Location = New System.Drawing.Point(14, 22)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(58, 13)
        Me.Label19.TabIndex = 35
        Me.Label19.Text = "Orientation"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.White
        Me.Label18.Location = New System.Drawing.Point(3, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(57, 13)
        Me.Label18.TabIndex = 34
        Me.Label18.Text = "Summary"
        '
        'Panel6
        '
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Controls.Add(Me.Label28)
        Me.Panel6.Controls.Add(Me.cboDecimal)
        Me.Panel6.Controls.Add(Me.Label27)
        Me.Panel6.Controls.Add(Me.cboOrder)
        Me.Panel6.Location = New System.Drawing.Point(12, 381)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(590, 48)
        Me.Panel6.TabIndex = 10
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.ForeColor = System.Drawing.Color.White
        Me.Label28.Location = New System.Drawing.Point(291, 24)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(79, 13)
        Me.Label28.TabIndex = 47
        Me.Label28.Text = "Decimal places"
        '
        'cboDecimal
        '
        Me.cboDecimal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDecimal.FormattingEnabled = True
        Me.cboDecimal.Items.AddRange(New Object() {"0", "1", "2"})
        Me.cboDecimal.Location = New System.Drawing.Point(375, 16)
        Me.cboDecimal.Name = "cboDecimal"
        Me.cboDecimal.Size = New System.Drawing.Size(81, 21)
        Me.cboDecimal.TabIndex = 46
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.ForeColor = System.Drawing.Color.White
        Me.Label27.Location = New System.Drawing.Point(14, 24)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(51, 13)
        Me.Label27.TabIndex = 1
        Me.Label27.Text = "Order  By"
        '
        'cboOrder
        '
        Me.cboOrder.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboOrder.FormattingEnabled = True
        Me.cboOrder.Location = New System.Drawing.Point(78, 16)
        Me.cboOrder.Name = "cboOrder"
        Me.cboOrder.Size = New System.Drawing.Size(148, 21)
        Me.cboOrder.TabIndex = 0
        '
        'FrmRptWiz
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(614, 596)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Button1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FrmRptWiz"
        Me.Opacity = 0.9
        Me.Tag = ""
        Me.Text = "Report Wizard"
        Me.Controls.SetChildIndex(Me.Button1, 0)
        Me.Controls.SetChildIndex(Me.Panel1, 0)
        Me.Controls.SetChildIndex(Me.Panel3, 0)
        Me.Controls.SetChildIndex(Me.Panel2, 0)
        Me.Controls.SetChildIndex(Me.Panel4, 0)
        Me.Controls.SetChildIndex(Me.Panel5, 0)
        Me.Controls.SetChildIndex(Me.pnlButton, 0)
        Me.Controls.SetChildIndex(Me.Panel6, 0)
        Me.pnlButton.ResumeLayout(False)
        CType(Me.dtRpt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtGrp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
