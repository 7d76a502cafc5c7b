' Holds the one NC link, CnOsai, that the rest of the program uses, and wraps reads and writes of
' NC variables through it. StartConnection must run first: it picks the concrete link class from
' the IniRead flags, opens the session and waits for the NC to report running. CheckConnection
' later probes the link by reading the state variable, and it closes and reopens the session
' between failed reads. Every variable helper builds a stVAR with the given address, nBit 0,
' nNumCn 1 and an empty name. In debug mode each helper skips the NC, and the reads return 0 or
' 0.1234.
Imports CndexLinkDotNet.Cndex

Module M_cn_connection
    ''' <summary>
    ''' Stays Nothing in debug mode, when WinNBI is missing, or when b_force_S10WLK32 is set without
    ''' b_open_control, because StartConnection returns before assigning it. M_state_machine.go
    ''' checks for Nothing before using it.
    ''' </summary>
    Public CnOsai As ComCNOsai
    Dim b_even As Boolean = False
    Private b_first_time As Boolean
    Public Const SLEEP_TIME As Integer = 150
    ''' <summary>
    ''' CheckConnection declares a local nret, which hides this field inside that method.
    ''' </summary>
    Private nret As Short
    Public Const MAX_RETRY As Integer = 10
    ' ------------------------------------------------------------------------------------------
    Sub StartConnection()
        Dim szNcName As String = ""
        Dim b_winnbi_new As Boolean

        Dim b_ret_ok As Boolean = False

        If Not (IniRead.b_debug) Then
            If IniRead.b_verbose Then
            End If

            ' The three bypass modes skip the WinNBI probe. Otherwise GetWinnbi decides whether to
            ' go on, and it sets b_winnbi_new, which picks the link class below.
            If IniRead.b_force_S10WLK32 Or IniRead.b_open_control Or IniRead.b_no_WinNBI Then
                b_ret_ok = True
            Else
                b_ret_ok = ComCNOsai.GetWinnbi(b_winnbi_new)
            End If
            If b_ret_ok Then
                ' Order of precedence: b_open_control wins even when b_force_S10WLK32 is also set.
                ' Next, b_force_S10WLK32 leaves with no link. Then b_no_WinNBI forces
                ' ComCNOSAIVB6. Otherwise b_winnbi_new chooses ComCNOsai over ComCNOSAIVB6.
                If IniRead.b_open_control Then
                    CnOsai = New Open_Series(IniRead.szNameNC, IniRead.b_debug, 2)
                Else
                    If IniRead.b_force_S10WLK32 Then
                        Exit Sub
                    Else
                        If IniRead.b_no_WinNBI Then
                            CnOsai = New ComCNOSAIVB6(IniRead.szNameNC, False)
                        Else
                            If b_winnbi_new Then
                                CnOsai = New ComCNOsai(IniRead.szNameNC, False, 2)
                            Else
                                CnOsai = New ComCNOSAIVB6(IniRead.szNameNC, False)
                            End If
                        End If
                    End If
                End If

                ' The WinNBI version is logged only when the probe above actually ran, that is,
                ' when none of the three bypass flags is set.
                If IniRead.b_verbose And Not (IniRead.b_force_S10WLK32) And Not (IniRead.b_open_control) And Not (IniRead.b_no_WinNBI) Then
                    Dim ss As String
                    ss = "Win nbi v." + ComCNOsai.GetWinnbi_version() + "New : " + b_winnbi_new.ToString
                    Log.write(ss)
                End If


                b_ret_ok = CnOsai.OpenSession
                ' Success is judged by Connected, not by the value OpenSession returned. On
                ' failure the error text goes both to a message box titled with msg(10) and to the
                ' log.
                If Not CnOsai.Connected Then

                    MsgBox(CnOsai.ErrMsg, MsgBoxStyle.Critical, Message.msg(10))
                    Dim ss As String
                    ss = " Error connecting " + IniRead.szNameNC + " " + CnOsai.ErrMsg
                    Log.write(ss)
                Else
                    If IniRead.b_open_control Then
                    Else
                        ' Blocks the calling thread, polling every SLEEP_TIME ms, until
                        ' Is_NC_running is true, with no limit on the wait. OPENcontrol links skip
                        ' this wait.
                        Do While Not (CnOsai.Is_NC_running)
                            System.Threading.Thread.Sleep(SLEEP_TIME)
                        Loop
                    End If

                End If
            Else
                MsgBox("Missing Win NBI", MsgBoxStyle.Critical, "Missing Win NBI")
            End If
        Else
        End If
    End Sub

    ' --------------------------------------------------------------------------------------
    ' CheckConnection
    '   try N times then, you have to try closing and reopening....
    ' --------------------------------------------------------------------------------------
    Sub CheckConnection()
        Dim b_error As Boolean = False
        Dim count_retry As Integer = 0
        Dim nret As Integer
        Dim my_var As ComCNOsai.stVAR
        ' Probes the same state variable that M_machine.get_machine_state reads.
        my_var.nAddress = IniRead.nVar_NC_state
        my_var.nBit = 0
        my_var.nNumCn = 1
        my_var.szVarName = ""

        If Not (IniRead.b_debug) Then
            System.Threading.Thread.Sleep(SLEEP_TIME)
            If IniRead.b_verbose Then
                Log.write(" Check NC connection 1")
            End If
            If IniRead.b_force_S10WLK32 Then
                If IniRead.b_verbose Then
                    Log.write("b_force_S10WLK32")
                End If
            Else
                ' ********************************************************************
                ' va fatta ogni secondo....
                ' se va in errore va fatta la reconnessione.....
                ' ******************************************************************** 
                b_error = True
                ' Each attempt waits SLEEP_TIME and reads once; an exception is shown in a message
                ' box and counted as ERRORVALUE. After a failed read the session is closed and
                ' reopened after another SLEEP_TIME. Ten straight failures therefore take at least
                ' 150 + 10 × (150 + 150) = 3150 ms.
                Do While count_retry < MAX_RETRY
                    System.Threading.Thread.Sleep(SLEEP_TIME)
                    Try
                        nret = CnOsai.ReadShortVar(my_var, 1)
                    Catch ex As Exception
                        nret = ComCNOsai.ERRORVALUE
                        MsgBox(ex.Message, vbOKOnly, "check connection ")
                    End Try

                    ' Any value other than ERRORVALUE counts as a working connection.
                    If nret <> ComCNOsai.ERRORVALUE Then
                        b_error = False
                        Exit Do
                    End If
                    count_retry = count_retry + 1
                    If CnOsai IsNot Nothing Then
                        CnOsai.CloseSession()
                    End If

                    System.Threading.Thread.Sleep(SLEEP_TIME)
                    CnOsai.OpenSession()
                    If CnOsai.Connected Then
                    Else
                    End If

                Loop ' Do While count_retry < MAX_RETRY
            End If
            ' b_error is still True only when all MAX_RETRY reads failed. In b_force_S10WLK32 mode
            ' it stays False, so nothing is reported.
            If b_error Then
                MsgBox(CnOsai.ErrMsg, MsgBoxStyle.Critical, Message.msg(13))
                Dim ss As String
                ss = Message.msg(13) + " - " + CnOsai.ErrMsg
                Log.write(ss)

            Else
            End If
        End If
    End Sub

    ' --------------------------------------------------------------------------------------
    Sub Write_NC_var(ByVal n_var As Integer, ByVal n_value As Integer)
        If Not (IniRead.b_debug) Then
            Dim var_write As ComCNOsai.stVAR

            var_write.nAddress = n_var
            var_write.nBit = 0
            var_write.nNumCn = 1
            var_write.szVarName = ""
            ' CShort throws OverflowException when n_value lies outside -32768 to 32767, before
            ' anything is written.
            CnOsai.WriteShortVar(var_write, CShort(n_value), 1)
        Else

        End If
    End Sub

    ' --------------------------------------------------------------------------------------
    Function Read_Nc_var(ByVal n_var As Integer) As Short
        Dim var_read As ComCNOsai.stVAR

        ' number is never assigned in debug mode, so the function returns 0 there.
        Dim number As Short

        If Not (IniRead.b_debug) Then
            var_read.nAddress = n_var
            var_read.nBit = 0
            var_read.nNumCn = 1
            var_read.szVarName = ""

            number = CnOsai.ReadShortVar(var_read, 1)
        End If
        Return number
    End Function

    ' --------------------------------------------------------------------------------------
    Sub Write_NC_L_var(ByVal n_var As Integer, ByVal d_value As Double)
        If Not (IniRead.b_debug) Then
            Dim var_write As ComCNOsai.stVAR
            var_write.nAddress = n_var
            var_write.nBit = 0
            var_write.nNumCn = 1
            var_write.szVarName = ""
            CnOsai.WriteVarL(var_write, d_value, 1)
        Else

        End If
    End Sub
    ' --------------------------------------------------------------------------------------
    Function Read_Nc_L_var(ByVal n_var) As Double
        ' n_var has no declared type, so it arrives as Object and is converted when it is stored
        ' in nAddress.
        Dim var_read As ComCNOsai.stVAR

        Dim L_number As Double
        If Not (IniRead.b_debug) Then
            var_read.nAddress = n_var
            var_read.nBit = 0
            var_read.nNumCn = 1
            var_read.szVarName = ""

            L_number = CnOsai.ReadVarL(var_read, 1)
        Else
            L_number = 0.1234
        End If
        Return L_number
    End Function

    ' --------------------------------------------------------------------------------------
    Private sz_NC_Program_Name As String
    Private n_prev_Value_NC_running As Byte
    ' --------------------------------------------------------------------------------------
    Function Check_NC_running() As Boolean

        ' Starts as True. After a successful status call, Status 9, 6, 8 or 1 gives False and
        ' Status 2 gives True, while 3, 4, 5 and any other value keep True. A failed
        ' NcProcessStatus call also leaves True.
        Check_NC_running = True


        ' These returned values must be configured according to the machine
        Dim proc As CndexLinkDotNet.Cndex.PROCDATA

        If CnOsai.NcProcessStatus(proc, 1) Then
            Select Case CByte(proc.Status)
                Case 9
                    Check_NC_running = False

                Case 6
                    Check_NC_running = False

                Case 8
                    Check_NC_running = False

                Case 1
                    Check_NC_running = False

                Case 2
                    Check_NC_running = True

                Case 3  ' 
                Case 4  ' 
                Case 5  ' 
            End Select
        End If


        Return Check_NC_running

    End Function

    ' --------------------------------------------------------------------------------------
    Function Get_NC_status(ByRef n_NC_sub_status As Short) As Short
        Dim ret As Short

        Dim proc As PROCDATA

        ' When the status call fails, the error text is shown, the result is 0, and
        ' n_NC_sub_status keeps the value the caller passed in.
        If CnOsai.NcProcessStatus(proc, 1) Then
            ret = proc.Status
            n_NC_sub_status = proc.SubStatus
        Else
            MsgBox(CnOsai.ErrMsg)
        End If
        Return ret
    End Function

    ' --------------------------------------------------------------------------------------
    Function CN_error_class() As Long
        CN_error_class = CnOsai.ErrClass
    End Function
    ' --------------------------------------------------------------------------------------
    Function CN_error_num() As Long
        CN_error_num = CnOsai.ErrNum
    End Function

End Module
