''' <summary>
''' Message boxes shown while a test drives the program: each is closed, and counted, as soon as it shows.
''' </summary>
Public Module MessageBoxes

    ''' <summary>
    ''' Runs action on this (a window's) thread, closing every message box it shows; gives their number.
    ''' </summary>
    Public Function CloseWhile(action As Action) As Integer
        Dim closed = 0
        Using closer As New Windows.Forms.Timer With {.Interval = 100}
            AddHandler closer.Tick, Sub()
                                        For Each box In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.GetType().Name = "MessageBoxForm").ToList()
                                            closed += 1
                                            box.Close()
                                        Next
                                    End Sub
            closer.Start()
            action()
        End Using
        Return closed
    End Function

End Module
