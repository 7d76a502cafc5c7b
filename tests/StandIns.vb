Imports System.Net
Imports System.Text
Imports System.Threading.Tasks
Imports System.Xml.Linq

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

<CollectionDefinition("program")>
Public Class ProgramCollection
    Implements ICollectionFixture(Of StandIns)
End Class

' Starts the OPENcontrol stand-in as the README does, on the shipped settings' controller
' 127.0.0.1, and a second one on 127.0.0.2 in status 6 and mode 1; then reads the settings,
' the messages and opens the log as the program's start does.
Public Class StandIns
    Implements IDisposable

    Private ReadOnly servers As New List(Of Process)

    Public Sub New()
        Start("127.0.0.1")
        Start("127.0.0.2 6 1")
        IniRead.Ini_read()
        Message.init()
        Log.init(IniRead.szLogFileName)
    End Sub

    Private Sub Start(ByVal args As String)
        Dim exe As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "OpenControlServer.exe")
        Dim server As Process = Process.Start(New ProcessStartInfo("mono", """" & exe & """ " & args) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        servers.Add(server)
        Assert.StartsWith("OPENcontrol stand-in listening", server.StandardOutput.ReadLine())
        Task.Run(Function() server.StandardOutput.ReadToEnd())
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each server As Process In servers
            server.Kill()
        Next
    End Sub
End Class

Module Program

    ' The main form, loaded as the program starts it.
    Function ShownForm() As FrmMain
        Dim form As FrmMain = Global.zalveVan.My.MyProject.Forms.FrmMain
        form.Show()
        Return form
    End Function

    ' The main form as the program starts it with the shipped settings changed, each pair of
    ' strings an old text and its new one; no controller object is left from an earlier start.
    Function StartedWith(ByVal ParamArray changes() As String) As FrmMain
        Dim ini As String = Path.Combine(Application.StartupPath, "zalveVan.ini")
        Dim shipped As String = File.ReadAllText(ini)
        Dim changed As String = shipped
        For i As Integer = 0 To changes.Length - 1 Step 2
            changed = changed.Replace(changes(i), changes(i + 1))
        Next
        File.WriteAllText(ini, changed)
        M_cn_connection.CnOsai = Nothing
        Try
            Return ShownForm()
        Finally
            File.WriteAllText(ini, shipped)
        End Try
    End Function

    ' A controller of the test's own on port 8080 of host: it answers each request named in
    ' results with those fields in its result, until closed.
    Function Controller(ByVal host As String, ByVal results As Dictionary(Of String, String)) As HttpListener
        Dim listener As New HttpListener()
        listener.Prefixes.Add("http://" & host & ":8080/")
        listener.Start()
        ' The loop ends with the exception that GetContext throws once the listener is closed.
        Task.Run(
            Sub()
                Do
                    Dim context As HttpListenerContext = listener.GetContext()
                    Dim name As String = XDocument.Load(context.Request.InputStream).Descendants().First(Function(e) e.Name.LocalName = "Body").Elements().First().Name.LocalName
                    Dim reply() As Byte = Encoding.UTF8.GetBytes("<s:Envelope xmlns:s=""http://schemas.xmlsoap.org/soap/envelope/""><s:Body><" & name & "Response xmlns=""urn:OPENcontrol""><" & name & "Result>" & results(name) & "</" & name & "Result></" & name & "Response></s:Body></s:Envelope>")
                    context.Response.ContentType = "text/xml; charset=utf-8"
                    context.Response.OutputStream.Write(reply, 0, reply.Length)
                    context.Response.Close()
                Loop
            End Sub)
        Return listener
    End Function

    Function LogText() As String
        Using reader As New StreamReader(New FileStream(IniRead.szLogFileName, FileMode.Open, FileAccess.Read, FileShare.ReadWrite))
            Return reader.ReadToEnd()
        End Using
    End Function

    ' Where the OPENcontrol stand-in on that host keeps the files put to it.
    Function StandInFile(ByVal host As String, ByVal ParamArray parts() As String) As String
        Return Path.Combine({Path.GetTempPath(), "OpenControlServer", host}.Concat(parts).ToArray())
    End Function

    ' Runs the action on a thread of its own, whose queue no earlier exit has asked to quit, and
    ' closes each message box that the action opens; returns their captions.
    Function BoxesClosed(ByVal action As Action) As List(Of String)
        Dim captions As New List(Of String)
        Dim worker As New Threading.Thread(
            Sub()
                Using ticker As New Timer With {.Interval = 200, .Enabled = True}
                    AddHandler ticker.Tick,
                        Sub()
                            For Each box As Form In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Modal).ToList()
                                captions.Add(box.Text)
                                box.Close()
                            Next
                        End Sub
                    action()
                End Using
            End Sub)
        worker.SetApartmentState(Threading.ApartmentState.STA)
        worker.Start()
        worker.Join()
        Return captions
    End Function

End Module
