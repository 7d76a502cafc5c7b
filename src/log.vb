''' <summary>
''' Writes timestamped UTF-8 lines to one log file through a stream shared by all members. init must
''' run first, because every write path ends in ll_write, which uses that stream and the saved
''' filename.
''' </summary>
Public Module Log

    'Write on a logfile

    Dim fs As System.IO.FileStream
    Dim szInternalFilename As String
    Const MAX_LOG_FILE As Long = 1000000

    ' ----------------------------------------------------------------------------
    Public Sub init(ByVal szLogFileName As String)
        szInternalFilename = szLogFileName
        ' Append keeps earlier entries, and FileShare.ReadWrite lets other processes open the log
        ' meanwhile.
        fs = New System.IO.FileStream(szLogFileName, System.IO.FileMode.Append, System.IO.FileAccess.Write, System.IO.FileShare.ReadWrite)
    End Sub
    Public Sub finish()
        ' After this, writes fail until init reopens the stream.
        fs.Close()
    End Sub

    ' ----------------------------------------------------------------------------
    Public Sub write(ByRef sz_arg As String)
        ' The prefix uses a four-digit year and a 24-hour clock.
        ll_write(Format(Now, "yyyy/MM/dd HH:mm:ss") & " " & sz_arg)
    End Sub

    ' ----------------------------------------------------------------------------
    Public Sub write_and_messagebox(ByRef sz_arg As String, ByVal n_error As Integer)
        write(sz_arg)
        ' Logged first, so the entry exists while the modal box waits.
        MsgBox(sz_arg, MsgBoxStyle.Critical, "Error " & n_error & " :")
    End Sub
    ' ----------------------------------------------------------------------------
    Private Sub ll_write(ByRef sz_arg As String)
        ' Past MAX_LOG_FILE bytes the file starts afresh.
        If fs.Length > MAX_LOG_FILE Then
            fs.Close()
            ' Create truncates the same file, discarding old entries.
            fs = New System.IO.FileStream(szInternalFilename, System.IO.FileMode.Create, System.IO.FileAccess.Write, System.IO.FileShare.ReadWrite)
        End If
        Dim bytes() As Byte = System.Text.Encoding.UTF8.GetBytes(sz_arg & vbCrLf)
        fs.Write(bytes, 0, bytes.Length)
        ' Flushing each line keeps entries on disk without finish.
        fs.Flush()
    End Sub
End Module
