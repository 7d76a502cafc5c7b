' STAND-IN: this library stands in for the controller's link library (WinNBI, CndexLinkDotNet)
' and for the controller behind it, which are not to be had here. It holds only the calls that
' ComCNOsai makes. The controller lives inside it: it answers to any non-empty name, keeps word
' variables per controller, process and index, reports status 2 (running) in mode 2 (auto), and
' keeps the files copied to it under <temp>/CndexLinkDotNet/<controller name>/.
Public Class Cndex

    Public Structure GETINFO1DATA
        Public actual_tool As UInteger
        Public actual_tool_off As UShort
        Public auto_jog_ret As Byte
        Public ax_sel As UShort
        Public block_retrace As Byte
        Public disable_slashed_blk As Byte
        Public dry_run As Byte
        Public feed_mis_unit As Byte
        Public feed_ov As UShort
        Public force_rapid_feed As Byte
        Public jog_dir As Byte
        Public jog_incr As UShort
        Public last_nc_error As UInteger
        Public main_progr_name() As Byte
        Public man_feed_ov As UShort
        Public mode_select As Byte
        Public num_ax_sel As UShort
        Public optional_stop As Byte
        Public progr_feed As Double
        Public progr_speed As Double
        Public progr_tool As UInteger
        Public progr_tool_off As UShort
        Public rapid_feed As Double
        Public rapid_override As UShort
        Public rap_feed_ov As UShort
        Public real_feed As Double
        Public real_speed As Double
        Public speed_ov As UShort
        Public status As Byte
        Public substatus As Byte
    End Structure

    Public Structure PROCDATA
        Public Status As Short
        Public SubStatus As Short
    End Structure

    Private Const LINK_VERSION As String = "2.0"
    Private Const STATUS_RUNNING As Byte = 2
    Private Const MODE_AUTO As Byte = 2

    ' The controllers' word memory, kept for the whole process so that it outlives a session.
    Private Shared ReadOnly words As New Dictionary(Of String, Short)
    Private szNc As String
    Private szLastError As String = ""

    Public Shared Function GetVersion() As String
        Return LINK_VERSION
    End Function

    Public ReadOnly Property LastError As String
        Get
            Return szLastError
        End Get
    End Property

    ' nVersion is the link protocol the caller speaks; this library speaks up to its own version.
    Public Function Connect(ByVal szNcName As String, ByVal nVersion As Short) As Boolean
        szNc = Nothing
        If String.IsNullOrEmpty(szNcName) Then
            szLastError = "No controller name given"
        ElseIf nVersion > Val(LINK_VERSION) Then
            szLastError = "Link version " & LINK_VERSION & " does not speak version " & nVersion
        Else
            szNc = szNcName
        End If
        Return szNc IsNot Nothing
    End Function

    Public Sub Disconnect()
        szNc = Nothing
    End Sub

    Public Function IsNcRunning() As Boolean
        Return Online()
    End Function

    Public Function ReadWord(ByVal nProcess As Integer, ByVal nIndex As Integer, ByRef nValue As Short) As Boolean
        If Not Online() Then Return False
        ' A word never written reads 0, the default that TryGetValue leaves.
        words.TryGetValue(WordKey(nProcess, nIndex), nValue)
        Return True
    End Function

    Public Function WriteWord(ByVal nProcess As Integer, ByVal nIndex As Integer, ByVal nValue As Short) As Boolean
        If Not Online() Then Return False
        words(WordKey(nProcess, nIndex)) = nValue
        Return True
    End Function

    Public Function GetInfo1(ByVal nProcess As Integer, ByRef info As GETINFO1DATA) As Boolean
        If Not Online() Then Return False
        info = New GETINFO1DATA With {.status = STATUS_RUNNING, .mode_select = MODE_AUTO, .main_progr_name = New Byte() {}}
        Return True
    End Function

    Public Function GetProcessStatus(ByVal nProcess As Integer, ByRef proc As PROCDATA) As Boolean
        If Not Online() Then Return False
        proc.Status = STATUS_RUNNING
        proc.SubStatus = 0
        Return True
    End Function

    ' The NC name is a path on the controller, with "\" or "/" between its parts.
    Public Function CopyFileToNc(ByVal szPcFile As String, ByVal szNcFile As String) As Boolean
        If Not Online() Then Return False
        Try
            Dim szTarget As String = Path.Combine(Path.GetTempPath(), "CndexLinkDotNet", szNc)
            For Each szPart As String In szNcFile.Split(New Char() {"\"c, "/"c}, StringSplitOptions.RemoveEmptyEntries)
                szTarget = Path.Combine(szTarget, szPart)
            Next
            Directory.CreateDirectory(Path.GetDirectoryName(szTarget))
            File.Copy(szPcFile, szTarget, True)
            Return True
        Catch ex As Exception
            szLastError = ex.Message
            Return False
        End Try
    End Function

    Private Function Online() As Boolean
        If szNc Is Nothing Then szLastError = "Not connected to a controller"
        Return szNc IsNot Nothing
    End Function

    Private Function WordKey(ByVal nProcess As Integer, ByVal nIndex As Integer) As String
        Return szNc & "/" & nProcess & "/" & nIndex
    End Function

End Class
