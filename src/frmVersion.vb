' On load, the form applies the shared colour settings and shows the whole text of the control
' file found by joining gvCurrentFolder and gvControlFile; the exit button closes it.
Imports System.IO

Public Class frmVersion


#Region "Form Load etc"
    Private Sub frmVersion_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ColourMe()
        'read data file in
        Dim sr As New StreamReader(gvCurrentFolder & gvControlFile)
        Me.TextBox1.Text = sr.ReadToEnd()
        sr.Close()

    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub
    Private Sub ColourMe()
        ' FromArgb reads the stored setting as one packed ARGB integer; only the two buttons get
        ' the fore colour.
        Dim MyBackColour As Color = System.Drawing.Color.FromArgb(AppSettings.Environment.BackColour)
        Dim MyForeColour As Color = System.Drawing.Color.FromArgb(AppSettings.Environment.ForeColour)
        Me.BackColor = MyBackColour
        btnExit.ForeColor = MyForeColour
        btnUpdate.ForeColor = MyForeColour
    End Sub
#End Region


End Class
