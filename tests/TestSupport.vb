Imports System.Reflection

''' <summary>
''' Answers the modal boxes that the code under test opens, on the test's own thread, so that no
''' test waits on one. A box with an answer set for its type gets that answer; any other is closed
''' (a message box then returns Cancel, or OK where it has no Cancel). Each message box's text is
''' kept in Messages, in order.
''' </summary>
Friend NotInheritable Class ModalCloser
    Implements IDisposable

    Public ReadOnly Messages As New List(Of String)
    Private ReadOnly _timer As New Timer() With {.Interval = 50}
    Private ReadOnly _answers As New Dictionary(Of Type, Queue(Of Action(Of Form)))
    Private ReadOnly _answered As New HashSet(Of Form)

    Public Sub New()
        AddHandler _timer.Tick, AddressOf Tick
        _timer.Start()
    End Sub

    ''' <summary>The next modal form of type T gets this answer instead of being closed.</summary>
    Public Sub Answer(Of T As Form)(ByVal act As Action(Of T))
        Enqueue(GetType(T), Sub(f) act(CType(f, T)))
    End Sub

    ''' <summary>The next message box gets this result instead of Cancel.</summary>
    Public Sub AnswerMessageBox(ByVal result As DialogResult)
        Enqueue(GetType(MessageBox).Assembly.GetTypes().First(Function(t) t.Name = "MessageBoxForm"), Sub(f) f.DialogResult = result)
    End Sub

    Private Sub Enqueue(ByVal formType As Type, ByVal act As Action(Of Form))
        If Not _answers.ContainsKey(formType) Then _answers(formType) = New Queue(Of Action(Of Form))
        _answers(formType).Enqueue(act)
    End Sub

    Private Sub Tick(ByVal sender As Object, ByVal e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If Not f.Modal OrElse Not f.Visible Then Continue For
            Dim text = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
            If text IsNot Nothing AndAlso Not _answered.Contains(f) Then Messages.Add(CStr(text.GetValue(f)))
            If Not _answered.Contains(f) AndAlso _answers.ContainsKey(f.GetType()) AndAlso _answers(f.GetType()).Count > 0 Then
                _answered.Add(f)
                ' Run after this tick returns, so that boxes the answer opens are answered too.
                Dim answer = _answers(f.GetType()).Dequeue()
                f.BeginInvoke(Sub() answer(f))
            Else
                _answered.Add(f)
                f.Close()
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        _timer.Stop()
        _timer.Dispose()
    End Sub

End Class

''' <summary>
''' A folder of its own for the program's files: AppState.AppDirectory points at it, and
''' AppState.DatabasePassword is set, until disposed.
''' </summary>
Friend NotInheritable Class TempAppDirectory
    Implements IDisposable

    Public ReadOnly Path As String = IO.Path.Combine(IO.Path.GetTempPath(), "adm" & Guid.NewGuid().ToString("N"))
    Private ReadOnly _oldDirectory As String = AppState.AppDirectory

    Public Sub New()
        Directory.CreateDirectory(Path)
        AppState.AppDirectory = Path
        AppState.DatabasePassword = "secret"
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        AppState.AppDirectory = _oldDirectory
        Directory.Delete(Path, True)
    End Sub

End Class
