''' <summary>
''' Reports whether the tool is connected and its drive letter, both set by the constructor.
''' </summary>
Public Class ToolConnectedEventArgs
    Inherits EventArgs

    Public Property Connected() As Boolean = False

    Public Property DriveLetter() As String = ""

    Public Sub New(ByVal _connected As Boolean, ByVal _letter As String)
        Connected = _connected
        DriveLetter = _letter
    End Sub

End Class
