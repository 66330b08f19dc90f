<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmRptWiz
Inherits garvinor.frmReport

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

#Region "Form Designer Fields"
    ''' <summary>
    ''' Each WithEvents field can be named in a Handles clause, so assigning a new control to a
    ''' field moves its event handlers to that control. These fields stay Nothing until
    ''' InitializeComponent assigns them.
    ''' </summary>
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cboOrient As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents cbxImages As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cboImageSize As System.Windows.Forms.ComboBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    ''' <summary>
    ''' The cboCol, cbow and cbof combo boxes and the cbxg check boxes each carry suffixes 1 to 11.
    ''' Adding or removing one in a family breaks that one-to-one numbering with the others.
    ''' </summary>
    Friend WithEvents cboCol8 As System.Windows.Forms.ComboBox
    Friend WithEvents cboCol7 As System.Windows.Forms.ComboBox
    Friend WithEvents cboCol6 As System.Windows.Forms.ComboBox
    Friend WithEvents cboCol5 As System.Windows.Forms.ComboBox
    Friend WithEvents cboCol4 As System.Windows.Forms.ComboBox
    Friend WithEvents cboCol3 As System.Windows.Forms.ComboBox
    Friend WithEvents cboCol2 As System.Windows.Forms.ComboBox
    Friend WithEvents cboCol1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    ''' <summary>
    ''' cboCol9 to cboCol11 are declared apart from cboCol1 to cboCol8. Field order does not set
    ''' layout or tab order; the property values assigned in InitializeComponent do.
    ''' </summary>
    Friend WithEvents cboCol11 As System.Windows.Forms.ComboBox
    Friend WithEvents cboCol10 As System.Windows.Forms.ComboBox
    Friend WithEvents cboCol9 As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    ''' <summary>
    ''' The cbow family runs 11 down to 1, like the cbof and cbxg families below. Code that walks
    ''' the families by suffix must treat all three plus cboCol as parallel sets of 11.
    ''' </summary>
    Friend WithEvents cbow11 As System.Windows.Forms.ComboBox
    Friend WithEvents cbow10 As System.Windows.Forms.ComboBox
    Friend WithEvents cbow9 As System.Windows.Forms.ComboBox
    Friend WithEvents cbow8 As System.Windows.Forms.ComboBox
    Friend WithEvents cbow7 As System.Windows.Forms.ComboBox
    Friend WithEvents cbow6 As System.Windows.Forms.ComboBox
    Friend WithEvents cbow5 As System.Windows.Forms.ComboBox
    Friend WithEvents cbow4 As System.Windows.Forms.ComboBox
    Friend WithEvents cbow3 As System.Windows.Forms.ComboBox
    Friend WithEvents cbow2 As System.Windows.Forms.ComboBox
    Friend WithEvents cbow1 As System.Windows.Forms.ComboBox
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents cbof11 As System.Windows.Forms.ComboBox
    Friend WithEvents cbof10 As System.Windows.Forms.ComboBox
    Friend WithEvents cbof9 As System.Windows.Forms.ComboBox
    Friend WithEvents cbof8 As System.Windows.Forms.ComboBox
    Friend WithEvents cbof7 As System.Windows.Forms.ComboBox
    Friend WithEvents cbof6 As System.Windows.Forms.ComboBox
    Friend WithEvents cbof5 As System.Windows.Forms.ComboBox
    Friend WithEvents cbof4 As System.Windows.Forms.ComboBox
    Friend WithEvents cbof3 As System.Windows.Forms.ComboBox
    Friend WithEvents cbof2 As System.Windows.Forms.ComboBox
    Friend WithEvents cbof1 As System.Windows.Forms.ComboBox
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents lblStImg As System.Windows.Forms.Label
    Friend WithEvents lblStCol As System.Windows.Forms.Label
    Friend WithEvents lblStOrient As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents lblStCalc As System.Windows.Forms.Label
    Friend WithEvents lblStRow As System.Windows.Forms.Label
    Friend WithEvents lblStGrp As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents cboDecimal As System.Windows.Forms.ComboBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents cboOrder As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' The cbxg check boxes complete the fourth parallel family. A check box reports its state
    ''' through Checked and CheckedChanged, not a selected index like its combo box neighbours.
    ''' </summary>
    Friend WithEvents cbxg11 As System.Windows.Forms.CheckBox
    Friend WithEvents cbxg10 As System.Windows.Forms.CheckBox
    Friend WithEvents cbxg9 As System.Windows.Forms.CheckBox
    Friend WithEvents cbxg8 As System.Windows.Forms.CheckBox
    Friend WithEvents cbxg7 As System.Windows.Forms.CheckBox
    Friend WithEvents cbxg6 As System.Windows.Forms.CheckBox
    Friend WithEvents cbxg5 As System.Windows.Forms.CheckBox
    Friend WithEvents cbxg4 As System.Windows.Forms.CheckBox
    Friend WithEvents cbxg3 As System.Windows.Forms.CheckBox
    Friend WithEvents cbxg2 As System.Windows.Forms.CheckBox
    Friend WithEvents cbxg1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents lblNPages As System.Windows.Forms.Label
    Friend WithEvents lblNRows As System.Windows.Forms.Label
#End Region

    ''' <summary>
    ''' pLoadFlag has no initializer, so it starts False, as every Boolean field does before the
    ''' constructor body runs.
    ''' </summary>
    Private pLoadFlag As Boolean
    ''' <summary>
    ''' The explicit False here gives the same start value pLoadFlag gets by default.
    ''' </summary>
    Private pModelFlag As Boolean = False
    ''' <summary>
    ''' pLandscape also starts False until some code assigns it.
    ''' </summary>
    Private pLandscape As Boolean
    ''' <summary>
    ''' A VB array bound of 11 gives twelve elements, indices 0 to 11. Index n can therefore line up
    ''' with control suffix n from 1 to 11, and index 0 is left over. An index of 12 throws
    ''' IndexOutOfRangeException.
    ''' </summary>
    Private ColVal(11) As Integer

    ''' <summary>
    ''' The base frmReport constructor runs implicitly before InitializeComponent. Any code in this
    ''' constructor that touches a designer field must come after the InitializeComponent call, or
    ''' it will hit a Nothing reference.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' DebuggerNonUserCode makes the debugger step over this method by default. Breakpoints inside
    ''' it still work.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only when disposing is True, which means an explicit
        ' Dispose call. On the finalizer path other managed objects may already be gone, so they
        ' are left alone. The null check covers a form whose designer code never created the
        ' components container.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base Dispose is called last in both the disposing and finalizer cases, so frmReport
        ' and Form still release their own resources and child controls. Leaving this call out
        ' would leak the form's window handle.
        MyBase.Dispose(disposing)
    End Sub
End Class
