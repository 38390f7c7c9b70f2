''' <summary>
''' Produces Japanese-era year labels, with fixed labels for the closing months of the Meiji,
''' Taishō, Shōwa and Heisei eras and for the rest of 2019 in Reiwa. Get_The_Correct_Year builds on
''' Convert_To_NewEra: it splits the label into the era name and the year number, then formats the
''' number.
''' </summary>
Public Class clsConversionJapaneseCalendar

    'It helps to convert the System Date to the New Era Calendar

    Public Shared Function Convert_To_NewEra(ByVal ConversionDate As Date, ByVal AcquisitionYear As String, NewYearFg As Boolean) As String

        ' Each string bound is converted to a Date for the range test. A date outside the five
        ' ranges falls to Case Else and returns AcquisitionYear unchanged.
        Select Case ConversionDate   'For the transition from Heisei Calendar to Reiwa Calendar.
            Case "1912/01/01" To "1912/07/29"
                Convert_To_NewEra = "明治四十五年"
            Case "1926/01/01" To "1926/12/24"
                Convert_To_NewEra = "大正十五年"

            Case "1989/01/01" To "1989/01/07"
                Convert_To_NewEra = "昭和六十四年"

            Case "2019/01/01" To "2019/04/30"
                Convert_To_NewEra = "平成三十一年"
            Case "2019/05/01" To "2019/12/31"
                ' NewYearFg chooses the 元 spelling for the first Reiwa year; with it False,
                ' 2019-06-15 yields 令和一年.
                If NewYearFg = True Then
                    Convert_To_NewEra = "令和元年"
                Else
                    Convert_To_NewEra = "令和一年"
                End If
            Case Else
                Convert_To_NewEra = AcquisitionYear
        End Select

    End Function

    Public Shared Function Get_The_Correct_Year(ByVal ConversionDate As Date, ByVal AcquisitionYear As String, ByVal SpaceAvailableFg As Boolean) As String

        Try
            Dim strYearTemp As String
            ' Passes False, so Reiwa dates in 2019 arrive here as 令和一年 before the number is
            ' extracted.
            Dim strCreatedDate As String = clsConversionJapaneseCalendar.Convert_To_NewEra(ConversionDate, AcquisitionYear, False)

            'Get the Gengou from Japaneses Calandar
            Dim myLeft As String = Mid(strCreatedDate, 1, 2)

            'Get the number of the Year in Japanese Calendar
            Dim myRight As String = clsKanjiConversion.VarKanjiConversion(strCreatedDate)

            ' A year number of 0 is treated as the first year, which is then shown as 元.
            If myRight = "0" Then myRight = "1"

            If SpaceAvailableFg = True Then
                ' A one-character year gets a leading space, so 3 becomes " 3年" and 1 becomes "
                ' 元年", while 12 stays "12年".
                strYearTemp = IIf(Len(myRight) = 1, " " & IIf(myRight = "1", "元", myRight), myRight) & "年"
            Else
                strYearTemp = IIf(myRight = "1", "元", myRight) & "年"
            End If

            Get_The_Correct_Year = myLeft & strYearTemp

        Catch ex As Exception
            ' Any exception during conversion yields an empty string rather than propagating.
            Get_The_Correct_Year = ""
        End Try


    End Function

End Class
