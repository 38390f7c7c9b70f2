''' <summary>
''' Start-up screen shown by Sub Main while the data files and settings load. ProgressMsg is the
''' line of text under the title.
''' </summary>
Public Class frmSplash

    Public Property ProgressMsg() As String
        Get
            Return lblProgressMsg.Text
        End Get
        Set(ByVal value As String)
            lblProgressMsg.Text = value
        End Set
    End Property

End Class
