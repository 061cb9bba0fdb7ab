' Stand-in for the licence and upgrade web service that src/webReference/ODTWebService calls; the
' real one cannot be reached here. It answers the nine SOAP operations on 127.0.0.1 and ALWAYS
' REFUSES: no key is ever registered or in use by this machine, no upgrade id is given, no upgrade
' report is accepted. Its listed keys and firmware versions are in odt-data.xml.
' Start: mono ODTService.exe port [dataFile]
Imports <xmlns:soap="http://schemas.xmlsoap.org/soap/envelope/">

Public Class StandInService
    Implements IDisposable

    Private Shared ReadOnly odt As XNamespace = "https://odt.example"
    Private ReadOnly listener As New Net.HttpListener
    Private ReadOnly data As XElement

    ''' <summary>
    ''' Serves on 127.0.0.1:port at once, until Dispose.
    ''' </summary>
    Public Sub New(port As Integer, dataFile As String)
        data = XElement.Load(dataFile)
        listener.Prefixes.Add(String.Format("http://127.0.0.1:{0}/", port))
        listener.Start()
        Dim serving As New Threading.Thread(AddressOf Serve)
        serving.IsBackground = True
        serving.Start()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        listener.Close()
    End Sub

    Private Sub Serve()
        While True
            Dim context As Net.HttpListenerContext
            Try
                context = listener.GetContext()
            Catch ex As Exception
                Exit While ' closed
            End Try
            Dim reply As XElement
            Try
                ' SOAPAction is "https://odt.example/Operation"; the body holds <Operation> with
                ' one element per argument.
                Dim action As String = context.Request.Headers("SOAPAction").Trim(""""c)
                Dim operation As String = action.Substring(action.LastIndexOf("/"c) + 1)
                Dim request As XElement = XDocument.Load(context.Request.InputStream).Root.<soap:Body>.Elements(odt + operation).First()
                Console.WriteLine("{0}({1})", operation, String.Join(", ", request.Descendants().Where(Function(a) Not a.HasElements).Select(Function(a) a.Value)))
                reply = New XElement(odt + (operation & "Response"), New XElement(odt + (operation & "Result"), Answer(operation, request)))
            Catch ex As Exception
                Console.WriteLine("Refused request: {0}", ex.Message)
                context.Response.StatusCode = 500
                reply = <soap:Fault><faultcode>soap:Client</faultcode><faultstring><%= ex.Message %></faultstring></soap:Fault>
            End Try
            Dim bytes As Byte() = Text.Encoding.UTF8.GetBytes(<soap:Envelope><soap:Body><%= reply %></soap:Body></soap:Envelope>.ToString())
            context.Response.ContentType = "text/xml; charset=utf-8"
            context.Response.ContentLength64 = bytes.Length
            context.Response.OutputStream.Write(bytes, 0, bytes.Length)
            context.Response.Close()
        End While
    End Sub

    ''' <summary>
    ''' The content of the operation's Result element: a value, or the DTO's member elements.
    ''' </summary>
    Private Function Answer(operation As String, request As XElement) As Object
        Select Case operation
            Case "GetVersion"
                Return data.@version
            Case "CheckLicenceStatus"
                Return "NotFound"
            Case "RegisterLicenceKey"
                Dim key As String = request.Element(odt + "licenceKey").Value
                If data.<deactivated>.Any(Function(k) String.Equals(k.Value, key, StringComparison.OrdinalIgnoreCase)) Then Return "Deactivated"
                If data.<inUse>.Any(Function(k) String.Equals(k.Value, key, StringComparison.OrdinalIgnoreCase)) Then Return "InUse"
                Return "NotFound"
            Case "LicenceInfo"
                Return {New XElement(odt + "NumberOfUpgrades", 0), New XElement(odt + "NumberOfUpgradesRemaining", 0)}
            Case "GetLatestFirmware", "GetLatestFirmwareNewVersionConvention"
                Return Nothing ' an empty FirmwareDto
            Case "GetLatestFirmwareVersions"
                Return data.<firmware>.Attributes().Select(Function(v) New XElement(odt + v.Name.LocalName, v.Value)).ToArray()
            Case "StartUpgrade"
                Return 0
            Case "CompleteUpgrade"
                Return False
        End Select
        Throw New NotSupportedException("Unknown operation " & operation)
    End Function

    Public Shared Sub Main(args As String())
        Dim dataFile As String = If(args.Length > 1, args(1), IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "odt-data.xml"))
        Dim service As New StandInService(CInt(args(0)), dataFile)
        Console.WriteLine("ODT stand-in service on http://127.0.0.1:{0}/ (it refuses every licence)", args(0))
        Threading.Thread.Sleep(Threading.Timeout.Infinite)
    End Sub

End Class
