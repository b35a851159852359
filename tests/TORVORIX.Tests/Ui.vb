Imports System.Collections.Concurrent
Imports System.Linq
Imports System.Threading

''' <summary>
''' Test helper: runs the program's forms on one UI thread and, from a timer on that thread,
''' answers the modal message boxes and dialogs they show, so that tests drive the real handlers.
''' </summary>
Public Module Ui
    ''' <summary>Text of every message box shown, in order.</summary>
    Public ReadOnly Messages As New List(Of String)
    Private ReadOnly Answers As New Queue(Of String)
    Private ReadOnly Pending As New List(Of KeyValuePair(Of Func(Of Form, Boolean), Action(Of Form)))
    ' Held weakly, so that the forms the program leaves behind can be collected as they are without the tests.
    Private ReadOnly Handled As New Runtime.CompilerServices.ConditionalWeakTable(Of Form, Object)
    Private ReadOnly Work As New BlockingCollection(Of Action)
    Private UiThread As Thread
    Private WithEvents Ticker As System.Windows.Forms.Timer
    Private Failure As Exception

    ''' <summary>The button text to click on the next message box; without one, OK, else No.</summary>
    Public Sub Answer(ByVal ParamArray buttons() As String)
        SyncLock Answers
            For Each b In buttons
                Answers.Enqueue(b)
            Next
        End SyncLock
    End Sub

    ''' <summary>What to do with the next form of type T once it is open.</summary>
    Public Sub OnForm(Of T As Form)(ByVal act As Action(Of T))
        SyncLock Pending
            Pending.Add(New KeyValuePair(Of Func(Of Form, Boolean), Action(Of Form))(Function(f) TypeOf f Is T, Sub(f) act(CType(f, T))))
        End SyncLock
    End Sub

    ''' <summary>What to do with the next dialog of this title (the file dialogs) once it is open.</summary>
    Public Sub OnDialog(ByVal title As String, ByVal act As Action(Of Form))
        SyncLock Pending
            Pending.Add(New KeyValuePair(Of Func(Of Form, Boolean), Action(Of Form))(Function(f) f.Text = title, act))
        End SyncLock
    End Sub

    ''' <summary>Runs body on the UI thread, then closes every form left open.</summary>
    Public Sub Run(ByVal body As Action)
        If UiThread Is Nothing Then
            UiThread = New Thread(Sub()
                                      Ticker = New System.Windows.Forms.Timer With {.Interval = 50}
                                      Ticker.Start()
                                      For Each a In Work.GetConsumingEnumerable()
                                          a()
                                      Next
                                  End Sub)
            UiThread.IsBackground = True
            UiThread.SetApartmentState(ApartmentState.STA)
            UiThread.Start()
        End If
        Dim err As Exception = Nothing
        Dim done As New ManualResetEventSlim()
        Work.Add(Sub()
                     Try
                         body()
                     Catch ex As Exception
                         err = ex
                     Finally
                         For Each f In Application.OpenForms.Cast(Of Form)().ToArray()
                             f.Dispose()
                         Next
                         done.Set()
                     End Try
                 End Sub)
        If Not done.Wait(180000) Then Throw New TimeoutException("The UI did not finish")
        SyncLock Answers
            Answers.Clear()
        End SyncLock
        SyncLock Pending
            Pending.Clear()
        End SyncLock
        If err Is Nothing Then err = Failure
        Failure = Nothing
        If err IsNot Nothing Then Throw New Exception(err.ToString(), err)
    End Sub

    ''' <summary>Clicks the button of a form (or of a message box) that shows this text.</summary>
    Public Sub Click(ByVal f As Form, ByVal text As String)
        For Each c As Control In f.Controls
            If TypeOf c Is Button AndAlso c.Text.Replace("&", "") = text Then
                CType(c, Button).PerformClick()
                Exit Sub
            End If
        Next
        Throw New InvalidOperationException("No button " & text & " on " & f.Text)
    End Sub

    ''' <summary>Fills a file dialog's name box and accepts it.</summary>
    Public Sub ChooseFile(ByVal f As Form, ByVal path As String)
        For Each c As Control In f.Controls
            ' The name box is the one editable ComboBox; the type and folder lists are drop-down lists.
            If TypeOf c Is ComboBox AndAlso CType(c, ComboBox).DropDownStyle = ComboBoxStyle.DropDown Then c.Text = path
        Next
        Click(f, If(f.Text = "Open", "Open", "Save"))
    End Sub

    Private Sub Ticker_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Ticker.Tick
        For Each f In Application.OpenForms.Cast(Of Form)().ToArray()
            If Handled.TryGetValue(f, Nothing) OrElse Not f.Visible Then Continue For
            If f.GetType().FullName = "System.Windows.Forms.MessageBox+MessageBoxForm" Then
                Handled.Add(f, Nothing)
                Messages.Add(CStr(f.GetType().GetField("msgbox_text", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(f)))
                Console.WriteLine("Message: " & Messages(Messages.Count - 1))
                Dim button As String = Nothing
                SyncLock Answers
                    If Answers.Count > 0 Then button = Answers.Dequeue()
                End SyncLock
                If button Is Nothing Then
                    button = If(f.Controls.Cast(Of Control)().Any(Function(c) c.Text = "OK"), "OK", "No")
                End If
                Click(f, button)
                Continue For
            End If
            Dim act As Action(Of Form) = Nothing
            SyncLock Pending
                Dim i As Integer = Pending.FindIndex(Function(p) p.Key(f))
                If i >= 0 Then
                    act = Pending(i).Value
                    Pending.RemoveAt(i)
                End If
            End SyncLock
            If act IsNot Nothing Then
                Handled.Add(f, Nothing)
                ' Run from the message queue, not inside Tick: the timer doesn't tick again while
                ' its handler runs, and the action may open a message box of its own.
                Dim target As Form = f
                f.BeginInvoke(New MethodInvoker(Sub()
                                                    Try
                                                        act(target)
                                                    Catch ex As Exception
                                                        If Failure Is Nothing Then Failure = ex
                                                        target.Close()
                                                    End Try
                                                End Sub))
            End If
        Next
    End Sub
End Module
