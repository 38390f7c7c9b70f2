''' <summary>
''' Hides and shows tab pages by keeping every page the TabControl had at construction, each with a
''' visible flag. ChangeTabPageVisible changes one flag and, only when it actually changes, clears
''' the control and re-adds the visible pages in their original order. As a result, index means a
''' page's construction position, not its current one.
''' </summary>
Public Class TabPageManager
	Public Sub New(ByVal crl As TabControl)
		_tabControl = crl
		_tabPageInfos = New TabPageInfo(_tabControl.TabPages.Count - 1) {}
		For i As Integer = 0 To _tabControl.TabPages.Count - 1
			_tabPageInfos(i) = New TabPageInfo(_tabControl.TabPages(i), True)
		Next i
	End Sub
	Public Sub ChangeTabPageVisible(ByVal index As Integer, ByVal v As Boolean)
		If _tabPageInfos(index).Visible = v Then
			Return
		End If
		_tabPageInfos(index).Visible = v
		_tabControl.SuspendLayout()
		_tabControl.TabPages.Clear()
		For i As Integer = 0 To _tabPageInfos.Length - 1
			If _tabPageInfos(i).Visible Then
				_tabControl.TabPages.Add(_tabPageInfos(i).TabPage)
			End If
		Next i
		_tabControl.ResumeLayout()
	End Sub
	Private _tabPageInfos() As TabPageInfo = Nothing
	Private _tabControl As TabControl = Nothing
	Private Class TabPageInfo
		Public TabPage As TabPage
		Public Visible As Boolean
		Public Sub New(ByVal page As TabPage, ByVal v As Boolean)
			TabPage = page
			Visible = v
		End Sub
	End Class
End Class
