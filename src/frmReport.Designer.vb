<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReport
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmReport))
        Me.pnlButton = New System.Windows.Forms.Panel
        Me.btnExport = New System.Windows.Forms.Button
        Me.cboExport = New System.Windows.Forms.ComboBox
        Me.btnPrinter = New System.Windows.Forms.Button
        Me.btnExit = New System.Windows.Forms.Button
        Me.btnPrint = New System.Windows.Forms.Button
        Me.btnPreview = New System.Windows.Forms.Button
        Me.pdgPrinter = New System.Windows.Forms.PrintDialog
        Me.doc = New System.Drawing.Printing.PrintDocument
        Me.Preview = New System.Windows.Forms.PrintPreviewDialog
        Me.SaveFile = New System.Windows.Forms.SaveFileDialog
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblProgress = New System.Windows.Forms.Label
        Me.pnlButton.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlButton
        '
        Me.pnlButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlButton.Controls.Add(Me.btnExport)
        Me.pnlButton.Controls.Add(Me.cboExport)
        Me.pnlButton.Controls.Add(Me.btnPrinter)
        Me.pnlButton.Controls.Add(Me.btnExit)
        Me.pnlButton.Controls.Add(Me.btnPrint)
        Me.pnlButton.Controls.Add(Me.btnPreview)
        Me.pnlButton.Location = New System.Drawing.Point(2, 540)
        Me.pnlButton.Name = "pnlButton"
        Me.pnlButton.Size = New System.Drawing.Size(614, 32)
        Me.pnlButton.TabIndex = 3
        '
        'btnExport
        '
        Me.btnExport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExport.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnExport.Location = New System.Drawing.Point(130, 5)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(75, 23)
        Me.btnExport.TabIndex = 15
        Me.btnExport.Text = "&Export"
        Me.btnExport.UseVisualStyleBackColor = True
        '
        'cboExport
        '
        Me.cboExport.FormattingEnabled = True
        Me.cboExport.Items.AddRange(New Object() {"Excel", "CSV", "Text File", "XML", "HTML"})
        Me.cboExport.Location = New System.Drawing.Point(3, 5)
        Me.cboExport.Name = "cboExport"
        Me.cboExport.Size = New System.Drawing.Size(121, 21)
        Me.cboExport.TabIndex = 14
        '
        'btnPrinter
        '
        Me.btnPrinter.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPrinter.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnPrinter.Location = New System.Drawing.Point(307, 5)
        Me.btnPrinter.Name = "btnPrinter"
        Me.btnPrinter.Size = New System.Drawing.Size(75, 23)
        Me.btnPrinter.TabIndex = 13
        Me.btnPrinter.Text = "&Settings"
        Me.btnPrinter.UseVisualStyleBackColor = True
        '
        'btnExit
        '
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExit.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnExit.Location = New System.Drawing.Point(536, 5)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(75, 23)
        Me.btnExit.TabIndex = 12
        Me.btnExit.Text = "E&xit"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'btnPrint
        '
        Me.btnPrint.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnPrint.Location = New System.Drawing.Point(462, 5)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(75, 23)
        Me.btnPrint.TabIndex = 8
        Me.btnPrint.Text = "&Print"
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'btnPreview
        '
        Me.btnPreview.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPreview.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnPreview.Location = New System.Drawing.Point(388, 5)
        Me.btnPreview.Name = "btnPreview"
        Me.btnPreview.Size = New System.Drawing.Size(75, 23)
        Me.btnPreview.TabIndex = 7
        Me.btnPreview.Text = "P&review"
        Me.btnPreview.UseVisualStyleBackColor = True
        '
        'pdgPrinter
        '
        Me.pdgPrinter.UseEXDialog = True
        '
        'Preview
        '
        Me.Preview.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.Preview.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.Preview.ClientSize = New System.Drawing.Size(400, 300)
        Me.Preview.Document = Me.doc
        Me.Preview.Enabled = True
        Me.Preview.Icon = CType(resources.GetObject("Preview.Icon"), System.Drawing.Icon)
        Me.Preview.Name = "Preview"
        Me.Preview.Visible = False
        '
        'ToolTip1
        '
        Me.ToolTip1.ShowAlways = True
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        '
        'lblProgress
        '
        Me.lblProgress.AutoSize = True
        Me.lblProgress.BackColor = System.Drawing.Color.Red
        Me.lblProgress.ForeColor = System.Drawing.Color.White
        Me.lblProgress.Location = New System.Drawing.Point(-1, 575)
        Me.lblProgress.Name = "lblProgress"
        Me.lblProgress.Size = New System.Drawing.Size(32, 13)
        Me.lblProgress.TabIndex = 4
        Me.lblProgress.Text = "xxxxx"
        '
        'frmReport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.RoyalBlue
        Me.ClientSize = New System.Drawing.Size(614, 596)
        Me.Controls.Add(Me.lblProgress)
        Me.Controls.Add(Me.pnlButton)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmReport"
        Me.Opacity = 0.8
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.pnlButton.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents pnlButton As System.Windows.Forms.Panel
    Public WithEvents btnExit As System.Windows.Forms.Button
    Public WithEvents btnPrint As System.Windows.Forms.Button
    Public WithEvents btnPreview As System.Windows.Forms.Button
    Friend WithEvents pdgPrinter As System.Windows.Forms.PrintDialog
    Public WithEvents btnPrinter As System.Windows.Forms.Button
    Public WithEvents btnExport As System.Windows.Forms.Button
    Friend WithEvents cboExport As System.Windows.Forms.ComboBox
    Friend WithEvents SaveFile As System.Windows.Forms.SaveFileDialog
    Public WithEvents doc As System.Drawing.Printing.PrintDocument
    Public WithEvents Preview As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents lblProgress As System.Windows.Forms.Label
End Class
