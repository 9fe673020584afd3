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

    ' Answers the next modal window (a message box or a dialog of the program) once it is open.
    Friend Sub OnNextDialog(ByVal answer As Action(Of Form))
        Dim timer As New Windows.Forms.Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   For Each open As Form In Application.OpenForms
                                       If open.Modal Then
                                           timer.Dispose()
                                           answer(open)
                                           Exit For
                                       End If
                                   Next
                               End Sub
        timer.Start()
    End Sub

    ' Raises a control's event as its own On... method does, for input a test cannot type.
    Friend Sub Raise(ByVal target As Control, ByVal onMethod As String, ByVal args As EventArgs)
        target.GetType().GetMethod(onMethod, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public,
                                   Nothing, {args.GetType()}, Nothing).Invoke(target, {args})
    End Sub

    ' Paints a control as a repaint does (its background, then its OnPaint) into a picture of its size.
    Friend Function Paint(ByVal target As Control) As Bitmap
        Dim picture As New Bitmap(target.Width, target.Height)
        target.DrawToBitmap(picture, New Rectangle(0, 0, target.Width, target.Height))
        Return picture
    End Function

    ' Lets queued window messages (Shown, paint, BeginInvoke) run.
    Friend Sub Pump()
        For i As Integer = 1 To 5
            Application.DoEvents()
            Thread.Sleep(20)
        Next
    End Sub

End Module
