''' <summary>
''' Shown modally on a waiter thread while the tool is formatted, analysed or upgraded; the worker
''' closes it with Invoke from its own thread.
''' </summary>
Public Class WaitingForm

    ''' <summary>
    ''' Set once the form is on screen and reset when it closes, so each round waits for its own
    ''' dialog.
    ''' </summary>
    Private shownEvent As New Threading.ManualResetEvent(False)

    Private Sub FormLoad(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Width = 650
        Me.Height = 380
        Me.CenterToScreen()
    End Sub

    Private Sub WaitingForm_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        shownEvent.Set()
    End Sub

    Private Sub WaitingForm_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        shownEvent.Reset()
    End Sub

    ''' <summary>
    ''' The callers invoke right after starting the waiter thread, before that thread has created
    ''' the window handle; waiting until the form is shown lets the call reach the dialog's thread.
    ''' </summary>
    Public Shadows Function Invoke(ByVal method As [Delegate]) As Object
        shownEvent.WaitOne()
        Return MyBase.Invoke(method)
    End Function
End Class
