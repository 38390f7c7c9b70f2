' Windows Forms form whose constructor builds its controls and whose Dispose frees the component
' container only on explicit disposal, before the base form's cleanup.
Partial Public Class frmBelcho3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared, so all instances of this form see one value.
    ''' </summary>
    Private Shared EditLineFlg As Boolean = False
    Private Shared FormLoadFg As Boolean = False
    Private Shared ReadIndex As Integer = 0

    Public Sub New()
        InitializeComponent()
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
