' STAND-IN: this console program stands in for the OPENcontrol web service that runs on the
' machine tool's controller, which is not to be had here. Start it as
'     mono OpenControlServer.exe HOST [STATUS [MODE]]
' It listens on http://HOST:8080/ and answers the SOAP requests that the program's jobs send:
' BootPhaseEnquiry (phase 4, booted), ReadVarWord, WriteVarWord, ReadVarDouble and WriteVarDouble
' (a memory of words and doubles kept per code, process and index), GetNcInfo1 (its status and
' mode, 2 and 2 unless given) and PutFile (the data goes to <temp>/OpenControlServer/HOST/<PathName>).
' Any other request gets a SOAP fault.
Module Program

    ReadOnly SOAP As XNamespace = "http://schemas.xmlsoap.org/soap/envelope/"
    ReadOnly OC As XNamespace = "urn:OPENcontrol"
    ReadOnly words As New Dictionary(Of String, String)
    Dim status As String = "2"
    Dim mode As String = "2"
    Dim folder As String

    Sub Main(ByVal args() As String)
        If args.Length > 1 Then status = args(1)
        If args.Length > 2 Then mode = args(2)
        folder = Path.Combine(Path.GetTempPath(), "OpenControlServer", args(0))
        Dim listener As New HttpListener()
        listener.Prefixes.Add("http://" & args(0) & ":8080/")
        listener.Start()
        Console.WriteLine("OPENcontrol stand-in listening on http://" & args(0) & ":8080/, status " & status & ", mode " & mode)
        Do
            Dim context As HttpListenerContext = listener.GetContext()
            Dim request As XElement = XDocument.Load(context.Request.InputStream).Descendants(SOAP + "Body").Elements().First()
            Dim result As XElement = Answer(request)
            Dim body As XElement
            If result Is Nothing Then
                context.Response.StatusCode = 500
                body = New XElement(SOAP + "Fault", New XElement("faultcode", "s:Client"),
                                    New XElement("faultstring", "Not served by this stand-in: " & request.Name.LocalName))
            Else
                body = New XElement(OC + (request.Name.LocalName & "Response"), result)
                Console.WriteLine(request.Name.LocalName & " answered")
            End If
            context.Response.ContentType = "text/xml; charset=utf-8"
            Dim envelope As New XDocument(New XElement(SOAP + "Envelope", New XAttribute(XNamespace.Xmlns + "s", SOAP.NamespaceName), New XElement(SOAP + "Body", body)))
            envelope.Save(context.Response.OutputStream)
            context.Response.Close()
        Loop
    End Sub

    ' The reply of a request that this stand-in serves, else Nothing.
    Function Answer(ByVal request As XElement) As XElement
        Dim name As String = request.Name.LocalName
        Select Case name
            Case "BootPhaseEnquiry"
                Return Result(name, New XElement(OC + "Phase", 4))
            Case "ReadVarWord", "ReadVarDouble"
                Dim values As New XElement(OC + "Value")
                For i As Integer = 0 To CInt(Field(request, "NumVar")) - 1
                    Dim value As String = Nothing
                    If Not words.TryGetValue(WordKey(request, i), value) Then value = "0"
                    values.Add(New XElement(OC + "item", value))
                Next
                Return Result(name, values)
            Case "WriteVarWord", "WriteVarDouble"
                Dim i As Integer = 0
                For Each item As XElement In request.Descendants().First(Function(e) e.Name.LocalName = "Value").Elements()
                    words(WordKey(request, i)) = item.Value
                    i += 1
                Next
                Return Result(name)
            Case "GetNcInfo1"
                Return Result(name, New XElement(OC + "GetInfo", New XElement(OC + "modeselect", mode), New XElement(OC + "status", status)))
            Case "PutFile"
                Dim target As String = folder
                For Each part As String In Field(request, "PathName").Split(New Char() {"\"c, "/"c}, StringSplitOptions.RemoveEmptyEntries)
                    target = Path.Combine(target, part)
                Next
                Directory.CreateDirectory(Path.GetDirectoryName(target))
                File.WriteAllText(target, Field(request, "Data"))
                Console.WriteLine("PutFile wrote " & target)
                Return Result(name)
        End Select
        Return Nothing
    End Function

    Function Result(ByVal name As String, ByVal ParamArray fields() As XElement) As XElement
        Return New XElement(OC + (name & "Result"), New XElement(OC + "retval", 1), New XElement(OC + "ErrClass", 0), New XElement(OC + "ErrNum", 0), fields)
    End Function

    Function Field(ByVal request As XElement, ByVal name As String) As String
        Return request.Descendants().First(Function(e) e.Name.LocalName = name).Value
    End Function

    Function WordKey(ByVal request As XElement, ByVal offset As Integer) As String
        Return Field(request, "Code") & "/" & Field(request, "Process") & "/" & (CInt(Field(request, "Index")) + offset)
    End Function

End Module
