' Holds constants and shared mutable state used across the application: file names that are joined
' onto gvCurrentFolder, image size limits, shared DataTables and bitmaps, column indexes, and the
' culture in place at startup. All fields are Public and unsynchronised, so any form can read or
' change them.
Imports System.Globalization
Imports System.Threading
Friend Module modDeclarations
#Region "Variables etc"
    Public Const gvVersionNo As Integer = 10001218
    Public Const gvInstallType As String = "beta"
    ''' <summary>
    ''' Not set here; frmVersion joins it straight to gvControlFile, so it must be assigned with a
    ''' trailing separator before that form loads.
    ''' </summary>
    Public gvCurrentFolder As String
    Public gvCurrentLoad As String
    Public gvNetVersion As String = System.Environment.Version.ToString()

    Public gvMsgHeader As String = "GarviNor "
    Public gvLogError As String = "QError.txt"
    Public gvLogLoad As String = "QUpload.txt"
    Public gvControlFile As String = "version_control.txt"
    Public imageListLarge As New ImageList()
    Public imageListSmall As New ImageList()
    Public gvToolTip As Integer
    Public gvCurrentWebLink As String

    Public gvAllowEdit As Boolean = True
    Public gvUpdateCheckPath As String = "http://updates.example/system.xml"

    Public gvMaxImgWdt As Integer = 120 'initial size of image
    Public gvMaxImgHgt As Integer = 120 'initial size of image
    Public gvMaxDtlWdt As Integer = 40 'initial size of image
    Public gvMaxDtlHgt As Integer = 40 'initial size of image
    Public gvMaxRecWdt As Integer = 256
    Public gvMaxRecHgt As Integer = 256
    Public gvImgDtlWdt As Integer
    Public gvImgDtlHgt As Integer
    Public gvImgRecWdt As Integer
    Public gvImgRecHgt As Integer
    Public gvImgImgWdt As Integer = 100 'initial size of image
    Public gvImgImgHgt As Integer = 100 'initial size of image
    Public gvImgLoadW As Integer
    Public gvImgLoadH As Integer

    Public dtData As DataTable
    Public dtSearch As DataTable

    Public gvBackColour As Color = Color.RoyalBlue
    Public gvForeColour As Color = Color.White
    Public oBitmap As Bitmap
    Public mBitmap As Bitmap
    ''' <summary>
    ''' These start at -1, which lies outside valid zero-based indexes.
    ''' </summary>
    Public IntIndexCount As Integer = -1
    Public IntImageCol As Integer = -1
    Public IntWeblinkCol As Integer = -1
    ''' <summary>
    ''' Module fields are initialised when the module is first used, so this is the thread that
    ''' first touches the module, and originalCulture keeps that thread's culture from that moment.
    ''' </summary>
    Public thisThread As Thread = Thread.CurrentThread
    Public originalCulture As CultureInfo = thisThread.CurrentCulture
#End Region



End Module
