''' <summary>
''' Form whose opacity comes from the app settings on load; the exit button closes and disposes it.
''' </summary>
Public Class frmNormal

    Private Sub frmNormal_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The setting is a percentage, so 80 gives 0.8, the 0-to-1 scale Opacity expects.
        Me.Opacity = AppSettings.Environment.Opacity / 100
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
        Me.Dispose()
    End Sub

End Class
