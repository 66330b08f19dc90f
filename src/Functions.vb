Imports System.Security.Cryptography
Imports System.Runtime.CompilerServices
Imports System.IO.File
Imports System.Data.OleDb


''' <summary>
''' Shared helpers for empty checks, delimited text, date and amount formatting, and file names and
''' paths.
''' </summary>
Public Class Functions
	'============================
	Public Shared Function IsNull(ByRef MyList As Array, ByVal MyInt As Integer) As Boolean
		Try
			'Check for error on 'Index was outside the bounds of the array.'
			If MyList(MyInt) = "" Then
				IsNull = True
				Exit Function
			End If
			'Check for error on 'Object references is not an instance'
			IsNull = False
		Catch exc As Exception
			Return True
		End Try
	End Function


	Public Shared Function IsNull(ByVal MyInt As Integer) As Boolean
		Try
			'Check for error on 'Object references is not an instance'
			If String.IsNullOrEmpty(CStr(MyInt)) Or CStr(MyInt) Is Nothing Then
				IsNull = True
				Exit Function
			End If
			IsNull = False
		Catch ex As Exception
			Return True
		End Try
	End Function

	Public Shared Function IsNull(ByVal MyDbl As Double) As Boolean
		Try
			'Check for error on 'Object references is not an instance'
			If String.IsNullOrEmpty(CStr(MyDbl)) Or CStr(MyDbl) Is Nothing Then
				IsNull = True
				Exit Function
			End If
			IsNull = False
		Catch ex As Exception
			Return True
		End Try
	End Function

	''' <summary>
	''' True for both Nothing and the empty string.
	''' </summary>
	Public Shared Function IsNull(ByVal MyStr As String) As Boolean
		Try
			'Check for error on 'Object references is not an instance'
			If String.IsNullOrEmpty(MyStr) Or MyStr Is Nothing Then
				IsNull = True
				Exit Function
			End If
			IsNull = False
		Catch ex As Exception
			Return True
		End Try
	End Function

	Public Shared Function IsNull(ByVal MyDate As Date) As Boolean
		Try
			'Check for error on 'Object references is not an instance'
			If Not IsDate(MyDate) Then
				IsNull = True
				Exit Function
			End If
			IsNull = False
		Catch ex As Exception
			Return True
		End Try
	End Function

	''' <summary>
	''' Returns piece number Piece (1-based) of FullString split on FindString. Example: ("a;b;c",
	''' 2, ";") gives "b". Asking for piece 4 gives "", and a Piece of zero or less gives the last
	''' piece.
	''' </summary>
	Public Shared Function GetPiece(ByVal FullString As String, ByVal Piece As Short, _
	ByVal FindString As String) As String
		'==================================
		Dim I As Integer, TempString1 As String = ""
		Dim PiecesGot As Integer = 0
		Dim CharsGot As Integer = 1
		Do
			I = InStr(Mid(FullString, CharsGot, Len(FullString)), FindString)
			If I = 0 Then
				'no more dividers: the rest of the string is the last piece
				TempString1 = Mid(FullString, CharsGot)
			Else
				' InStr searched only the remaining text, so this turns the match back into a
				' position in FullString.
				I = I + CharsGot - 1
				TempString1 = Mid(FullString, CharsGot, I - CharsGot)
				CharsGot = I + Len(FindString)
			End If
			PiecesGot += 1
		Loop Until I = 0 Or PiecesGot = Piece
		' The text ran out of dividers before reaching the requested piece.
		If PiecesGot < Piece Then TempString1 = ""
		GetPiece = TempString1
	End Function

	''' <summary>
	''' Reads TAG=value pairs separated by sep. Example: ("Name=abc;Size=3", "name") gives "ABC", or
	''' "abc" when RetValToUpper is False. Tag names are compared case-insensitively, and the first
	''' match wins.
	''' </summary>
	Public Shared Function GetTagValue(ByVal FullString As String, _
				ByVal tag As String, _
				Optional ByVal sep As String = ";", _
				Optional ByVal RetValToUpper As Boolean = True) As String
		Dim pos As Integer
		Dim part As String
		If FullString = "" Then Return ""
		'if tag is numeric, handle it as a piece extraction
		If IsNumeric(tag) Then Return GetPiece(FullString, CInt(tag), sep)

		Dim PartTag As String
		Dim PartVal As String
		Dim strTemp As String = FullString
		Dim TagValue As String = ""
		pos = 0
		While strTemp <> ""
			pos = strTemp.IndexOf(sep)
			If pos >= 0 Then
				part = strTemp.Substring(0, pos)
				strTemp = strTemp.Substring(pos + sep.Length)
			Else
				part = strTemp
				strTemp = ""
			End If
			' The split is at the first "=", so "A=b=c" gives tag "A" and value "b=c".
			pos = part.IndexOf("=")
			If pos < 0 Then
				' A part with no "=" matches if it contains tag (case-sensitive), and the whole
				' part is returned.
				If part.IndexOf(tag) >= 0 Then
					TagValue = part
					' Clearing strTemp ends the loop so later matches are ignored.
					strTemp = ""
				End If
			Else
				PartVal = part.Substring(pos + 1)
				PartTag = part.Substring(0, pos)
				If PartTag.ToUpper = tag.ToUpper Then
					TagValue = PartVal
					strTemp = ""
				End If
			End If
		End While
		'return the value (forcing to UpperCase if requested)
		If RetValToUpper Then
			Return TagValue.ToUpper
		Else
			Return TagValue
		End If
	End Function

	Public Shared Function GetVersionString(ByVal MyVer As String) As String
		'=================================================================
		Dim TempVer As String = ""
		TempVer = Mid(MyVer, 4, 1) & "." & Mid(MyVer, 5, 1) & "." _
		& Mid(MyVer, 6, 1) & "." & Mid(MyVer, 7, 2)
		GetVersionString = TempVer
	End Function

	''' <summary>
	''' Only 1 to 12 are accepted; any other value returns "".
	''' </summary>
	Public Shared Function getMonthName(ByVal mth As Integer, Optional ByVal fullName As Boolean = False) As String
		If fullName Then
			Select Case mth
				Case 1
					Return "January"
				Case 2
					Return "February"
				Case 3
					Return "March"
				Case 4
					Return "April"
				Case 5
					Return "May"
				Case 6
					Return "June"
				Case 7
					Return "July"
				Case 8
					Return "August"
				Case 9
					Return "September"
				Case 10
					Return "October"
				Case 11
					Return "November"
				Case 12
					Return "December"
				Case Else
					Return ""
			End Select
		Else
			Select Case mth
				Case 1
					Return "Jan"
				Case 2
					Return "Feb"
				Case 3
					Return "Mar"
				Case 4
					Return "Apr"
				Case 5
					Return "May"
				Case 6
					Return "Jun"
				Case 7
					Return "Jul"
				Case 8
					Return "Aug"
				Case 9
					Return "Sep"
				Case 10
					Return "Oct"
				Case 11
					Return "Nov"
				Case 12
					Return "Dec"
				Case Else
					Return ""
			End Select
		End If
	End Function

	Public Shared Function GetDate(ByVal MyDate As String) As String
		Dim EDate As Date
		Try
			EDate = MyDate
			' The string is converted to a Date using the current culture. Text that cannot be
			' converted falls back to GetEmptyDate.
			Return FDate(EDate)
		Catch ex As Exception
			Return FDate(GetEmptyDate())
		End Try
	End Function

	''' <summary>
	''' Example: 5 Mar 2024 14:07:09 with ShowTime gives "05-Mar-2024 14:07:09". A non-empty
	''' MyFormat replaces both formats.
	''' </summary>
	Public Shared Function FDate(ByVal MyDate As Date, Optional ByVal ShowTime As Boolean = False, Optional ByVal MyFormat As String = "") As String
		Dim TempFormat As String = "dd-MMM-yyyy"
		If ShowTime Then
			TempFormat = TempFormat & " HH:mm:ss"
		End If
		If MyFormat = "" Then MyFormat = TempFormat
		Return Format(MyDate, MyFormat)
	End Function

	Public Shared Function GetEmptyDate() As Date
		'============================
		Dim EDate As Date = #12/31/9998#
		Return FDate(EDate)
	End Function

	Public Shared Function BNum(ByRef cbx As CheckBox) As Integer
		'===============================================
		BNum = IIf(cbx.Checked = True, 1, 0)
	End Function

	Public Shared Function BNum(ByVal Int As Integer) As Boolean
		'========================================
		BNum = IIf(Int = 0, False, True)
	End Function

	''' <summary>
	''' Only "0" is False; any other text, including "", is True.
	''' </summary>
	Public Shared Function BNum(ByVal Str As String) As Boolean
		'========================================
		BNum = IIf(Str = "0", False, True)
	End Function

	''' <summary>
	''' DecimalP -1 means the application setting. Only 0 to 4 places pick a format. The result is a
	''' Double, so 3.14159 with 2 places gives 3.14, and trailing zeros are lost.
	''' </summary>
	Public Shared Function FAmount(ByVal Amt As Double, Optional ByVal DecimalP As Integer = -1) As Double
		'=================================================
		Dim DecimalPoints As String = ""
		Dim TempAmt As String = ""
		If DecimalP = -1 Then DecimalP = AppSettings.Environment.DecimalPlaces
		Select Case DecimalP
			Case 0
				DecimalPoints = "0"
			Case 1
				DecimalPoints = "0.0"
			Case 2
				DecimalPoints = "0.00"
			Case 3
				DecimalPoints = "0.000"
			Case 4
				DecimalPoints = "0.0000"
		End Select
		TempAmt = Format(CDbl(Amt), DecimalPoints)
		FAmount = TempAmt
	End Function

	''' <summary>
	''' Unlike the Double overload, this keeps trailing zeros: "2.5" with 2 places gives "2.50".
	''' </summary>
	Public Shared Function FAmount(ByVal Amt As String, Optional ByVal DecimalP As Integer = -1) As String
		'=================================================
		Dim DecimalPoints As String = ""
		Dim TempAmt As String = ""
		If DecimalP = -1 Then DecimalP = AppSettings.Environment.DecimalPlaces
		Select Case DecimalP
			Case 0
				DecimalPoints = "0"
			Case 1
				DecimalPoints = "0.0"
			Case 2
				DecimalPoints = "0.00"
			Case 3
				DecimalPoints = "0.000"
			Case 4
				DecimalPoints = "0.0000"
		End Select
		TempAmt = Format(CDbl(Amt), DecimalPoints)
		Return TempAmt
	End Function

	Public Shared Function GenerateFileName() As String
		'0211200819124506
		'=======================================
		Dim TempStr As String = ""
		Dim TempDate As String = FDate(Now, True)
		' Positions depend on FDate's "dd-MMM-yyyy HH:mm:ss" layout: year, month abbreviation,
		' day, hour, minute, second. Example: "2024Mar05140709". Two calls in the same second give
		' the same name.
		TempStr = Mid(TempDate, 8, 4) & Mid(TempDate, 4, 3) & Mid(TempDate, 1, 2) & Mid(TempDate, 13, 2) & _
		Mid(TempDate, 16, 2) & Mid(TempDate, 19, 2)
		Return TempStr
	End Function

	''' <summary>
	''' Returns the text after the last backslash or slash, or "" if there is none. Example:
	''' "C:\a\pic.jpg" gives "pic.jpg", or "pic" when MyExt is False. Removing the extension drops
	''' exactly four characters.
	''' </summary>
	Public Shared Function ExtractFileName(ByVal MyPhrase As String, ByVal MyExt As Boolean) As String
		Dim TempStr As String = ""
		Dim I As Integer
		For I = 1 To Len(MyPhrase)
			TempStr = Right(MyPhrase, I)
			If Left(TempStr, 1) Like "[\/]" Then
				Exit For
			End If
		Next
		If Left(TempStr, 1) Like "[\/]" Then
			TempStr = Mid(TempStr, 2)
			If MyExt = False Then
				TempStr = Mid(TempStr, 1, Len(TempStr) - 4)
			End If
		Else
			TempStr = ""
		End If
		ExtractFileName = TempStr
	End Function
	''' <summary>
	''' Keeps everything up to and including the last backslash or slash. Example: "C:\a\pic.jpg"
	''' gives "C:\a\". With neither it returns "".
	''' </summary>
	Public Shared Function ExtractPathName(ByVal MyPhrase) As String
		Dim TempStr As String = ""
		Dim I As Integer
		For I = 1 To Len(MyPhrase)
			TempStr = Right(CStr(MyPhrase), I)
			If Left(TempStr, 1) Like "[\/]" Then
				Exit For
			End If
		Next
		If Left(TempStr, 1) Like "[\/]" Then
			TempStr = Mid(CStr(MyPhrase), 1, Len(MyPhrase) - Len(TempStr) + 1)
		Else
			TempStr = ""
		End If
		Return TempStr
	End Function

End Class
