Imports System.Collections.Concurrent
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the tests' form work on one thread, as the program runs all its forms on one, and pumps
''' that thread while a test waits for the line.
''' </summary>
Module Ui
    Private ReadOnly Work As New BlockingCollection(Of Action)
    Private ReadOnly Ui_Thread As Thread = Start_Thread()

    Private Function Start_Thread() As Thread
        Dim t As New Thread(Sub()
                                For Each job As Action In Work.GetConsumingEnumerable()
                                    job()
                                Next
                            End Sub) With {.IsBackground = True}
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        Return t
    End Function

    Public Sub Run(test As Action)
        Dim failure As Runtime.ExceptionServices.ExceptionDispatchInfo = Nothing
        Using done As New ManualResetEventSlim
            Work.Add(Sub()
                         Try
                             test()
                         Catch ex As Exception
                             failure = Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(ex)
                         End Try
                         done.Set()
                     End Sub)
            done.Wait()
        End Using
        If failure IsNot Nothing Then failure.Throw()
    End Sub

    Public Sub Wait_For(condition As Func(Of Boolean), Optional seconds As Double = 5)
        Dim give_up As Date = Now.AddSeconds(seconds)
        Do Until condition()
            If Now > give_up Then Throw New TimeoutException("the condition did not come true")
            Application.DoEvents()
            Thread.Sleep(10)
        Loop
    End Sub

    ''' <summary>
    ''' Answers the next dialog shown, as a user would: a timer finds it among Application.OpenForms
    ''' and hands it to answer.
    ''' </summary>
    Public Sub Answer_Dialog(answer As Action(Of Form))
        Dim open_now As List(Of Form) = Application.OpenForms.Cast(Of Form).ToList()
        Dim timer As New Windows.Forms.Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   Dim dialog As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Visible AndAlso Not open_now.Contains(f))
                                   If dialog Is Nothing Then Exit Sub
                                   timer.Dispose()
                                   answer(dialog)
                               End Sub
        timer.Start()
    End Sub

    ''' <summary>
    ''' Loads the settings and shows the detailed view, as Sub Main does.
    ''' </summary>
    Public Function Start_Detailed_View() As Form_Main
        Settings_Load()
        Dim form As Form_Main = Global.A71.My.MyProject.Forms.Form_Main
        form.Show()
        Return form
    End Function

    Public Function Find(Of T As Control)(parent As Control, Optional text As String = Nothing) As T
        For Each c As Control In parent.Controls
            If TypeOf c Is T AndAlso (text Is Nothing OrElse c.Text.Replace("&", "") = text) Then Return c
            Dim inner As T = Find(Of T)(c, text)
            If inner IsNot Nothing Then Return inner
        Next
        Return Nothing
    End Function
End Module
