Imports System.Collections.Concurrent
Imports System.Threading

' Runs test bodies on one STA thread: the program's windows, and the My.Forms instances that the
' program reaches them through, belong to the thread that made them.
Friend Module Ui

    Private ReadOnly Work As New BlockingCollection(Of Action)
    Private Worker As Thread

    Friend Sub Run(ByVal body As Action)
        SyncLock Work
            If Worker Is Nothing Then
                Worker = New Thread(Sub()
                                        For Each item As Action In Work.GetConsumingEnumerable()
                                            item()
                                        Next
                                    End Sub)
                Worker.IsBackground = True
                Worker.SetApartmentState(ApartmentState.STA)
                Worker.Start()
            End If
        End SyncLock
        Dim failure As Exception = Nothing
        Using done As New ManualResetEventSlim()
            Work.Add(Sub()
                         Try
                             body()
                         Catch ex As Exception
                             failure = ex
                         Finally
                             done.Set()
                         End Try
                     End Sub)
            done.Wait()
        End Using
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    ' Lets queued window messages (Shown, paint, BeginInvoke) run.
    Friend Sub Pump()
        For i As Integer = 1 To 5
            Application.DoEvents()
            Thread.Sleep(20)
        Next
    End Sub

End Module
