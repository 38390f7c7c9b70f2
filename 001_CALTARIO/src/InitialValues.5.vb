' Reads one named setting from the Startup section of caltario.ini in the SaraPath folder and
' returns it boxed as Object, so each caller must know which type its name yields. A single Select
' Case maps each accepted name to one Win32 profile call with its own built-in default. The
' Day...int names and DayHGFG give an Integer, the ...Name, DName... and DNameKana... names give a
' String, and the ...boolean names give a Boolean parsed from the text read. Nothing is cached
' between calls, so an edit to the file is seen on the next call, and an unrecognised name returns
' Nothing.
Option Strict Off
Option Explicit On
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Text

Partial Public Class InitialValues

	'iniファイルから値を取得する
	'戻り値はnullのときも有り
	Public Shared Function IniChuuin_InitialValues(ByVal IniName As String) As Object

		Dim IniPath As Object
		' A new local is always Nothing at this point, so every call reads SaraPath &
		' "\caltario.ini".
		If IniPath Is Nothing Then
			IniPath = SaraPath & "\caltario.ini"
		End If


		Dim sI4 As Integer
		' sRet receives the count of characters the string call copied, but no branch reads it, so
		' a missing key and a key whose text equals the default look the same to the caller.
		Dim sRet As UInt32
		' rtn stays Nothing unless a Case assigns it, and that is how an unknown name ends up
		' returning Nothing.
		Dim rtn As Object

		Dim wStr As String = ""
		Dim wI4 As Integer = 0
		Dim wBL As Boolean = False


		' One builder serves as both buffer and size, and the profile call writes at most capacity
		' minus one characters plus a terminator, so a value longer than 255 characters comes back
		' cut short.
		Dim retCapacity As New StringBuilder(256)
		' Matching is exact and case-sensitive under the default binary compare, so "day7int" or
		' "Day7Int " falls to Case Else and yields Nothing.
		Select Case IniName

			Case "Day7int"
				' The built-in offsets go up in steps of 7: 6, 13, 20, 27, 34, 41, 48, 55.
				' Day100int is the exception with 99.
				Dim wLen As Integer = 6
				' Wrapping wLen in parentheses hands the call a copy. When the key or the file is
				' missing the call returns that default, so with no Day7int entry the result is 6,
				' and a line Day7int=8 yields 8.
				sI4 = GetPrivateProfileInt("Startup", "Day7int", (wLen), IniPath)
				wI4 = sI4
				rtn = wI4
			Case "Day27int"
				Dim wLen As Integer = 13
				' Each integer branch copies the result through wI4 into rtn unchanged, with no
				' range check, so whatever number the file holds reaches the caller boxed as an
				' Integer.
				sI4 = GetPrivateProfileInt("Startup", "Day27int", (wLen), IniPath)
				wI4 = sI4
				rtn = wI4
			Case "Day37int"
				Dim wLen As Integer = 20
				sI4 = GetPrivateProfileInt("Startup", "Day37int", (wLen), IniPath)
				wI4 = sI4
				rtn = wI4
			Case "Day47int"
				Dim wLen As Integer = 27
				sI4 = GetPrivateProfileInt("Startup", "Day47int", (wLen), IniPath)
				wI4 = sI4
				rtn = wI4
			Case "Day57int"
				Dim wLen As Integer = 34
				sI4 = GetPrivateProfileInt("Startup", "Day57int", (wLen), IniPath)
				wI4 = sI4
				rtn = wI4
			Case "Day67int"
				Dim wLen As Integer = 41
				sI4 = GetPrivateProfileInt("Startup", "Day67int", (wLen), IniPath)
				wI4 = sI4
				rtn = wI4
			Case "Day77int"
				Dim wLen As Integer = 48
				sI4 = GetPrivateProfileInt("Startup", "Day77int", (wLen), IniPath)
				wI4 = sI4
				rtn = wI4
			Case "Day87int"
				Dim wLen As Integer = 55
				sI4 = GetPrivateProfileInt("Startup", "Day87int", (wLen), IniPath)
				wI4 = sI4
				rtn = wI4
			Case "Day100int"
				Dim wLen As Integer = 99
				' With no Day100int entry the caller gets 99, and the boxed Integer must be
				' unboxed with CInt or a typed assignment.
				sI4 = GetPrivateProfileInt("Startup", "Day100int", (wLen), IniPath)
				wI4 = sI4
				rtn = wI4
			Case "DayHGFG"
				Dim wLen As Integer = 1
				' DayHGFG defaults to 1 and, like the other integer keys, is returned as read, so
				' 0 or a negative number in the file passes straight through.
				sI4 = GetPrivateProfileInt("Startup", "DayHGFG", (wLen), IniPath)
				wI4 = sI4
				rtn = wI4
			Case "HGName"
				' When HGName is absent the default text is copied into the buffer, so the caller
				' gets that text rather than an empty string; ToString returns only the characters
				' written, not the full capacity.
				sRet = GetPrivateProfileString("Startup", "HGName", "初月忌", retCapacity, Convert.ToUInt32(retCapacity.Capacity), IniPath)
				wStr = CStr(retCapacity.ToString())
				rtn = wStr
			Case "Day7Name"
				sRet = GetPrivateProfileString("Startup", "Day7Name", "初七日", retCapacity, Convert.ToUInt32(retCapacity.Capacity), IniPath)
				wStr = CStr(retCapacity.ToString())
				rtn = wStr
			Case "Day27Name"
				sRet = GetPrivateProfileString("Startup", "Day27Name", "二七日", retCapacity, Convert.ToUInt32(retCapacity.Capacity), IniPath)
				wStr = CStr(retCapacity.ToString())
				rtn = wStr
			Case "Day37Name"
				sRet = GetPrivateProfileString("Startup", "Day37Name", "三七日", retCapacity, Convert.ToUInt32(retCapacity.Capacity), IniPath)
				wStr = CStr(retCapacity.ToString())
				rtn = wStr
			Case "Day47Name"
				sRet = GetPrivateProfileString("Startup", "Day47Name", "四七日", retCapacity, Convert.ToUInt32(retCapacity.Capacity), IniPath)
				wStr = CStr(retCapacity.ToString())
				rtn = wStr
			Case "Day57Name"
				sRet = GetPrivateProfileString("Startup", "Day57Name", "五七日", retCapacity, Convert.ToUInt32(retCapacity.Capacity), IniPath)
				wStr = CStr(retCapacity.ToString())
				rtn = wStr
			Case "Day67Name"
				sRet = GetPrivateProfileString("Startup", "Day67Name", "六七日", retCapacity, Convert.ToUInt32(retCapacity.Capacity), IniPath)
				wStr = CStr(retCapacity.ToString())
				rtn = wStr
			Case "Day77Name"
				sRet = GetPrivateProfileString("Startup", "Day77Name", "七七日", retCapacity, Convert.ToUInt32(retCapacity.Capacity), IniPath)
				wStr = CStr(retCapacity.ToString())
				rtn = wStr
			Case "Day87Name"
				sRet = GetPrivateProfileString("Startup", "Day87Name", "八七日", retCapacity, Convert.ToUInt32(retCapacity.Capacity), IniPath)
				wStr = CStr(retCapacity.ToString())
				rtn = wStr
			Case "Day100Name"
				sRet = GetPrivateProfileString("Startup", "Day100Name", "百ケ日", retCapacity, Convert.ToUInt32(retCapacity.Capacity), IniPath)
				wStr = CStr(retCapacity.ToString())
				rtn = wStr
			Case "Day7boolean"
				' The Boolean default reaches the call as the text True or False, which
				' Boolean.Parse reads back when the key is absent. Parse accepts True or False in
				' any letter case with surrounding blanks, but a value such as 1 or yes throws a
				' FormatException that this function does not catch, so it reaches the caller.
				sRet = GetPrivateProfileString("Startup", "Day7boolean", True, retCapacity, Convert.ToUInt32(retCapacity.Capacity), IniPath)
				wBL = Boolean.Parse(retCapacity.ToString())
				rtn = wBL
			Case "Day27boolean"
				sRet = GetPrivateProfileString("Startup", "Day27boolean", True, retCapacity, Convert.ToUInt32(retCapacity.Capacity), IniPath)
				wBL = Boolean.Parse(retCapacity.ToString())
				rtn = wBL
			Case "Day37boolean"
				sRet = GetPrivateProfileString("Startup", "Day37boolean", True, retCapacity, Convert.ToUInt32(retCapacity.Capacity), IniPath)
				wBL = Boolean.Parse(retCapacity.ToString())
				rtn = wBL
			Case "Day47boolean"
				sRet = GetPrivateProfileString("Startup", "Day47boolean", True, retCapacity, Convert.ToUInt32(retCapacity.Capacity), IniPath)
				wBL = Boolean.Parse(retCapacity.ToString())
				rtn = wBL
			Case "Day57boolean"
				sRet = GetPrivateProfileString("Startup", "Day57boolean", True, retCapacity, Convert.ToUInt32(retCapacity.Capacity), IniPath)
				wBL = Boolean.Parse(retCapacity.ToString())
				rtn = wBL
			Case "Day67boolean"
				sRet = GetPrivateProfileString("Startup", "Day67boolean", True, retCapacity, Convert.ToUInt32(retCapacity.Capacity), IniPath)
				wBL = Boolean.Parse(retCapacity.ToString())
				rtn = wBL
			Case "Day77boolean"
				sRet = GetPrivateProfileString("Startup", "Day77boolean", True, retCapacity, Convert.ToUInt32(retCapacity.Capacity), IniPath)
				wBL = Boolean.Parse(retCapacity.ToString())
				rtn = wBL
			Case "Day87boolean"
				' Day87boolean, HGboolean, DNameKanabooleanHG and DNameKanaboolean87 default to
				' False while every other boolean key defaults to True, so with no entries these
				' four read as off and the rest as on.
				sRet = GetPrivateProfileString("Startup", "Day87boolean", False, retCapacity, Convert.ToUInt32(retCapacity.Capacity), IniPath)
				wBL = Boolean.Parse(retCapacity.ToString())
				rtn = wBL
			Case "Day100boolean"
				sRet = GetPrivateProfileString("Startup", "Day100boolean", True, retCapacity, Convert.ToUInt32(retCapacity.Capacity), IniPath)
				wBL = Boolean.Parse(retCapacity.ToString())
				rtn = wBL
			Case "HGboolean"
				sRet = GetPrivateProfileString("Startup", "HGboolean", False, retCapacity, Convert.ToUInt32(retCapacity.Capacity), IniPath)
				wBL = Boolean.Parse(retCapacity.ToString())
				rtn = wBL

			' The DName branches follow the same pattern as the ...Name branches, returning the
			' file's text or, when the key is missing, the literal default shown in each call.
			Case "DName7"
				sRet = GetPrivateProfileString("Startup", "DName7", "所願忌", retCapacity, Convert.ToUInt32(retCapacity.Capacity), IniPath)
				wStr = CStr(retCapacity.ToString())
				rtn = wStr
			Case "DName27"
				sRet = GetPrivateProfileString("Startup", "DName27", "以芳忌", retCapacity, Convert.ToUInt32(retCapacity.Capacity), IniPath)
				wStr = CStr(retCapacity.ToString())
				rtn = wStr
			Case "DName37"
				sRet = GetPrivateProfileString("Startup", "DName37", "洒水忌", retCapacity, Convert.ToUInt32(retCapacity.Capacity), IniPath)
				wStr = CStr(retCapacity.ToString())
				rtn = wStr
			Case "DName47"
				sRet = GetPrivateProfileString("Startup", "DName47", "阿経忌", retCapacity, Convert.ToUInt32(retCapacity.Capacity), IniPath)
				wStr = CStr(retCapacity.ToString())
				rtn = wStr
			Case "DNameHG"
				' DNameHG, DName87, DNameKanaHG and DNameKana87 default to an empty string, so a
				' missing key returns "" rather than Nothing, and a caller testing only for
				' Nothing will not notice the absence.
				sRet = GetPrivateProfileString("Startup", "DNameHG", "", retCapacity, Convert.ToUInt32(retCapacity.Capacity), IniPath)
				wStr = CStr(retCapacity.ToString())
				rtn = wStr
			Case "DName57"
				sRet = GetPrivateProfileString("Startup", "DName57", "小練忌", retCapacity, Convert.ToUInt32(retCapacity.Capacity), IniPath)
				wStr = CStr(retCapacity.ToString())
				rtn = wStr
			Case "DName67"
				sRet = GetPrivateProfileString("Startup", "DName67", "檀弘忌", retCapacity, Convert.ToUInt32(retCapacity.Capacity), IniPath)
				wStr = CStr(retCapacity.ToString())
				rtn = wStr
			Case "DName77"
				sRet = GetPrivateProfileString("Startup", "DName77", "大練忌", retCapacity, Convert.ToUInt32(retCapacity.Capacity), IniPath)
				wStr = CStr(retCapacity.ToString())
				rtn = wStr
			Case "DName87"
				sRet = GetPrivateProfileString("Startup", "DName87", "", retCapacity, Convert.ToUInt32(retCapacity.Capacity), IniPath)
				wStr = CStr(retCapacity.ToString())
				rtn = wStr
			Case "DName100"
				sRet = GetPrivateProfileString("Startup", "DName100", "卒哭忌", retCapacity, Convert.ToUInt32(retCapacity.Capacity), IniPath)
				wStr = CStr(retCapacity.ToString())
				rtn = wStr
			' The DNameKana branches return text exactly as stored; the function does not check
			' that it matches the corresponding DName value.
			Case "DNameKana7"
				sRet = GetPrivateProfileString("Startup", "DNameKana7", "すげんき", retCapacity, Convert.ToUInt32(retCapacity.Capacity), IniPath)
				wStr = CStr(retCapacity.ToString())
				rtn = wStr
			Case "DNameKana27"
				sRet = GetPrivateProfileString("Startup", "DNameKana27", "いほうき", retCapacity, Convert.ToUInt32(retCapacity.Capacity), IniPath)
				wStr = CStr(retCapacity.ToString())
				rtn = wStr
			Case "DNameKana37"
				sRet = GetPrivateProfileString("Startup", "DNameKana37", "しゃすいき", retCapacity, Convert.ToUInt32(retCapacity.Capacity), IniPath)
				wStr = CStr(retCapacity.ToString())
				rtn = wStr
			Case "DNameKana47"
				sRet = GetPrivateProfileString("Startup", "DNameKana47", "あぎょうき", retCapacity, Convert.ToUInt32(retCapacity.Capacity), IniPath)
				wStr = CStr(retCapacity.ToString())
				rtn = wStr
			Case "DNameKanaHG"
				sRet = GetPrivateProfileString("Startup", "DNameKanaHG", "", retCapacity, Convert.ToUInt32(retCapacity.Capacity), IniPath)
				wStr = CStr(retCapacity.ToString())
				rtn = wStr
			Case "DNameKana57"
				sRet = GetPrivateProfileString("Startup", "DNameKana57", "しょうれんき", retCapacity, Convert.ToUInt32(retCapacity.Capacity), IniPath)
				wStr = CStr(retCapacity.ToString())
				rtn = wStr
			Case "DNameKana67"
				sRet = GetPrivateProfileString("Startup", "DNameKana67", "だんこうき", retCapacity, Convert.ToUInt32(retCapacity.Capacity), IniPath)
				wStr = CStr(retCapacity.ToString())
				rtn = wStr
			Case "DNameKana77"
				sRet = GetPrivateProfileString("Startup", "DNameKana77", "だいれんき", retCapacity, Convert.ToUInt32(retCapacity.Capacity), IniPath)
				wStr = CStr(retCapacity.ToString())
				rtn = wStr
			Case "DNameKana87"
				sRet = GetPrivateProfileString("Startup", "DNameKana87", "", retCapacity, Convert.ToUInt32(retCapacity.Capacity), IniPath)
				wStr = CStr(retCapacity.ToString())
				rtn = wStr
			Case "DNameKana100"
				sRet = GetPrivateProfileString("Startup", "DNameKana100", "そつこうき", retCapacity, Convert.ToUInt32(retCapacity.Capacity), IniPath)
				wStr = CStr(retCapacity.ToString())
				rtn = wStr

			' The DNameKanaboolean branches use the same parse rules as the Day...boolean
			' branches, including the exception on text other than True or False.
			Case "DNameKanaboolean7"
				sRet = GetPrivateProfileString("Startup", "DNameKanaboolean7", True, retCapacity, Convert.ToUInt32(retCapacity.Capacity), IniPath)
				wBL = Boolean.Parse(retCapacity.ToString())
				rtn = wBL
			Case "DNameKanaboolean27"
				sRet = GetPrivateProfileString("Startup", "DNameKanaboolean27", True, retCapacity, Convert.ToUInt32(retCapacity.Capacity), IniPath)
				wBL = Boolean.Parse(retCapacity.ToString())
				rtn = wBL
			Case "DNameKanaboolean37"
				sRet = GetPrivateProfileString("Startup", "DNameKanaboolean37", True, retCapacity, Convert.ToUInt32(retCapacity.Capacity), IniPath)
				wBL = Boolean.Parse(retCapacity.ToString())
				rtn = wBL
			Case "DNameKanaboolean47"
				sRet = GetPrivateProfileString("Startup", "DNameKanaboolean47", True, retCapacity, Convert.ToUInt32(retCapacity.Capacity), IniPath)
				wBL = Boolean.Parse(retCapacity.ToString())
				rtn = wBL
			Case "DNameKanabooleanHG"
				sRet = GetPrivateProfileString("Startup", "DNameKanabooleanHG", False, retCapacity, Convert.ToUInt32(retCapacity.Capacity), IniPath)
				wBL = Boolean.Parse(retCapacity.ToString())
				rtn = wBL
			Case "DNameKanaboolean57"
				sRet = GetPrivateProfileString("Startup", "DNameKanaboolean57", True, retCapacity, Convert.ToUInt32(retCapacity.Capacity), IniPath)
				wBL = Boolean.Parse(retCapacity.ToString())
				rtn = wBL
			Case "DNameKanaboolean67"
				sRet = GetPrivateProfileString("Startup", "DNameKanaboolean67", True, retCapacity, Convert.ToUInt32(retCapacity.Capacity), IniPath)
				wBL = Boolean.Parse(retCapacity.ToString())
				rtn = wBL
			Case "DNameKanaboolean77"
				sRet = GetPrivateProfileString("Startup", "DNameKanaboolean77", True, retCapacity, Convert.ToUInt32(retCapacity.Capacity), IniPath)
				wBL = Boolean.Parse(retCapacity.ToString())
				rtn = wBL
			Case "DNameKanaboolean87"
				sRet = GetPrivateProfileString("Startup", "DNameKanaboolean87", False, retCapacity, Convert.ToUInt32(retCapacity.Capacity), IniPath)
				wBL = Boolean.Parse(retCapacity.ToString())
				rtn = wBL
			Case "DNameKanaboolean100"
				sRet = GetPrivateProfileString("Startup", "DNameKanaboolean100", True, retCapacity, Convert.ToUInt32(retCapacity.Capacity), IniPath)
				wBL = Boolean.Parse(retCapacity.ToString())
				rtn = wBL

			' An unlisted name ends here; the header comment's null return comes from this branch.
			Case Else
				'未使用
				retCapacity = Nothing
				sRet = Nothing

		End Select


		' The returned object is an Integer, a String, a Boolean or Nothing depending on the
		' branch taken. For example, "Day37int" with no entry gives 20, "Day87boolean" with no
		' entry gives False, and "Unknown" gives Nothing.
		Return rtn
	End Function

End Class
