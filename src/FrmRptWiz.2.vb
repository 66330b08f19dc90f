Partial Public Class FrmRptWiz
    Inherits frmReport
#Region "Form Designer Fields"

#End Region
End Class
