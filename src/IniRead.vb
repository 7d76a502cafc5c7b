Imports System.IO.File

Module IniRead

    ' Settings read from <ProductName>.ini beside the program: one key=value a line, the key
    ' being the name of the field. Lines in [brackets] and blank lines are skipped.

    Public szNameNC As String = ""
    ''' <summary>
    ''' These defaults stand when the file lacks the key or is missing. A key given twice takes the
    ''' value of its last line.
    ''' </summary>
    Public szLogFileName As String = "zalveVan.log"
    Public sz_temporary_path As String = ""
    Public szDefaultPathNC As String = ""
    Public lTimerInterval As Long = 1000
    Public nVar_NC_state As Integer
    Public nVar_prg_1_ok As Integer
    Public nVar_prg_2_ok As Integer
    Public b_debug As Boolean
    Public b_verbose As Boolean
    Public b_test_nc As Boolean
    Public b_win7 As Boolean
    Public b_send_file As Boolean
    Public b_open_control As Boolean
    Public b_no_WinNBI As Boolean
    Public b_force_S10WLK32 As Boolean
    Public b_BarCodeInput_enabled As Boolean
    Public b_FileInputMode_enabled As Boolean
    ' Registration flag: no setting sets it.
    Public pRegistered As Boolean

    ' --------------------------------------------------------------------------------
    Sub Ini_read()
        ' The file sits beside the executable and is named after the product, e.g. product "Tool"
        ' started from C:\App reads C:\App\Tool.ini.
        Dim szIniPath As String = Application.StartupPath & "\" & Application.ProductName & ".ini"
        ' When the file is missing, a message box reports it and every setting keeps its default.
        If Not Exists(szIniPath) Then
            MsgBox("  Missing settings file :" + Chr(13) + Chr(10) + szIniPath, MsgBoxStyle.Critical, "Error 2 :")
            Exit Sub
        End If

        For Each szLine As String In ReadAllLines(szIniPath)
            ' Only the first "=" splits the line, so "a=b=c" gives key a the value "b=c".
            Dim n As Integer = InStr(szLine, "=")
            ' Any line without "=" is skipped, not only blank ones, and a key matching no Case
            ' below is ignored.
            If Left(Trim(szLine), 1) = "[" Or n = 0 Then Continue For

            ' E.g. in "  lTimerInterval = 500 " the "=" is at 18. The key is the trimmed first 17
            ' characters, "lTimerInterval", and the value is the trimmed rest, "500".
            Dim szValue As String = Trim(Mid(szLine, n + 1))
            Select Case Trim(Left(szLine, n - 1))
                Case "szNameNC" : szNameNC = szValue
                Case "szLogFileName" : szLogFileName = szValue
                Case "sz_temporary_path" : sz_temporary_path = clear_ending_bar(szValue)
                Case "szDefaultPathNC" : szDefaultPathNC = clear_ending_bar(szValue)
                ' CLng and CInt throw on text that is not a number, and the exception leaves
                ' Ini_read with the remaining lines unread.
                Case "lTimerInterval" : lTimerInterval = CLng(szValue)
                Case "nVar_NC_state" : nVar_NC_state = CInt(szValue)
                Case "nVar_prg_1_ok" : nVar_prg_1_ok = CInt(szValue)
                Case "nVar_prg_2_ok" : nVar_prg_2_ok = CInt(szValue)
                Case "b_debug" : b_debug = true_false_from_yes_no(szValue)
                Case "b_verbose" : b_verbose = true_false_from_yes_no(szValue)
                Case "b_test_nc" : b_test_nc = true_false_from_yes_no(szValue)
                Case "b_win7" : b_win7 = true_false_from_yes_no(szValue)
                Case "b_send_file" : b_send_file = true_false_from_yes_no(szValue)
                Case "b_open_control" : b_open_control = true_false_from_yes_no(szValue)
                Case "b_no_WinNBI" : b_no_WinNBI = true_false_from_yes_no(szValue)
                Case "b_force_S10WLK32" : b_force_S10WLK32 = true_false_from_yes_no(szValue)
                Case "b_BarCodeInput_enabled" : b_BarCodeInput_enabled = true_false_from_yes_no(szValue)
                Case "b_FileInputMode_enabled" : b_FileInputMode_enabled = true_false_from_yes_no(szValue)
            End Select
        Next
    End Sub

End Module
