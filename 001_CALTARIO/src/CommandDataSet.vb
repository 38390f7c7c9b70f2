''' <summary>
''' CommandDataSet の概要の説明です
''' </summary>
Partial Public Class CommandDataSet

    ''' <summary>
    ''' Other parts of this partial class cannot declare another parameterless Sub New.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

End Class
