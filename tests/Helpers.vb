<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Windows and message boxes run modal loops: what the user does there, a timer of the same thread does.
''' </summary>
Module Helpers
    ''' <summary>
    ''' Once a visible form whose class is named TypeName is open, hands it to Act, which closes it.
    ''' Disposing the returned timer stops the watch.
    ''' </summary>
    Public Function WhenOpen(ByVal TypeName As String, ByVal Act As Action(Of Form)) As Timer
        Dim Watch As New Timer With {.Interval = 100}
        AddHandler Watch.Tick, Sub()
                                   For Each Open As Form In Application.OpenForms
                                       If Open.GetType().Name = TypeName AndAlso Open.Visible Then
                                           Watch.Stop()
                                           Act(Open)
                                           Exit For
                                       End If
                                   Next
                               End Sub
        Watch.Start()
        Return Watch
    End Function

    Public Function NewFolder() As String
        Dim Path As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
        IO.Directory.CreateDirectory(Path)
        Return Path
    End Function
End Module
