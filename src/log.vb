''' <summary>
''' Every routine in this module has an empty body, so calls to write or write_and_messagebox
''' produce no output and show no message.
''' </summary>
Public Module Log

    'Write on a logfile

    Dim fs As System.IO.FileStream
    Dim szInternalFilename As String
    Const MAX_LOG_FILE As Long = 1000000

    ' ----------------------------------------------------------------------------
    Public Sub init(ByVal szLogFileName As String)

    End Sub
    Public Sub finish()

    End Sub

    ' ----------------------------------------------------------------------------
    Public Sub write(ByRef sz_arg As String)


    End Sub

    ' ----------------------------------------------------------------------------
    Public Sub write_and_messagebox(ByRef sz_arg As String, ByVal n_error As Integer)


    End Sub
    ' ----------------------------------------------------------------------------
    Private Sub ll_write(ByRef sz_arg As String)

    End Sub
End Module
