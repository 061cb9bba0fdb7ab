''' <summary>
''' Modal warning that the tool's drive will be erased. RetValue is 1 for Continue and 2 for
''' Cancel.
''' </summary>
Public Class WarningForm

    Public Property RetValue As Integer

    Private Sub FormLoad(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Width = 650
        Me.Height = 380
        Me.CenterToScreen()
    End Sub

    Private Sub btnContinue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnContinue.Click
        RetValue = 1
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        RetValue = 2
        Me.Close()
    End Sub
End Class
