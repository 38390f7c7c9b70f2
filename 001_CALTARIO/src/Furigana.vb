Namespace IMEComp

    ''' <summary>
    ''' Hands the reading of what the user types into a name box to whoever handles Converted
    ''' (the form puts it into the name's kana box). Without a Japanese input method the reading
    ''' is the typed characters themselves, kana given as narrow katakana as an input method's
    ''' reading is; text the program sets raises nothing.
    ''' </summary>
    Public Class Furigana

        Private WithEvents objTextBox As TextBox

        ''' <summary>Raised with the name box as sender.</summary>
        Public Event Converted(ByVal sender As Object, ByVal e As ConvertedEventArgs)

        Public Sub New(ByVal TargetTextBox As TextBox)
            objTextBox = TargetTextBox
        End Sub

        Private Sub objTextBox_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles objTextBox.KeyPress
            If Char.IsControl(e.KeyChar) Or objTextBox.ReadOnly Then Exit Sub
            RaiseEvent Converted(objTextBox, New ConvertedEventArgs(StrConv(e.KeyChar, VbStrConv.Katakana Or VbStrConv.Narrow, &H411)))
        End Sub

    End Class

    Public Class ConvertedEventArgs
        Inherits EventArgs

        Private strFurigana As String

        Public Sub New(ByVal FuriganaString As String)
            strFurigana = FuriganaString
        End Sub

        Public ReadOnly Property FuriganaString() As String
            Get
                Return strFurigana
            End Get
        End Property

    End Class

End Namespace
