Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The test host runs the tests in a domain with no entry assembly, whose version the start screen
''' shows. Running this empty program once makes the tests' assembly the entry assembly.
''' </summary>
Public Module TestProgram
    Public Sub Main()
    End Sub

    Public Sub Enter()
        If Assembly.GetEntryAssembly() Is Nothing Then AppDomain.CurrentDomain.ExecuteAssembly(GetType(TestProgram).Assembly.Location)
    End Sub
End Module

''' <summary>
''' Answers, on the test's own thread, each modal dialog that the code under test opens: a
''' DialogResult closes a message box with that result, a String clicks the button of that name.
''' Texts lists each dialog's message. A dialog beyond the given answers is cancelled and listed.
''' </summary>
Public Class ModalAnswerer
    Implements IDisposable

    Private ReadOnly answers As New Queue(Of Object)
    Private WithEvents timer As New Timer With {.Interval = 100}
    Public ReadOnly Texts As New List(Of String)

    Public Sub New(ParamArray answers() As Object)
        For Each answer In answers
            Me.answers.Enqueue(answer)
        Next
        timer.Start()
    End Sub

    Private Sub AnswerDialog(ByVal sender As Object, ByVal e As EventArgs) Handles timer.Tick
        Dim dialog As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Modal AndAlso Not f.InvokeRequired)
        If dialog Is Nothing Then Return
        Dim message = dialog.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
        Texts.Add(If(message Is Nothing, dialog.Text, CStr(message.GetValue(dialog))))
        Dim reply As Object = If(answers.Count > 0, answers.Dequeue(), DialogResult.Cancel)
        If TypeOf reply Is String Then
            CType(dialog.Controls.Find(reply, True).Single(), Button).PerformClick()
        Else
            dialog.DialogResult = reply
        End If
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        timer.Dispose()
    End Sub
End Class

''' <summary>
''' A plugged-in stand-in tool: a new working folder holding the drive folder "E:", its settings.dat
''' and configuration.dat, and "E:.model" naming the tool's disk model (see stubs/System.Management).
''' </summary>
Public Module StandInTool
    Public Folder As String

    Public Function Plug(Optional ByVal major As Byte = 3, Optional ByVal minor As Byte = 4,
                         Optional ByVal region As RegionConfiguration = RegionConfiguration.FRANCE) As String
        Folder = IO.Path.Combine(IO.Path.GetTempPath(), "minicd-tests", Guid.NewGuid().ToString("N"))
        Dim drive As String = IO.Path.Combine(Folder, "E:")
        IO.Directory.CreateDirectory(drive)
        IO.File.WriteAllText(drive & ".model", Global.MiniCD.My.MySettings.Default.OPTAC_MODEL & vbLf)
        Dim settings(29) As Byte
        settings(0) = 1
        IO.File.WriteAllBytes(IO.Path.Combine(drive, "settings.dat"), settings)
        IO.File.WriteAllBytes(IO.Path.Combine(drive, "configuration.dat"), New Byte() {major, minor, region, 0, 0, 0, 0})
        Environment.CurrentDirectory = Folder
        Return drive
    End Function
End Module

''' <summary>
''' Starts the stand-in licence service on a free port of this machine and points the program's
''' service address at it until disposed.
''' </summary>
Public Class StandInServiceScope
    Implements IDisposable

    Private ReadOnly service As ODTService.StandInService
    Public ReadOnly Port As Integer

    Public Sub New()
        TestProgram.Enter()
        Dim probe As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        probe.Start()
        Port = CType(probe.LocalEndpoint, Net.IPEndPoint).Port
        probe.Stop()
        service = New ODTService.StandInService(Port, IO.Path.Combine(IO.Path.GetDirectoryName(GetType(StandInServiceScope).Assembly.Location), "odt-data.xml"))
        Global.MiniCD.My.MySettings.Default.Item("MiniCD_webReference_ODTWebService") = "http://127.0.0.1:" & Port & "/ODTWebService.asmx"
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        service.Dispose()
    End Sub
End Class
