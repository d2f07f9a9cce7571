Imports System.Reflection

''' <summary>
''' Answers the modal windows that the program opens while a test runs: message boxes get Reply (or their
''' first button when they have no such button) and their texts are kept in Messages; a form with a handler
''' in OnForm is passed to it once. It works on the test's own thread through a Windows Forms timer, which
''' ticks inside the modal loop of each MsgBox and ShowDialog.
''' </summary>
Public NotInheritable Class Dialogs
    Implements IDisposable

    Public ReadOnly Messages As New List(Of String)
    Public Reply As DialogResult = DialogResult.OK
    Public ReadOnly OnForm As New Dictionary(Of Type, Action(Of Form))
    Private ReadOnly seen As New HashSet(Of Form)
    Private WithEvents timer As New Timer With {.Interval = 40}
    Private Const hidden As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance

    Public Sub New()
        timer.Start()
    End Sub

    Private Sub timer_Tick(sender As Object, e As EventArgs) Handles timer.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If seen.Contains(f) OrElse Not f.Visible Then Continue For
            If f.GetType().Name = "MessageBoxForm" Then
                seen.Add(f)
                Messages.Add(CStr(f.GetType().GetField("msgbox_text", hidden).GetValue(f)))
                Dim results() As DialogResult = allowed(CType(f.GetType().GetField("msgbox_buttons", hidden).GetValue(f), MessageBoxButtons))
                f.DialogResult = If(results.Contains(Reply), Reply, results(0))
            ElseIf OnForm.ContainsKey(f.GetType()) Then
                seen.Add(f)
                OnForm(f.GetType())(f)
            End If
        Next
    End Sub

    Private Shared Function allowed(kind As MessageBoxButtons) As DialogResult()
        Select Case kind
            Case MessageBoxButtons.OKCancel : Return {DialogResult.OK, DialogResult.Cancel}
            Case MessageBoxButtons.YesNo : Return {DialogResult.Yes, DialogResult.No}
            Case MessageBoxButtons.YesNoCancel : Return {DialogResult.Yes, DialogResult.No, DialogResult.Cancel}
            Case MessageBoxButtons.RetryCancel : Return {DialogResult.Retry, DialogResult.Cancel}
            Case MessageBoxButtons.AbortRetryIgnore : Return {DialogResult.Abort, DialogResult.Retry, DialogResult.Ignore}
        End Select
        Return {DialogResult.OK}
    End Function

    ''' <summary>Runs the message loop until done says so, for what a form does after it is shown.</summary>
    Public Shared Sub WaitFor(done As Func(Of Boolean), Optional seconds As Integer = 10)
        Dim until As Date = Now.AddSeconds(seconds)
        While Not done() AndAlso Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        timer.Dispose()
    End Sub
End Class
