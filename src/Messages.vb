Imports System.IO

Public Class Messages

    Public Shared Function Msg(ByVal MyText As String, Optional ByVal MyType As String = "", Optional ByVal MyError As String = "") As Boolean
        'Function: Display a standardised Error Message
        'Arguments:
        '          MyText		Error Message
        '          MyType		Message Types, e.g. VI =Please enter a valid..(for Invalid), VS =Please Select a valid..(for validate), V =Validation, I =Information, W =Warning,
        '                                         C =Select criteria (Yes / No), E =Error, Default with MessageBox(MyMess, vbExclamation) 
        '          MyError     Myerror string is displayed as part of the message
        ' Returns:
        '          Error Prompt 

        ' Use within the code as: If Err then msg Err.Description 
        ' New functions can be added as required. 
        '************************************************** 

        If MyType = "" Then
            MsgBox(MyText, MsgBoxStyle.Exclamation, gvMsgHeader)
            Return True
        ElseIf MyType = "VI" Then
            MsgBox("A valid " & MyText & " must be entered.", MsgBoxStyle.Exclamation, gvMsgHeader)
            Return True
        ElseIf MyType = "VS" Then
            MsgBox("A valid " & MyText & " must be selected.", MsgBoxStyle.Exclamation, gvMsgHeader)
            Return True
        ElseIf MyType = "E" Then
            MsgBox(MyText & vbCr & vbCr & "Error Msg:" & MyError, MsgBoxStyle.Critical, gvMsgHeader)
            Return True
        ElseIf MyType = "V" Then
            MsgBox(MyText, MsgBoxStyle.Exclamation, gvMsgHeader)
            Return True
        ElseIf MyType = "I" Then
            MsgBox(MyText, MsgBoxStyle.Information, gvMsgHeader)
            Return True
        ElseIf MyType = "W" Then
            MsgBox(MyText, MsgBoxStyle.Exclamation, gvMsgHeader)
            Return True
        ElseIf MyType = "C" Then
            If MsgBox(MyText, MsgBoxStyle.YesNo, gvMsgHeader) = MsgBoxResult.Yes Then
                Return True
            End If

        End If
    End Function

    Public Shared Function BeforeUpdate(Optional ByVal MyText As String = "") As Boolean
        ' Prompt before update.
        ' Returns:     True if [YES] was clicked, else false.
        '**********************************************
        If AppSettings.MessagePrompts.msgBeforeUpdate = False Then Return True

        If MsgBox("A save is about to take place!" & vbCr & "Ok to continue? " & vbCr & MyText, MsgBoxStyle.YesNo, gvMsgHeader) = MsgBoxResult.Yes Then
            Return True
        End If

        Return False
    End Function

    Public Shared Function BeforeDelete(Optional ByVal MyText As String = "") As Boolean
        ' Function:	Prompt before delete.
        ' Returns:	  True if [YES] was clicked, else false.
        '**********************************************

        If AppSettings.MessagePrompts.msgBeforeDelete = False Then Return True

        If MsgBox("You are about to delete this record!" & vbCr & "Ok to continue? " & vbCr & MyText, MsgBoxStyle.YesNo, gvMsgHeader) = MsgBoxResult.Yes Then
            Return True
        End If

        Return False

    End Function

    Public Shared Sub AfterUpdate(Optional ByVal MyText As String = "")

        AppSettings.MouseGo()

        If AppSettings.MessagePrompts.msgAfterUpdate = True Then
            MsgBox("Save has been performed successfully!" & vbCr & MyText, MsgBoxStyle.Information, gvMsgHeader)
        End If

    End Sub

    Public Shared Sub AfterDelete(Optional ByVal MyText As String = "")

        AppSettings.MouseGo()

        If AppSettings.MessagePrompts.msgAfterDelete = True Then
            MsgBox("Record has been deleted successfully!" & vbCr & MyText, MsgBoxStyle.Information, gvMsgHeader)
        End If

    End Sub


#Region " Logging/Error function "

    Public Shared Function SaveText(ByVal strData As String, Optional ByVal Type As String = "E", Optional ByVal DoLine As Boolean = False) As Boolean
        'Function: Save error details to error log file. Log.txt
        'Arguments: strData      Error message
        'Returns  : Boolean 
        '************************************************** 

        Dim bMyResult As Boolean

        SaveText = False
        bMyResult = False

        Dim MyPath As String = AppSettings.GetCurrentFolder()

        Try

            Dim MyDate As String
            MyDate = ""

            Select Case Type
                Case "E"
                    MyPath += gvLogError
                    MyDate += "<" & Functions.FDate(Now, True) & ">"
                Case "U"
                    MyPath += gvLogLoad
                    MyDate += "<" & Functions.FDate(Now, True) & ">"
            End Select

            strData = MyDate & strData

            'create text file and add error description..to logfile.txt.
            Using SwWrite As StreamWriter = File.AppendText(MyPath)

                SwWrite.WriteLine(strData)
                If DoLine Then SwWrite.WriteLine("---------------------------------------------------------------------------")
                SwWrite.Flush()
                SwWrite.Close()

            End Using

            bMyResult = True

        Catch eX As Exception
            Msg("115", "E", eX.Message)
        End Try

        Return bMyResult

    End Function

#End Region

    Public Shared Sub ShowUpdateMessage(ByVal MyVer As Integer)

        Dim myMsg As String = ""

        Select Case MyVer

            Case 10001218 : 'ver 0.1.0.4192
                myMsg = "This update introduces Connection Type settings, default being Microsoft Excel 2003. This setting is available in the data settings tab of the configuration settings form. Ensure that the correct value has been set before loading a collection."

        End Select

        Messages.Msg("System settings have been updated to version " & Functions.GetVersionString(MyVer) & vbCr & vbCr & myMsg, "I")

    End Sub

End Class
