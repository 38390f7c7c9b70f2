Option Strict Off
Option Explicit On
Module modCalender
	'  あなたがたが生まれたであろう　その日は祝福されよ
	Dim tblRek(30, 11, 3) As Integer
	Dim cur_time As Date
	Dim xx2, xx0, ou, od, cm As Integer
	Dim ww, mm, yy, dd, cy, cd, om, ow, xx1, xx3 As Integer
	Dim strWeek() As Object
	Dim strOweek() As Object
	Dim strUru() As Object
	Dim strSobo() As Object

	Public kijundate As Date

	Public targetYear As String

	Public tm_ptr As Date

	Public Function getRokuyou(ByRef lTime As Date) As String
		strWeek = New Object() {"日", "月", "火", "水", "木", "金", "土"}
		strOweek = New Object() {"大安", "赤口", "先勝", "友引", "先負", "仏滅"}
		strUru = New Object() {"", "閏"}
		strSobo = New Object() {"", "●新月", "○満月"}

		Dim i, j, k As Integer

		k = 0
		' Each line longer than four characters fills the next year row from 48 comma-separated
		' fields, month by month.
		FileOpen(1, GetAppPath() & "\rok.ini", OpenMode.Input)
		Do Until EOF(1)
			Dim rdata As String
			rdata = LineInput(1)
			If Len(rdata) > 4 Then
				Dim ar As Object
				ar = Split(rdata, ",")
				For i = 0 To 11
					For j = 0 To 3
						tblRek(k, i, j) = ar(i * 4 + j)
					Next j
				Next i
				k = k + 1
			End If
		Loop 
		FileClose(1)

		get_date1(lTime)
		get_date2()
		' The table has rows 0 to 30 only, so any other year leaves the result empty.
		If yy >= 1990 And yy <= 2020 Then
			get_o_date()
			getRokuyou = strOweek(ow)
		End If
	End Function
	Private Function moon() As Integer
		'Return value 0=なし 1=新月 2=満月
		If od = 1 Then
			moon = 1
		ElseIf od = 15 Then 
			moon = 2
		Else
			moon = 0
		End If
	End Function

	Private Sub get_o_date()

		xx0 = tblRek(yy - 1990, mm - 1, 0)
		xx1 = tblRek(yy - 1990, mm - 1, 1)
		xx2 = tblRek(yy - 1990, mm - 1, 2)
		xx3 = tblRek(yy - 1990, mm - 1, 3)
		' Before day xx2 the old month is xx0 and the old day counts on from offset xx1; from xx2
		' on, the month is xx3 and xx2 is day 1.
		If dd < xx2 Then
			om = xx0
			If xx1 <> 0 Then
				od = dd + xx1 - 1
			Else
				If dd <> 1 Then
					od = dd + xx1 - 1
				Else
					om = om - 2
					od = 30
				End If
			End If
		Else
			om = xx3
			od = dd - xx2 + 1
		End If

		ou = 0
		' Month values above 12 mark a leap month, flagged in ou.
		If om > 12 Then
			ou = 1
			om = om - 12
		End If

		' For example, old month 1 day 1 gives 2 Mod 6 = 2, the third name in strOweek.
		ow = (om + od) Mod 6

	End Sub

	Private Sub get_date1(ByRef lTime As Date)
		cur_time = lTime
		' get_date2 reads cur_time, so cur_time must be set first.
		get_date2()
		cy = yy
		cm = mm
		cd = dd
	End Sub


	Private Sub get_date2()
		tm_ptr = cur_time
		yy = Year(tm_ptr)
		mm = Month(tm_ptr)
		dd = Microsoft.VisualBasic.Day(tm_ptr)
		ww = Weekday(tm_ptr)
	End Sub

	''' <summary>
	''' Returns the second field of the line in hol\&lt;year&gt;.ini that starts with the date as
	''' yyyy/MM/dd, or nothing when no line matches.
	''' </summary>
	Public Function chkHollyday(ByRef dd As Date) As String
		Dim filepath As Object
		filepath = GetAppPath() & "\hol\" & dd.Year & ".ini"
		FileOpen(1, filepath, OpenMode.Input)
		Do Until EOF(1)
			Dim rdata As String
			rdata = LineInput(1)
			If Left(rdata, 10) = Format(dd, "yyyy/MM/dd") Then
				Dim ar As Object
				ar = Split(rdata, ",")
				chkHollyday = ar(1)
				Exit Do
			End If
		Loop 
		FileClose(1)
	End Function
End Module
