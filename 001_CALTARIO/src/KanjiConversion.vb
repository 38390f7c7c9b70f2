''' <summary>
''' Rewrites addresses and telephone numbers so that digits appear as kanji numerals. Each of the
''' three functions first narrows the input to half-width. It then walks the text one character at a
''' time, mapping each digit d to the (d+1)th character of the numeral string and copying other
''' characters through. The two address functions are identical. They turn four dash forms into ー
''' and widen the result at the end. The telephone version maps only the ASCII hyphen and leaves the
''' result unwidened.
''' </summary>
Public Class KanjiConversion

    Public Shared Function FormatAddressUpKanji(ByVal OriginalAddress1 As String) As String

        Dim AddressFormatKanji As String = ""
        Dim TempAddressKanji As String
        Dim i As Integer

        Try

            TempAddressKanji = ""
            ' Narrowing first turns full-width digits into ASCII, so one IsNumeric/CInt path
            ' handles both widths.
            AddressFormatKanji = StrConv(OriginalAddress1, VbStrConv.Narrow)

            For i = 1 To Len(AddressFormatKanji)

                ' An exception on a single character skips only that character, dropping it from
                ' the output, and the loop carries on.
                Try
                    If IsNumeric(Mid(AddressFormatKanji, i, 1)) Then

                        ' For example "5" gives CInt 5, position 6, which is 五; "0" gives position
                        ' 1, 〇.
                        TempAddressKanji = TempAddressKanji & Mid("〇一二三四五六七八九", CInt(Mid(AddressFormatKanji, i, 1)) + 1, 1)

                    Else

                        Select Case Mid(AddressFormatKanji, i, 1)
                            ' Hyphen, half-width long-vowel mark, full-width hyphen-minus and
                            ' Unicode hyphen all become the long-vowel mark ー.
                            Case "-", "ｰ"
                                TempAddressKanji = TempAddressKanji & "ー"
                            Case "－"
                                TempAddressKanji = TempAddressKanji & "ー"
                            Case "‐"
                                TempAddressKanji = TempAddressKanji & "ー"
                            Case Else
                                TempAddressKanji = TempAddressKanji & Mid(AddressFormatKanji, i, 1)
                        End Select

                    End If

                Catch ex2 As Exception

                End Try

            Next

        Catch ex As Exception

            ' An error outside the loop shows this dialog; whatever was built so far is still
            ' widened and returned.
            MessageBox.Show(ex.Message, "住所漢字変換", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

        ' Widening makes every remaining character full-width, including letters and spaces that
        ' were narrowed above.
        AddressFormatKanji = StrConv(TempAddressKanji, VbStrConv.Wide)

        Return AddressFormatKanji

    End Function

    ''' <summary>
    ''' Runs exactly the same steps as FormatAddressUpKanji on its own argument.
    ''' </summary>
    Public Shared Function FormatAddressLowKanji(ByVal OriginalAddress2 As String) As String


        Dim AddressFormatKanji As String = ""
        Dim TempAddressKanji As String
        Dim i As Integer

        Try

            TempAddressKanji = ""

            AddressFormatKanji = StrConv(OriginalAddress2, VbStrConv.Narrow)

            For i = 1 To Len(AddressFormatKanji)

                Try
                    If IsNumeric(Mid(AddressFormatKanji, i, 1)) Then

                        TempAddressKanji = TempAddressKanji & Mid("〇一二三四五六七八九", CInt(Mid(AddressFormatKanji, i, 1)) + 1, 1)

                    Else

                        Select Case Mid(AddressFormatKanji, i, 1)
                            Case "-", "ｰ"
                                TempAddressKanji = TempAddressKanji & "ー"
                            Case "－"
                                TempAddressKanji = TempAddressKanji & "ー"
                            Case "‐"
                                TempAddressKanji = TempAddressKanji & "ー"
                            Case Else
                                TempAddressKanji = TempAddressKanji & Mid(AddressFormatKanji, i, 1)
                        End Select

                    End If

                Catch ex2 As Exception

                End Try

            Next

        Catch ex As Exception

            MessageBox.Show(ex.Message, "住所漢字変換", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

        AddressFormatKanji = StrConv(TempAddressKanji, VbStrConv.Wide)

        Return AddressFormatKanji

    End Function

    ''' <summary>
    ''' Only the ASCII hyphen is remapped here; other dash forms pass through as narrowed.
    ''' </summary>
    Public Shared Function FormatTelephoneKanji(ByVal OriginalTelephone As String) As String

        Dim AddressFormatKanji As String = ""
        Dim TempAddressKanji As String
        Dim i As Integer

        Try

            TempAddressKanji = ""
            AddressFormatKanji = StrConv(OriginalTelephone, VbStrConv.Narrow)

            For i = 1 To Len(AddressFormatKanji)

                Try
                    If IsNumeric(Mid(AddressFormatKanji, i, 1)) Then

                        TempAddressKanji = TempAddressKanji & Mid("〇一二三四五六七八九", CInt(Mid(AddressFormatKanji, i, 1)) + 1, 1)

                    Else

                        If Mid(AddressFormatKanji, i, 1) = "-" Then
                            TempAddressKanji = TempAddressKanji & "ー"   'NarrowしてStrConvしたので反対になる
                        Else
                            TempAddressKanji = TempAddressKanji & Mid(AddressFormatKanji, i, 1)
                        End If

                    End If

                Catch ex2 As Exception
                End Try

            Next

        Catch ex As Exception

            MessageBox.Show(ex.Message, "電話番号漢字変換", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

        ' No Wide pass is applied, so non-digit characters other than the hyphen stay half-width;
        ' for example "03-1234" becomes 〇三ー一二三四.
        AddressFormatKanji = TempAddressKanji

        Return AddressFormatKanji

    End Function

End Class
