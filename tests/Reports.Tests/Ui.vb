<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Answers the program's modal windows: a handler waits on Application.Idle, inside the window's
''' own message loop, until a visible form of the type asked for is open, then acts on it once.
''' </summary>
Friend Module Ui

    Public Sub Answer(Of T As Form)(ByVal action As Action(Of T))
        Dim handler As EventHandler = Nothing
        handler = Sub(sender, e)
                      Dim form As T = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(f) f.Visible)
                      If form IsNot Nothing Then
                          RemoveHandler Application.Idle, handler
                          action(form)
                      End If
                  End Sub
        AddHandler Application.Idle, handler
    End Sub

End Module
