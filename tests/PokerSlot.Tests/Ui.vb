Imports System.Globalization
Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs a test's forms on a thread of their own, as the program runs them, and clicks their
''' controls as a player does.
''' </summary>
Friend Module Ui
    Sub Run(ByVal body As Action)
        Dim failure As Exception = Nothing
        Dim worker As New Thread(Sub()
                                     Thread.CurrentThread.CurrentCulture = New CultureInfo("en-US")
                                     Try
                                         body()
                                     Catch ex As Exception
                                         failure = ex
                                     End Try
                                 End Sub)
        worker.SetApartmentState(ApartmentState.STA)
        worker.Start()
        worker.Join()
        If failure IsNot Nothing Then Throw New Exception(failure.ToString(), failure)
    End Sub

    Sub Click(ByVal target As Object)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, New Object() {EventArgs.Empty})
    End Sub
End Module

''' <summary>
''' Answers the modal windows that open while it lives: each message box is read and closed, each
''' other dialog gets the next reply in turn, or is closed when none is left. A reply clicks by
''' posting, so that a dialog it opens is answered too.
''' </summary>
Friend Class Dialogs
    Implements IDisposable

    Public ReadOnly Messages As New List(Of String)
    Private ReadOnly replies As New Queue(Of Action(Of Form))
    Private ReadOnly handled As New List(Of Form)
    Private WithEvents ticker As New System.Windows.Forms.Timer With {.Interval = 50}

    Sub New(ByVal ParamArray answers() As Action(Of Form))
        For Each answer As Action(Of Form) In answers
            replies.Enqueue(answer)
        Next
        ticker.Start()
    End Sub

    Public Shared Function Press(ByVal target As Control) As Action(Of Form)
        Return Sub(dialog) dialog.BeginInvoke(New Action(Sub() Click(target)))
    End Function

    Private Sub OnTick(ByVal sender As Object, ByVal e As EventArgs) Handles ticker.Tick
        Dim top As Form = Nothing
        For Each open As Form In Application.OpenForms
            If open.Modal AndAlso open.Visible Then top = open
        Next
        If top Is Nothing OrElse handled.Contains(top) Then Return
        handled.Add(top)
        AddHandler top.VisibleChanged, Sub(shown, args) If Not top.Visible Then handled.Remove(top)
        Dim text As FieldInfo = top.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
        If text IsNot Nothing Then Messages.Add(CStr(text.GetValue(top)))
        If text Is Nothing AndAlso replies.Count > 0 Then
            replies.Dequeue()(top)
        Else
            top.Close()
        End If
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ticker.Dispose()
    End Sub
End Class
