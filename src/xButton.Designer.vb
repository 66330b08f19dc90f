<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class xbutton
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(xbutton))
        Me.btn = New System.Windows.Forms.Button()
        Me.imageBtn = New System.Windows.Forms.ImageList(Me.components)
        Me.SuspendLayout()
        '
        'btn
        '
        Me.btn.BackColor = System.Drawing.Color.White
        Me.btn.FlatAppearance.BorderColor = System.Drawing.Color.LightSteelBlue
        Me.btn.FlatAppearance.BorderSize = 0
        Me.btn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn.ForeColor = System.Drawing.Color.Black
        Me.btn.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btn.ImageList = Me.imageBtn
        Me.btn.Location = New System.Drawing.Point(0, 0)
        Me.btn.Name = "btn"
        Me.btn.Size = New System.Drawing.Size(50, 50)
        Me.btn.TabIndex = 0
        Me.btn.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btn.UseVisualStyleBackColor = False
        '
        'imageBtn
        '
        Me.imageBtn.ImageStream = CType(resources.GetObject("imageBtn.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imageBtn.TransparentColor = System.Drawing.Color.White
        Me.imageBtn.Images.SetKeyName(0, "T_SER.gif")
        Me.imageBtn.Images.SetKeyName(1, "T_ADD.gif")
        Me.imageBtn.Images.SetKeyName(2, "T.SAV.gif")
        Me.imageBtn.Images.SetKeyName(3, "T.FUL.gif")
        Me.imageBtn.Images.SetKeyName(4, "T.DEL.gif")
        Me.imageBtn.Images.SetKeyName(5, "Tset.gif")
        Me.imageBtn.Images.SetKeyName(6, "T.VIM.gif")
        Me.imageBtn.Images.SetKeyName(7, "T.VRO.gif")
        Me.imageBtn.Images.SetKeyName(8, "T_LOD.gif")
        Me.imageBtn.Images.SetKeyName(9, "T_CLS.gif")
        Me.imageBtn.Images.SetKeyName(10, "TPRN.gif")
        '
        'xbutton
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.btn)
        Me.Name = "xbutton"
        Me.Size = New System.Drawing.Size(50, 50)
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents btn As System.Windows.Forms.Button
    Public WithEvents imageBtn As System.Windows.Forms.ImageList

#Region " EVENTS "
    Public Delegate Sub buttonclick(ByVal sender As Object, ByVal e As System.EventArgs)
    Public Event Clicked As buttonclick
#End Region

End Class
