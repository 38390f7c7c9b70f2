''' <summary>
''' Sets the captions of the three commands on data-entry screens: save-and-close,
''' save-and-enter-next, and close-without-saving. VarID 1 gives overwrite wording and 0 gives
''' register wording; any other VarID leaves the captions as they were. The button version also
''' takes PatternID, where 1 pads the text with ideographic spaces between phrases and any other
''' value uses unspaced text. The menu version always uses unspaced text.
''' </summary>
Public Class InitialValues_ButtonName
    'InitialValues_ButtonName（ボタンの挙動が変わるユーザーセンション）
    'データ操作時のコマンドボタンの表示を設定に合わせて書き換える（三つのボタンが、二つでも使用可能）


    '---------------------------------------------------------------------------------------
    ' プロシージャ : VarButtonNameDesignationConversion 登録と更新　引数が三つに固定
    ' 　　　　　　　　Function VarButtonNameDesignationConversion(ByVal VarID As Integer, _
    '\’ 機能　　　　: 登録・更新に合わせて、三つのボタンの表示文字を書き換える
    '---------------------------------------------------------------------------------------
    ' 備考　　　　: 引数 Normal = 1  Register = 0
    '                5種の帳票登録をボタン３枚に統合する
    '                それぞれを２種類の公開することを選択できる
    Public Shared Function VarButtonNameDesignationConversion(ByVal VarID As Integer, _
                            ByVal PatternID As Integer, _
                            ByVal BtnName_Register As Button, _
                            ByVal BtnName_NextRegister As Button, _
                            ByVal BtnName_End As Button)

        ' Only 0 and 1 are handled, so other VarID values change no caption.
        Select Case VarID

                '更新処理
            Case 1

                '公開文字を書き換える
                Select Case PatternID
                    ' PatternID 1 selects captions padded with ideographic spaces between the
                    ' phrases; every other value falls through to the unspaced captions.
                    Case 1
                        BtnName_Register.Text = "上書きして　　　閉じる"
                        BtnName_NextRegister.Text = "上書きして次を　　入力"
                        BtnName_End.Text = "上書きしないで　　閉じる"
                    Case Else
                        BtnName_Register.Text = "上書きして閉じる"
                        BtnName_NextRegister.Text = "上書きして次を入力"
                        BtnName_End.Text = "上書きしないで閉じる"
                End Select

                '登録処理
            Case 0

                '公開文字を書き換える
                Select Case PatternID
                    Case 1
                        BtnName_Register.Text = "登録して　　　閉じる"
                        BtnName_NextRegister.Text = "登録して次を　　入力"
                        BtnName_End.Text = "登録しないで　　閉じる"
                    Case Else
                        BtnName_Register.Text = "登録して閉じる"
                        BtnName_NextRegister.Text = "登録して次を入力"
                        BtnName_End.Text = "登録しないで閉じる"
                End Select

        End Select

    End Function

    ''' <summary>
    ''' Menu-item counterpart of the button method: same VarID meaning and no PatternID, so the
    ''' captions are always unspaced.
    ''' </summary>
    Public Shared Function VarMenuItemNameDesignationConversion(ByVal VarID As Integer, _
                            ByVal BtnName_Register As MenuItem, _
                            ByVal BtnName_NextRegister As MenuItem, _
                            ByVal BtnName_End As MenuItem)

        Select Case VarID

                '更新処理
            Case 1

                BtnName_Register.Text = "上書きして閉じる"
                BtnName_NextRegister.Text = "上書きして次を入力"
                BtnName_End.Text = "上書きしないで閉じる"

                '登録処理
            Case 0

                BtnName_Register.Text = "登録して閉じる"
                BtnName_NextRegister.Text = "登録して次を入力"
                BtnName_End.Text = "登録しないで閉じる"

        End Select

    End Function

End Class
