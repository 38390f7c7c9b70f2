''' <summary>
''' The cash book's journal lines (Meisai) as frmKeiri fills them before merging them into its
''' dsCashbook: the same typed schema under the name the fill uses.
''' </summary>
Public Class dsKeiri
    Inherits dsCashbook

End Class
