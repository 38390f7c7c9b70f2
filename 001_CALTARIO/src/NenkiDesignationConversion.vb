''' <summary>
''' Rewrites a memorial-year label to the designation stored as NenkiDesignation in the memorial
''' initial values. It keeps all but the last two characters of the label and appends a new ending.
''' For the first-anniversary labels only the 回会 setting changes anything. Every other label takes
''' the setting text as its new ending.
''' </summary>
Public Class NenkiDesignationConversion
    'NenkiDesignationConversion(年忌表記変換）

    '---------------------------------------------------------------------------------------
    ' プロシージャ : VarNenkiDesignationConversionDigits 年忌の表記を変換する 
    ' 　　　　　　　　Function VarNenkiDesignationConversionDigits(ByVal VarNenkiDesignation As String) As Object
    '\’ 機能　　　　: 受け入れた年忌の表記を、設定された表記に変換した値を返す
    '---------------------------------------------------------------------------------------
    ' 返り値　　　: Object
    '---------------------------------------------------------------------------------------
    Public Shared Function VarNenkiDesignationConversionDigits(ByVal VarNenkiDesignation As String) As Object
        '   全50～全250周忌まで回忌から周忌、年忌から白印に表現を変換する
        '   逆変換は、どこに復した時点で行われるかに依る

        Dim varIniNenkiDesignation = InitialValues.IniNenki_InitialValues("NenkiDesignation").ToString
        ' The input must have at least two characters, because Left with a negative length raises
        ' ArgumentException.
        Select Case VarNenkiDesignation

            ' With setting 回会, "一周忌" becomes "一周会"; with any other setting both first-anniversary
            ' spellings come back unchanged.
            Case "一周忌" , "１周忌"
                Select Case varIniNenkiDesignation
                    Case "回会"
                        VarNenkiDesignationConversionDigits = Microsoft.VisualBasic.Left(VarNenkiDesignation, Len(VarNenkiDesignation) - 2) & "周会"
                    Case Else
                        VarNenkiDesignationConversionDigits = VarNenkiDesignation
                End Select
            ' All three inner branches do the same thing: "三回忌" with setting 年忌 becomes "三年忌", and
            ' with setting 回会 it becomes "三回会".
            Case Else
                Select Case varIniNenkiDesignation
                    Case "回会"
                        VarNenkiDesignationConversionDigits = Microsoft.VisualBasic.Left(VarNenkiDesignation, Len(VarNenkiDesignation) - 2) & varIniNenkiDesignation
                    Case "年忌"
                        VarNenkiDesignationConversionDigits = Microsoft.VisualBasic.Left(VarNenkiDesignation, Len(VarNenkiDesignation) - 2) & varIniNenkiDesignation
                    Case Else
                        VarNenkiDesignationConversionDigits = Microsoft.VisualBasic.Left(VarNenkiDesignation, Len(VarNenkiDesignation) - 2) & varIniNenkiDesignation
                End Select
        End Select
        VarNenkiDesignationConversionDigits = VarNenkiDesignationConversionDigits
        Return VarNenkiDesignationConversionDigits

    End Function

End Class
