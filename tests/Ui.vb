Imports System.Collections.Concurrent
Imports System.Reflection
Imports System.Runtime.ExceptionServices

''' <summary>
''' Runs the program as a user does, through its own start (My.MyApplication.Main), on one thread
''' kept for the user interface, and answers the message boxes it shows.
''' </summary>
Friend Module Ui
    ''' <summary>Message boxes shown during the last run, in order.</summary>
    Friend ReadOnly Messages As New List(Of String)
    ''' <summary>The button to press on a message box whose text starts with the key; any other gets its first button.</summary>
    Friend ReadOnly Answers As New Dictionary(Of String, String)
    ''' <summary>Called with each common dialog (not a message box) that opens; it must close it.</summary>
    Friend DialogHandler As Action(Of Form)

    Private ReadOnly work As New BlockingCollection(Of Action)
    Private uiThread As Threading.Thread

    Private Sub OnUi(ByVal action As Action)
        If uiThread Is Nothing Then
            uiThread = New Threading.Thread(Sub()
                                                For Each a In work.GetConsumingEnumerable()
                                                    a()
                                                Next
                                            End Sub)
            uiThread.SetApartmentState(Threading.ApartmentState.STA)
            uiThread.IsBackground = True
            uiThread.Start()
        End If
        Dim failure As Exception = Nothing
        Using done As New Threading.ManualResetEventSlim()
            work.Add(Sub()
                         Try
                             action()
                         Catch ex As Exception
                             failure = ex
                         End Try
                         done.Set()
                     End Sub)
            done.Wait()
        End Using
        If failure IsNot Nothing Then ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    ''' <summary>Starts the program, calls body once its main form shows, then closes the form.</summary>
    Friend Sub RunProgram(ByVal body As Action(Of Form1))
        Dim failure As Exception = Nothing
        OnUi(Sub()
                 Messages.Clear()
                 ' Mono does not fire a timer again while its own tick runs, so the boxes that
                 ' body brings up are answered by a second timer.
                 Dim answering As New Timer With {.Interval = 50}
                 AddHandler answering.Tick, Sub()
                                                For Each f As Form In Application.OpenForms.Cast(Of Form)().ToArray()
                                                    If f.GetType().Name = "MessageBoxForm" Then
                                                        Answer(f)
                                                    ElseIf f.Modal AndAlso DialogHandler IsNot Nothing Then
                                                        DialogHandler(f)
                                                    End If
                                                Next
                                            End Sub
                 Dim t As New Timer With {.Interval = 50}
                 AddHandler t.Tick, Sub()
                                        Dim main As Form1 = Application.OpenForms.OfType(Of Form1)().FirstOrDefault()
                                        ' Form1_Load fills devicenames after its last message box, so the load is over.
                                        If main IsNot Nothing AndAlso main.devicenames IsNot Nothing Then
                                            t.Stop()
                                            Try
                                                body(main)
                                            Catch ex As Exception
                                                failure = ex
                                            End Try
                                            main.Close()
                                        End If
                                    End Sub
                 answering.Start()
                 t.Start()
                 Try
                     Global.talsavik.My.MyApplication.Main(New String() {})
                 Finally
                     t.Dispose()
                     answering.Dispose()
                     Answers.Clear()
                     DialogHandler = Nothing
                 End Try
             End Sub)
        If failure IsNot Nothing Then ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    Private Sub Answer(ByVal box As Form)
        Dim text As String = box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box)
        Messages.Add(text)
        Dim buttons = box.Controls.OfType(Of Button)().ToList()
        Dim key As String = Answers.Keys.FirstOrDefault(Function(k) text.StartsWith(k))
        Dim choice As Button = If(key Is Nothing, buttons.First(), buttons.First(Function(b) b.Text.Replace("&", "") = Answers(key)))
        choice.PerformClick()
    End Sub
End Module
