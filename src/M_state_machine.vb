''' <summary>
''' Holds the machine cycle state and refreshes a diagnostic panel. init resets machine_state and
''' its previous value to T_RESET and clears the restart and new-program flags. go returns at once
''' while CnOsai is Nothing. Otherwise it reads the machine status, the selected mode and the NC
''' state variable, and writes a text summary into FrmMain.LblMapoIOB. my_f_____copy_file_to_nc
''' sends one PC file to the NC and reports OK_RET or ERR_RET.
''' </summary>
Module M_state_machine

    ' --------------------------------------------------------------------------------------
    Public Enum mach_state_Type
        T_RESET = 0         ' 0 waiting response from NC 
        T_READY             ' 1 prg loaded program ready to start with cycle_start
        T_MACHINING_1            ' 2 
        T_END_MACHINING_1          ' 3
        T_MACHINING_2            ' 4 
        T_END_MACHINING_2          ' 5
        ''' <summary>
        ''' Members before T_BAD_PART take the values 0 to 5 in order, and T_BAD_PART is pinned to
        ''' 8, so 6 and 7 have no name.
        ''' </summary>
        T_BAD_PART = 8          ' 8

    End Enum

    ''' <summary>
    ''' Set by M_machine.get_machine_state straight from the NC state variable, so it can hold a
    ''' number that matches no member.
    ''' </summary>
    Public machine_state As mach_state_Type
    ' ----------------------------------------------------------------------
    ' simulated when debug
    ' ----------------------------------------------------------------------
    ' sim_machine_state
    ' ----------------------------------------------------------------------
    '
    Public sim_machine_state As mach_state_Type

    Private prev_machine_state As mach_state_Type
    Private entry_state As Boolean
    Public b_restarting As Boolean
    Public b_running As Boolean
    Public Const ODD As Integer = 1
    Public Const EVEN As Integer = 0

    ' --------------------------------------------------------------------------------
    Sub init()
        b_running = True
        machine_state = mach_state_Type.T_RESET
        prev_machine_state = mach_state_Type.T_RESET
        b_restarting = False

        entry_state = True
        b_check_new_program = False
        set_b_machining_odd_prog(True)

    End Sub

    Private b_check_new_program As Boolean
    Private b_machining_odd_prog As Boolean
    Public sz_start_datetime(0 To 2) As String
    Dim sz_source_s(0 To 10) As String
    Public sz_next_program As String

    ' ---------------------------------------------------------------------
    ' 
    ' ---------------------------------------------------------------------
    Public Sub go()
        ' In debug mode, and with b_force_S10WLK32 without OPENcontrol, StartConnection creates no
        ' CnOsai, so the cycle reads nothing.
        If CnOsai Is Nothing Then Exit Sub
        Dim mach As Byte = CnOsai.GetMachineStatus(1)
        Dim Mode As Byte = CnOsai.GetModeSelected(1)

        ' The bitmap adds 1 when connected, 2 when mach and Mode are both 2, 8 when mach is 6, 16
        ' when Mode is not 2, and 32 when mach is 9; the value 4 is not used. For example, a
        ' connected link with mach 6 and Mode 1 gives 1 + 8 + 16 = 25.
        Dim nBitmap As Short = 0
        If CnOsai.Connected Then nBitmap = nBitmap + 1
        If mach = 2 And Mode = 2 Then nBitmap = nBitmap + 2
        If mach = 6 Then nBitmap = nBitmap + 8
        If Mode <> 2 Then nBitmap = nBitmap + 16
        If mach = 9 Then nBitmap = nBitmap + 32

        Dim ss As String
        ' Chr(13) + Chr(10) is a CR LF pair, so each piece of text shows on its own line of the
        ' label.
        ss = "--------------" + Chr(13) + Chr(10)
        ss = ss + "Bitmap IOB:" + Chr(13) + Chr(10)
        ss = ss + nBitmap.ToString + Chr(13) + Chr(10)
        ss = ss + "--------------" + Chr(13) + Chr(10) + Chr(13) + Chr(10)

        Dim var_read As ComCNOsai.stVAR
        var_read.nAddress = IniRead.nVar_NC_state
        var_read.nBit = 0
        var_read.nNumCn = 1
        var_read.szVarName = ""

        ' CheckConnection treats ERRORVALUE from this same call as a lost connection.
        Dim rr As Short = CnOsai.ReadShortVar(var_read, 1)
        ss = ss + Chr(13) + Chr(10)
        ss = ss + "Variabile " + IniRead.nVar_NC_state.ToString + ": " + rr.ToString
        FrmMain.LblMapoIOB.Text = ss

        ' --------------------------------------------------------------------------------------------------------
    End Sub
    ' --------------------------------------------------------------------------------------------------------
    Private Function get_next_item_no_qty() As Boolean
        Dim ret As Boolean = False

        Return ret
    End Function
    ' --------------------------------------------------------------------------------------
    Private Sub check_and_start()
        If b_check_new_program Then
            If get_next_item_no_qty() Then
                start_machining()

                b_check_new_program = False
            End If
        End If
    End Sub

    ' --------------------------------------------------------------------------------------
    Private Sub start_machining()


    End Sub
    ' --------------------------------------------------------------------------------------
    Private Sub crea_programma()

    End Sub

    ' --------------------------------------------------------------------------------------
    Private Sub set_dest_program_name()


    End Sub
    ' --------------------------------------------------------------------------------------
    Private Sub set_b_machining_odd_prog(ByVal b As Boolean)

    End Sub

    Public Const ERR_RET As Short = 0
    Public Const OK_RET As Short = 1
    Dim sz_source As String
    Dim sz_dest As String

    ' --------------------------------------------------------------------------------------
    Public Function my_f_____copy_file_to_nc(ByVal sz_Pc_file_name As String, _
                                     ByVal sz_Nc_file_name As String) As Short
        ' Starts as ERR_RET (0) and becomes OK_RET (1) only when the PC file exists and
        ' CopyFileToNC returns a value above 0.
        Dim ret As Short = ERR_RET

        ' A PC file that does not exist (the dialog was cancelled) sends nothing.
        If System.IO.File.Exists(sz_Pc_file_name) Then
            If CnOsai.CopyFileToNC("", sz_Pc_file_name, sz_Nc_file_name) > 0 Then ret = OK_RET
        End If
        ' Logs every failure, including a missing PC file, with CnOsai.ErrMsg appended to the
        ' message.
        If ret = ERR_RET Then
            Log.write("Error copying " + sz_Pc_file_name + " to " + sz_Nc_file_name + " " + CnOsai.ErrMsg)
        End If
        Return ret
    End Function
    ' --------------------------------------------------------------------------------------
    Public Sub my_f_____File_Delete(ByVal sz_to_delete As String)

    End Sub
    ' --------------------------------------------------------------------------------------
    Public Function my_f_____copy_file_from_nc(ByVal sz_Nc_file_name As String, _
                                           ByVal sz_Pc_file_name As String) As Short
        Dim ret As Short

        Return ret
    End Function

    ' ----------------------------------------------------------------------
    ' Display_machine_data
    ' ----------------------------------------------------------------------

    Private Sub Display_machine_data()

    End Sub


End Module
