''' <summary>
''' Turns a whole number into a kanji numeral string in two passes; one class uses everyday
''' characters and the other the formal old forms. VarKanjiConversion reads the digits from right to
''' left and builds a mixed string. In it, each nonzero digit is followed by the place unit that
''' VarKanjiConversionDigits returns, and so is a zero in the 万 or 億 position; 12345 becomes
''' "1万2千3百4拾5". VarKanjiConversionFigures then reads that mixed string from right to left, swaps
''' each digit for its kanji, passes the unit characters through and drops zeros. A last step
''' collapses unit runs left behind by zero groups, such as 億万 to 億.
''' </summary>
Friend Class ChineseNumeralConversion
    '漢数字変換　新字体版(対象：上代無し数値）

    '---------------------------------------------------------------------------------------
    ' プロシージャ : VarKanjiConversionFigures 数字を漢数字に変換 "1,"2,"3 → 壱,弐,参（上代無し）
    ' 　　　　　　　　Function VarKanjiConversionFigures(ByVal varChoice As Object, varOriginalintlot As Integer) As Object
    '\’ 機能　　　　: 受け入れた数字を漢数字に変換する関数をコントロールする
    '\過去は最終行に3や1が入った場合、それぞれ弐や壱に各桁上代させていたが、その機能を廃止
    '\これによって過去の上代変換は各帳票の処理の一部に吸収される
    '\過去は最終行に一万より大きい数字が入り、"1万"などの単位を含むかを調べていたが、上代が発生しないため廃止
    '---------------------------------------------------------------------------------------
    ' 返り値　　　: 各帳票にあるolbRecord.Data.ValueかOther変数
    '---------------------------------------------------------------------------------------
    ' 備考　　　　: Friend Function VarKanjiConversion(ByVal Varsuji As Object) As Object
    '                        各ロジック処理から呼ばれる。  
    Friend Shared Function VarKanjiConversionFigures(ByVal varChoice As Object, varOriginalintlot As Integer) As Object

        Dim G As Integer
        Dim intRegistedNumberofDigitsfunc As Integer
        Dim varRecord As String
        Dim varOther As Object
        Dim varConvert As Object
        Dim objRegisted As Object
        Dim objNumber As Object

        ' This counts the characters of the mixed digit-and-unit string, not the digits; the
        ' original digit count arrives separately in varOriginalintlot, so "1万2千3百4拾5" gives 9
        ' here and 5 there.
        intRegistedNumberofDigitsfunc = Len(varChoice)
        objRegisted = varChoice

        For G = 1 To intRegistedNumberofDigitsfunc

            objNumber = Microsoft.VisualBasic.Right(objRegisted, 1)
            ' G = 1 is the rightmost character, which VarKanjiConversion always leaves as the bare
            ' ones digit, so a 1 there always becomes 壱; every later position goes through the
            ' rules below.
            If G <> 1 Then
                Select Case objNumber
                        'G=2 to intRegistedNumberofDigitsFunc　 数字を漢数字に変換 "1,"2,"3 → 壱,弐,参
                    Case "0" : varOther = ""
                    Case "1"
                        ' A 1 in any other position becomes 壱 only when the number has more than
                        ' four digits and either the whole string starts with 1万, 1千, 1億 or 1兆,
                        ' or the 1 stands right before 万 or 億. Otherwise it is dropped.
                        ' Examples: 10 → 拾, 1000 → 千, 11000 → 壱万壱千.
                        If varOriginalintlot > 4 Then
                            ' This tests the first two characters of the whole input, so once it
                            ' starts with 1万 every 1 in it becomes 壱: 11010 arrives as "1万1千1拾0"
                            ' and yields 壱万壱千壱拾, while 21010 arrives as "2万1千1拾0" and yields 弐万千拾.
                            varRecord = Microsoft.VisualBasic.Left(varChoice, 2)
                            If varRecord = "1万" _
                            Or varRecord = "1千" _
                            Or varRecord = "1億" _
                            Or varRecord = "1兆" _
                            Or Microsoft.VisualBasic.Left(varConvert, 1) = "万" _
                            Or Microsoft.VisualBasic.Left(varConvert, 1) = "億" Then : varOther = "壱"
                            Else : varOther = ""
                            End If
                        Else
                            varOther = ""
                        End If
                    Case "2" : varOther = "弐"
                    Case "3" : varOther = "参"
                    Case "4" : varOther = "四"
                    Case "5" : varOther = "五"
                    Case "6" : varOther = "六"
                    Case "7" : varOther = "七"
                    Case "8" : varOther = "八"
                    Case "9" : varOther = "九"
                    ' Unit characters such as 拾 or 万, and any other character outside 0–9, pass
                    ' through unchanged.
                    Case Else : varOther = objNumber
                End Select
            Else
                Select Case objNumber
                        '先頭桁を漢数字に変換 "0 →""(G=1用)
                    Case "0" : varOther = ""
                        '先頭桁を漢数字に変換 "1 → 壱
                    Case "1" : varOther = "壱"
                    Case "2" : varOther = "弐"
                    Case "3" : varOther = "参"
                    Case "4" : varOther = "四"
                    Case "5" : varOther = "五"
                    Case "6" : varOther = "六"
                    Case "7" : varOther = "七"
                    Case "8" : varOther = "八"
                    Case "9" : varOther = "九"
                    Case Else : varOther = objNumber
                End Select
            End If
            ' Prepending keeps the output in left-to-right order even though characters are read
            ' from the right.
            varConvert = varOther & varConvert
            ' Subtracting G from the original length works because exactly one character is
            ' removed on each pass.
            objRegisted = Microsoft.VisualBasic.Left(objRegisted, intRegistedNumberofDigitsfunc - G)        '処理済みの右端の文字を除く
        Next G
        ' varConvert is overwritten only when 億万 is present, so without a match the loop result
        ' goes on to the 兆億 check unchanged.
        varRecord = varConvert

        '-- 億万を億にする
        If InStr(varRecord, "億万") <> 0 Then
            varConvert = Replace(varRecord, "億万", "億")
        End If
        ' 億万 must be collapsed first: 1000000000000 becomes "1兆0億0万0", then 壱兆億万, then 壱兆億, then
        ' 壱兆, whereas collapsing 兆億 first would leave 壱兆万.
        If InStr(varConvert, "兆億") <> 0 Then
            varConvert = Replace(varConvert, "兆億", "兆")
        End If
        Return varConvert                               'これが上代無し変換関数の一番の働き

    End Function


    '---------------------------------------------------------------------------------------
    ' プロシージャ : VarKanjiConversionDigits 桁を漢数字に変換 O1,O2,O3 →拾,百,千	
    ' 　　　　　　　  Function VarKanjiConversionDigits(ByVal varCounter As Object) As Object
    '\’ 機能　　　　: 受け入れた桁位置を漢数字の位や「★」などの記号に変換する値を返す
    '---------------------------------------------------------------------------------------
    '\’ 返り値　　　: Object
    ' 備考　　　　: 西和暦の漢数字化では不使用。機能は旧字体と共通
    '               Friend Function VarKanjiConversion(ByVal Varsuji As Object) As Object
    '                        各ロジック処理から呼ばれる。
    Friend Shared Function VarKanjiConversionDigits(ByVal varCounter As Object) As Object

        ' Positions count from the right, with 1 for the ones digit. 拾, 百 and 千 repeat inside each
        ' four-digit group, and 万, 億 and 兆 mark positions 5, 9 and 13. VarKanjiConversion asks
        ' only for positions 2 to 13; position 1 yields "" and anything past 13 yields ★.
        Select Case varCounter
                '--Not 2,6,10,14　先頭桁が元数がゼロ(0)の場合 0 "万千億　を ""変換
            Case 1 : Return ""
                '--2,6,10,14　先頭桁が元数がゼロ(0)の場合 0 万千億　を 空白変換
            Case 2 : Return "拾"
            Case 3 : Return "百"
            Case 4 : Return "千"
            Case 5 : Return "万"
            Case 6 : Return "拾"
            Case 7 : Return "百"
            Case 8 : Return "千"
            Case 9 : Return "億"
            Case 10 : Return "拾"
            Case 11 : Return "百"
            Case 12 : Return "千"
            Case 13 : Return "兆"
            Case Else : Return "★"
        End Select
    End Function

    '---------------------------------------------------------------------------------------
    ' プロシージャ : VarKanjiConversion 漢数字変換用にストリングを分割 
    ' 　　　　　　　  Function VarKanjiConversion(ByVal Varsuji As Object) As Object
    '\’ 機能　　　　: 受け入れた数字を漢数字に変換するために分解する
    '\　　　　　　(FuncVarKanjiConversionDigits)/(FuncVarKanjiConversionFigures)呼出し
    '---------------------------------------------------------------------------------------
    ' 返り値　　　: 各帳票に上代し漢数字化した表記
    '---------------------------------------------------------------------------------------
    ' 備考　　　　: 処理の主果実"5"を"五"に変換するコアな機械(orジェネレータ？)
    Friend Shared Function VarKanjiConversion(ByVal VarSuji As Object) As Object

        Dim l As Integer
        Dim RegistedNumberofDigitsfunc As Integer
        Dim varOther As Object
        Dim varOther2 As Object
        Dim varConvert As Object
        Dim RegistedValue As Object
        ' The digit count is taken from the text form of the input and also goes to
        ' VarKanjiConversionFigures, where it decides whether a 1 may become 壱.
        RegistedNumberofDigitsfunc = Len(VarSuji.ToString)
        RegistedValue = VarSuji
        For l = 1 To RegistedNumberofDigitsfunc
            ' Input longer than 13 characters leaves the loop on its first pass, so no mixed
            ' string is built and nothing is converted.
            If RegistedNumberofDigitsfunc > 13 Then
                Exit For
            End If
            varOther2 = Microsoft.VisualBasic.Right(RegistedValue, 1)
            If l <> 1 Then
                Select Case varOther2
                    Case 0                              '桁の数字がゼロ(0)の場合
                        ' A zero normally adds nothing, but at positions 5 and 9 it still emits
                        ' "0万" or "0億" so the group unit survives. For 100000000 this gives
                        ' "1億0万0", then 壱億万, and finally 壱億.
                        If l = 5 Or l = 9 Then
                            varOther = varOther2 & VarKanjiConversionDigits(l)
                        Else
                            varOther = ""
                        End If
                    Case Else                           '桁の数字がゼロ(0)でない場合
                        varOther = varOther2 & VarKanjiConversionDigits(l)
                End Select
            Else
                ' The ones digit gets no unit and is kept even when it is 0; the figures pass
                ' drops that 0.
                varOther = varOther2                    '一桁目の場合はそのまま
            End If
            varConvert = varOther & varConvert
            ' Strips the digit just handled, so the value shrinks by one character per pass.
            RegistedValue = Microsoft.VisualBasic.Left(RegistedValue, RegistedNumberofDigitsfunc - l)
        Next l
        ' The digit count is passed rather than the mixed string's length because the
        ' more-than-four-digits test for 1 needs it.
        VarKanjiConversion = VarKanjiConversionFigures(varConvert, RegistedNumberofDigitsfunc)

    End Function

End Class


''' <summary>
''' Uses the same two-pass scheme with formal characters (壹, 弍, 肆, 佰, 阡, 萬 and others); unlike the
''' class above, its figures pass has no special rule for 1.
''' </summary>
Friend Class ChineseNumeralConversionOldCharacterForm
    '漢数字変換　旧字体版

    '---------------------------------------------------------------------------------------
    ' プロシージャ : VarKanjiConversionFigures 数字を漢数字に変換 "1,"2,"3 → 壹,弍,参（上代無し）
    ' 　　　　　　　　Function VarKanjiConversionFigures(ByVal varChoice As Object) As Object
    '\’ 機能　　　　: 受け入れた数字を漢数字に変換する関数をコントロールする
    '---------------------------------------------------------------------------------------
    ' 返り値　　　: 各帳票にあるolbRecord.Data.ValueかOther変数
    '---------------------------------------------------------------------------------------
    ' 備考　　　　: Friend Function VarKanjiConversion(ByVal Varsuji As Object) As Object
    '                        各ロジック処理から呼ばれる。
    Friend Shared Function VarKanjiConversionFigures(ByVal varChoice As Object) As Object

        Dim varReturn As Object
        Dim G As Integer
        Dim intRegistedNumnerofDigitsfunc As Integer
        Dim varRecord As String
        Dim varOther As Object
        Dim varOther2 As Object
        Dim varConvert As Object

        intRegistedNumnerofDigitsfunc = Len(varChoice)
        varOther2 = varChoice
        For G = 1 To intRegistedNumnerofDigitsfunc
            varRecord = Microsoft.VisualBasic.Right(varOther2, 1)
            ' Every position, the rightmost included, uses one table, so each 1 becomes 壹: 10
            ' arrives as "1拾0" and yields 壹拾, and 100000000 yields 壹億萬 before the collapse to 壹億.
            Select Case varRecord
                    '先頭桁を漢数字に変換 "0 →""(G=1用)
                Case "0" : varOther = ""
                    '2 to intRegistedNumnerofDigitsFunc　 数字を漢数字に変換 "1,"2,"3 → 壹,弍,参
                Case "1" : varOther = "壹"
                Case "2" : varOther = "弍"
                Case "3" : varOther = "参"
                Case "4" : varOther = "肆"
                Case "5" : varOther = "伍"
                Case "6" : varOther = "陸"
                Case "7" : varOther = "七"
                Case "8" : varOther = "捌"
                Case "9" : varOther = "玖"
                Case Else : varOther = varRecord
            End Select
            varConvert = varOther & varConvert
            varOther2 = Microsoft.VisualBasic.Left(varOther2, intRegistedNumnerofDigitsfunc - G)        '処理済みの右端の文字を除く
        Next G
        ' varConvert changes only when 億萬 is found. 億萬 must be collapsed before 兆億, otherwise 壹兆億萬
        ' would end as 壹兆萬.
        varReturn = varConvert
        '-- 億萬を億にする
        If InStr(varReturn, "億萬") <> 0 Then
            varConvert = Replace(varReturn, "億萬", "億")
        End If
        If InStr(varConvert, "兆億") <> 0 Then
            varConvert = Replace(varConvert, "兆億", "兆")
        End If
        VarKanjiConversionFigures = varConvert

    End Function

    '---------------------------------------------------------------------------------------
    ' プロシージャ : VarKanjiConversionDigits 桁を漢数字に変換 O1,O2,O3 →拾,佰,阡	
    ' 　　　　　　　  Function VarKanjiConversionDigits(ByVal varCounter As Object) As Object
    '\’ 機能　　　　: 受け入れた桁位置を漢数字の位や「★」などの記号に変換する値を返す
    '---------------------------------------------------------------------------------------
    ' 返り値　　　: Object
    '---------------------------------------------------------------------------------------
    ' 備考　　　　: 西和暦の漢数字化では不使用。機能は新字体と共通
    '               Friend Function VarKanjiConversion(ByVal Varsuji As Object) As Object
    '                        各ロジック処理から呼ばれる。
    Friend Shared Function VarKanjiConversionDigits(ByVal varCounter As Object) As Object

        ' This is the same position table as the everyday-form class, with 佰, 阡 and 萬 in place of
        ' 百, 千 and 万.
        Select Case varCounter
                '--Not 2,6,10,14　先頭桁が元数がゼロ(0)の場合 0 万千億　を ""変換
            Case 1 : Return ""
                '--2,6,10,14　先頭桁が元数がゼロ(0)の場合 0 万千億　を 空白変換
            Case 2 : Return "拾"
            Case 3 : Return "佰"
            Case 4 : Return "阡"
            Case 5 : Return "萬"
            Case 6 : Return "拾"
            Case 7 : Return "佰"
            Case 8 : Return "阡"
            Case 9 : Return "億"
            Case 10 : Return "拾"
            Case 11 : Return "佰"
            Case 12 : Return "阡"
            Case 13 : Return "兆"
            Case Else : Return "★"
        End Select

    End Function

    '-------------------------------------------------------------
    ' Function : 漢数字変換用にストリングを分割 
    ' Argument : VarSuji(漢数字化したい数字)
    ' Return   : 旧字体で漢数字化した値
    '-------------------------------------------------------------
    Friend Shared Function VarKanjiConversion(ByVal VarSuji As Object) As Object

        Dim l As Integer
        Dim RegistedNumberofDigitsfunc As Integer
        Dim varOther As Object
        Dim varOther2 As Object
        Dim varConvert As Object
        Dim RegistedValue As Object
        RegistedNumberofDigitsfunc = Len(VarSuji.ToString)
        RegistedValue = VarSuji
        For l = 1 To RegistedNumberofDigitsfunc
            ' As in the other class, more than 13 characters leaves the loop at once and nothing
            ' is converted.
            If RegistedNumberofDigitsfunc > 13 Then
                Exit For
            End If
            varOther2 = Microsoft.VisualBasic.Right(RegistedValue, 1)
            If l <> 1 Then
                Select Case varOther2
                    Case 0
                        ' Positions 5 and 9 keep a zero together with its unit, "0萬" or "0億", so
                        ' the group unit survives a zero group.
                        If l = 5 Or l = 9 Then
                            varOther = varOther2 & VarKanjiConversionDigits(l)
                        Else
                            varOther = ""
                        End If
                    Case Else
                        varOther = varOther2 & VarKanjiConversionDigits(l)
                End Select
            Else
                varOther = varOther2
            End If
            varConvert = varOther & varConvert
            RegistedValue = Microsoft.VisualBasic.Left(RegistedValue, RegistedNumberofDigitsfunc - l)
        Next l
        ' No digit count is passed because this figures pass treats 1 the same way in every
        ' position.
        VarKanjiConversion = VarKanjiConversionFigures(varConvert)

    End Function
End Class
