Imports System.Reflection
Imports System.Windows.Forms

''' <summary>
''' Answers the modal windows that the code under test opens. Message boxes are recorded and
''' answered in turn (OK when no answer is queued); a window with a given name or type name is handed once to
''' the test's own action, which may click its buttons. The action runs outside the timer's tick, so
''' the windows it opens in turn are answered too.
''' </summary>
Friend Class Dialogs
    Implements IDisposable

    Public ReadOnly Messages As New List(Of String)
    Public ReadOnly Answers As New Queue(Of DialogResult)
    Private ReadOnly actions As New Dictionary(Of String, Action(Of Form))
    Private ReadOnly handled As New HashSet(Of Form)
    Private WithEvents timer As New Timer With {.Interval = 50}

    Public Sub New()
        timer.Start()
    End Sub

    Public Sub OnForm(ByVal name As String, ByVal action As Action(Of Form))
        actions(name) = action
    End Sub

    Private Sub timer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles timer.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToArray()
            If handled.Contains(f) OrElse Not f.Visible Then Continue For
            If f.GetType().Name = "MessageBoxForm" Then
                handled.Add(f)
                Messages.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
                f.DialogResult = If(Answers.Count > 0, Answers.Dequeue(), DialogResult.OK)
            ElseIf actions.ContainsKey(f.Name) OrElse actions.ContainsKey(f.GetType().Name) Then
                handled.Add(f)
                f.BeginInvoke(If(actions.ContainsKey(f.Name), actions(f.Name), actions(f.GetType().Name)), f)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Clicks the button with the given text on a window, as its user would.
    ''' </summary>
    Public Shared Sub ClickButton(ByVal window As Control, ByVal text As String)
        For Each c As Control In window.Controls
            If TypeOf c Is Button AndAlso c.Text = text Then CType(c, Button).PerformClick() : Exit Sub
            ClickButton(c, text)
        Next
    End Sub

    ''' <summary>
    ''' Lets the windows shown without a modal loop of their own process their messages until the
    ''' condition holds.
    ''' </summary>
    Public Shared Function WaitFor(ByVal condition As Func(Of Boolean), Optional ByVal seconds As Integer = 20) As Boolean
        Dim until As Date = Date.Now.AddSeconds(seconds)
        Do Until condition()
            If Date.Now > until Then Return False
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        Return True
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        timer.Stop()
        timer.Dispose()
    End Sub
End Class
