''' <summary>
''' Shared, uninitialized public fields for the selected year, accounting period, search filters and
''' accounting name, visible project-wide.
''' </summary>
Public Module ModuleData
    Public SelectNendo As String '選択した年度を格納する

    Public AccountingPeriodStartDate As Date '期首日付
    Public AccountingPeriodEndDate As Date '期末日付

    Public SearchArea As String '検索対象エリア
    Public SearchCourse As String '検索対象コース

    Public AccountingName As String
End Module
