' The tests' one way into CALTARIO's Module1, which the program keeps Friend: the shared values the
' screens set for each other before they open one another.
Friend Module ProgramState

    ''' <summary>Sets a field of CALTARIO's Module1 (the program's shared connections, edition and screen values).</summary>
    Friend Sub Module1(field As String, value As Object)
        GetType(CALTARIO.CommandDataSet).Assembly.GetType("CALTARIO.Module1").GetField(field).SetValue(Nothing, value)
    End Sub

End Module
