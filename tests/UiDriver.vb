<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the program's forms from a test: each test's windows live on a UI thread of their own,
''' and the modal windows they open (dialogs and message boxes) are answered by the test.
''' </summary>
Module UiDriver
    ''' <summary>Runs body on a new STA thread and rethrows what it threw.</summary>
    Sub RunUI(ByVal body As Action)
        Dim failure As Exception = Nothing
        Dim ui As New Threading.Thread(Sub()
                                           Try
                                               body()
                                           Catch ex As Exception
                                               failure = ex
                                           End Try
                                       End Sub)
        ui.SetApartmentState(Threading.ApartmentState.STA)
        ui.Start()
        ' A window that no answer closes would hold the run for good.
        If Not ui.Join(TimeSpan.FromSeconds(60)) Then Throw New TimeoutException("the forms did not close")
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
    End Sub

    ''' <summary>
    ''' Runs start, which may block in a modal loop, and hands every window that newly shows meanwhile
    ''' once to answer; answer runs from the message loop, so it may open further modal windows.
    ''' </summary>
    Sub Drive(ByVal start As Action, ByVal answer As Action(Of Form))
        Dim seen As New HashSet(Of Form)(Application.OpenForms.Cast(Of Form))
        Dim poll As New Timer With {.Interval = 50}
        AddHandler poll.Tick, Sub()
                                  For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                      If f.Visible AndAlso Not f.IsDisposed AndAlso seen.Add(f) Then
                                          f.BeginInvoke(Sub() answer(f))
                                      End If
                                  Next
                              End Sub
        poll.Start()
        Try
            start()
        Finally
            poll.Stop()
        End Try
    End Sub

    ''' <summary>
    ''' Runs start, closes each message box and other window it opens, and returns the message
    ''' boxes' texts, or each other window's type name, in the order they showed; look sees each
    ''' window before it closes.
    ''' </summary>
    Function Messages(ByVal start As Action, Optional ByVal look As Action(Of Form) = Nothing) As List(Of String)
        Dim shown As New List(Of String)
        Drive(start, Sub(f)
                         If look IsNot Nothing Then look(f)
                         Dim text = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                         shown.Add(If(text Is Nothing, f.GetType().Name, CStr(text.GetValue(f))))
                         f.Close()
                     End Sub)
        Return shown
    End Function
End Module
