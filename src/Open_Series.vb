' Implements the base class's controller operations by sending request objects to an OpenControl
' service client and translating the replies. OpenSession creates the client and checks the boot
' phase. Every other method uses that client, so OpenSession must run first. Each call fills an
' Input object (variable code, index, count, process number), calls the matching service
' operation, and treats retval > 0 as success. On failure, the Write methods and ReadSCVar set
' ErrClass/ErrNum/ErrMsg, several others set mErrClass/mErrNum/mErrMsg, and most readers return a
' sentinel such as ERRORVALUE, 0 or 9999. Signed 16-bit values travel as unsigned words through
' UShortToShort and ShortToUShort, and with Debug set the Write methods and ReadSCVar report
' success without calling the service.
Imports System.Text
Public Class Open_Series
    Inherits ComCNOsai

    '  'dichiarazione proxy 
    Dim OsaiServer As OpenControl.OPENcontrolPortTypeClient

    'class variables---------------------------------------------------------------------------------------------------------
    Public Const L_CODE = 145
    Private Const NO_ERROR As UShort = 1
    ''' <summary>
    ''' Holds the boot phase from the most recent OpenSession call, and is forced to 0 when the
    ''' enquiry throws.
    ''' </summary>
    Private PhaseCN As Integer
    Private ProcessCN As Integer
    '---------------------------------------------------------------------------------------------------------------------

    Public Sub New(ByVal szAddress As String, ByVal bIsDebug As Boolean, Optional ByVal sVersion As Short = 2)
        ' Address, debug flag and version go straight to the base class; sVersion defaults to 2
        ' when the caller omits it.
        MyBase.New(szAddress, bIsDebug, sVersion)

    End Sub

    ''' <summary>
    ''' Builds a fresh service client, asks for the boot phase and returns whether the session
    ''' counts as connected. No other method here sets Connected.
    ''' </summary>
    Public Overrides Function OpenSession() As Boolean
        ' Connected is cleared first, so a failed reconnect reports False even if an earlier
        ' session had succeeded.
        Connected = False

        ' Each call replaces any previous client. The endpoint configuration is "OPENcontrol" and
        ' the HTTP address is built from NomeCn on port 8080. Until this line has run, OsaiServer
        ' is Nothing, and any other method throws NullReferenceException.
        OsaiServer = New OpenControl.OPENcontrolPortTypeClient("OPENcontrol", "http://" & NomeCn & ":8080")

        ' A newly constructed client starts in the Created state, so this branch normally runs.
        ' Otherwise Connected stays False and no message is shown.
        If OsaiServer.State = System.ServiceModel.CommunicationState.Created Then


            Try

                ' This is the first real round trip, so an unreachable controller shows up here as
                ' an exception. The inherited ErrClass and ErrNum are passed by reference and get
                ' overwritten. The returned retval is ignored.
                O_BootPhaseEnquiry(PhaseCN, ErrClass, ErrNum)

            Catch ex As Exception
                ' Trace of a failed call: PhaseCN becomes 0 and the error box appears. The phase
                ' check below then fails too, so a second box reading "Boot phase 0" follows and
                ' the method returns False.
                PhaseCN = 0
                Dim szErrMsg As String = "Controllo non connesso !!!" & vbCrLf & ex.Message
                MsgBox(szErrMsg)
            End Try

            ' Only boot phase 4 counts as connected. Any other phase leaves Connected False, and
            ' the message text carries that phase.
            If PhaseCN = 4 Then

                Connected = True

            Else
                MsgBox("Boot phase " & PhaseCN)
            End If

        End If

        Return Connected


    End Function

    ''' <summary>
    ''' Copies the phase and both error fields from the reply into the caller's ByRef arguments and
    ''' hands back the raw retval. Any exception from the service call reaches the caller unhandled.
    ''' </summary>
    Private Function O_BootPhaseEnquiry(ByRef Phase As Integer, ByRef nErrClass As UInt16, ByRef nErrNum As UInt16) As Integer
        Dim Input As New OpenControl.BootPhaseEnquiry
        Dim Output As OpenControl.BootPhaseEnquiryR

        Output = OsaiServer.BootPhaseEnquiry(Input)
        nErrClass = Output.ErrClass
        nErrNum = Output.ErrNum
        Phase = Output.Phase

        Return Output.retval


    End Function
    Public Overrides Function CloseSession() As Boolean

    End Function

    ''' <summary>
    ''' Reads nNumChar characters of a text variable at nIndex with variable code 50. With Debug set
    ''' it returns "OK" and never touches the service.
    ''' </summary>
    Public Overrides Function ReadSCVar(ByVal nIndex As Integer, ByVal nNumChar As Integer, Optional ByVal nProcess As Integer = 1) As String
        Dim Input As OpenControl.ReadVarText = New OpenControl.ReadVarText
        If Not Debug Then
            Input.Code = 50
            ' CType to UShort throws OverflowException when nIndex or nNumChar is negative or
            ' above 65535. The same holds for every index and count cast in this class.
            Input.Index = CType(nIndex, UShort)
            Input.Size = CType(nNumChar, UShort)
            Input.Process = nProcess

            Dim Output As OpenControl.ReadVarTextR = OsaiServer.ReadVarText(Input)


            ' Trace of a failure: ErrClass, ErrNum and ErrMsg are filled, and ErrMsg adds the text
            ' from what_happened. The caller gets the fixed question-mark string rather than
            ' Nothing, so it must check the error fields to tell a failure apart.
            If Output.retval > 0 Then
                Return Output.Text
            Else
                ErrClass = Output.ErrClass
                ErrNum = Output.ErrNum
                ErrMsg = "Error on reading string variable" & vbCrLf & what_happened()
                Return "?????????????????????"
            End If
        Else
            Return "OK"
        End If
    End Function

    ''' <summary>
    ''' Uses the same code 50 as ReadSCVar, so a text written at an index can be read back there.
    ''' The length sent is nNumChar, not szText.Length, so the caller must keep the two consistent.
    ''' </summary>
    Public Overrides Function WriteSCVar(ByVal nIndex As Integer, ByVal nNumChar As Integer, ByVal szText As String, Optional ByVal nProcess As Integer = 1) As Boolean
        Dim Input As OpenControl.WriteVarText = New OpenControl.WriteVarText()
        If Not Debug Then
            Input.Code = 50
            Input.Index = CType(nIndex, UShort)
            Input.Len = CType(nNumChar, UShort)
            Input.Process = CType(nProcess, UShort)
            Input.Text = szText
            Dim Output As OpenControl.WriteVarTextR = OsaiServer.WriteVarText(Input)

            If Output.retval > 0 Then
                Return True
            Else
                ErrClass = Output.ErrClass
                ErrNum = Output.ErrNum
                ErrMsg = "Error on writing string variable" & vbCrLf & what_happened()
                Return False
            End If
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Reads the whole word at nAddress with code 21 and reduces it to 0 or 1 for bit nBit. On
    ''' failure it returns ERRORVALUE without setting any error field. It does not check Debug, so
    ''' it always calls the service.
    ''' </summary>
    Public Overrides Function ReadBoolVar(ByVal szVar As ComCNOsai.stVAR, Optional ByVal nProcess As Integer = 1) As Short

        Dim Input As OpenControl.ReadVarWord = New OpenControl.ReadVarWord()
        Dim Output As OpenControl.ReadVarWordR
        Dim myValue(0) As Short

        Input.NumVar = 1
        Input.Process = CType(nProcess, UShort)
        Input.Code = 21
        Input.Index = CType(szVar.nAddress, UShort)

        Output = OsaiServer.ReadVarWord(Input)

        If Output.retval > 0 Then
            myValue(0) = UShortToShort(Output.Value(0))
            ' 2 ^ nBit is a Double, so both sides widen to Long before And. Example: the word 5
            ' (binary 101) with nBit 2 gives 5 And 4 = 4, which is nonzero, so the result is 1.
            ' Bit 15 still works after UShortToShort makes the word negative, because the Long
            ' keeps that bit set.
            If (myValue(0) And 2 ^ szVar.nBit) Then
                myValue(0) = 1
            Else
                myValue(0) = 0
            End If
            Return myValue(0)
        Else
            Return ComCNOsai.ERRORVALUE
        End If
    End Function

    ''' <summary>
    ''' Reads the same code 21 word area that ReadBoolVar tests and WriteShortVar writes, and
    ''' restores the sign. For example, a raw 65534 comes back as -2. On failure it returns
    ''' ERRORVALUE and leaves the error fields untouched.
    ''' </summary>
    Public Overrides Function ReadShortVar(ByVal szVar As ComCNOsai.stVAR, Optional ByVal nProcess As Integer = 1) As Short
        Dim Input As OpenControl.ReadVarWord = New OpenControl.ReadVarWord()
        Input.Code = 21
        Input.Index = CType(szVar.nAddress, UShort)
        Input.NumVar = 1
        Input.Process = CType(nProcess, UShort)

        Dim Output As OpenControl.ReadVarWordR


        Output = OsaiServer.ReadVarWord(Input)

        If (Output.retval > 0) Then

            Return UShortToShort(Output.Value(0))

        Else
            Return ComCNOsai.ERRORVALUE
        End If



    End Function
    ''' <summary>
    ''' Code 41 matches WriteDoubleVar, so the two methods address the same double variables.
    ''' </summary>
    Public Overrides Function ReadDoubleVar(ByVal szVar As ComCNOsai.stVAR, Optional ByVal nProcess As Integer = 1) As Double
        Dim Input As OpenControl.ReadVarDouble = New OpenControl.ReadVarDouble()
        Input.Code = 41
        Input.Index = CType(szVar.nAddress, UShort)
        Input.NumVar = 1
        Input.Process = CType(nProcess, UShort)

        Dim Output As OpenControl.ReadVarDoubleR = OsaiServer.ReadVarDouble(Input)
        If (Output.retval > 0) Then
            Return Output.Value(0)
        Else
            ' ERRORVALUE marks a failed read and cannot be told apart from a stored -9999. ErrClass
            ' and ErrNum are not updated here.
            Return ERRORVALUE
        End If

    End Function


    ''' <summary>
    ''' Code 46 pairs with WriteVarE. Like the other numeric readers, it ignores Debug and returns
    ''' ERRORVALUE on failure without recording the error.
    ''' </summary>
    Public Overrides Function ReadVarE(ByVal szVar As ComCNOsai.stVAR, Optional ByVal nProcess As Integer = 1) As Double


        Dim Input As OpenControl.ReadVarDouble = New OpenControl.ReadVarDouble()

        Input.Code = 46

        Input.Index = CType(szVar.nAddress, UShort)
        Input.NumVar = 1
        Input.Process = CType(nProcess, UShort)

        Dim Output As OpenControl.ReadVarDoubleR = OsaiServer.ReadVarDouble(Input)

        If Output.retval > 0 Then

            Return Output.Value(0)
        Else
            Return ERRORVALUE


        End If
    End Function

    ''' <summary>
    ''' L_CODE pairs this reader with WriteVarL, so changing that constant moves both methods
    ''' together.
    ''' </summary>
    Public Overrides Function ReadVarL(ByVal szVar As ComCNOsai.stVAR, Optional ByVal nProcess As Integer = 1) As Double

        Dim Input As OpenControl.ReadVarDouble = New OpenControl.ReadVarDouble()

        Input.Code = L_CODE

        Input.Index = CType(szVar.nAddress, UShort)
        Input.NumVar = 1
        Input.Process = CType(nProcess, UShort)

        Dim Output As OpenControl.ReadVarDoubleR = OsaiServer.ReadVarDouble(Input)

        If Output.retval > 0 Then

            Return Output.Value(0)
        Else
            Return ERRORVALUE


        End If


    End Function

    ''' <summary>
    ''' Reads a word with code 20 and returns it unsigned, with no sign conversion, unlike
    ''' ReadShortVar.
    ''' </summary>
    Public Overrides Function ReadVarMW(ByVal szVar As ComCNOsai.stVAR, Optional ByVal nProcess As Integer = 1) As UShort
        Dim Input As OpenControl.ReadVarWord = New OpenControl.ReadVarWord()
        Input.Code = 20
        Input.Index = CType(szVar.nAddress, UShort)
        Input.NumVar = 1
        Input.Process = CType(nProcess, UShort)

        Dim Output As OpenControl.ReadVarWordR
        Output = OsaiServer.ReadVarWord(Input)

        If Output.retval > 0 Then

            Return Output.Value(0)

        Else
            ' The failure value 9999 is a valid word value, so a stored 9999 looks the same as a
            ' failed read. It also differs from the ERRORVALUE that the other readers return.
            Return 9999
        End If

    End Function

    ''' <summary>
    ''' Sets a single bit of the code 21 word at nAddress, the same bit that ReadBoolVar tests.
    ''' nValue is sent as the bit value, and a negative nValue throws OverflowException in the
    ''' UShort cast.
    ''' </summary>
    Public Overrides Function WriteBoolVar(ByVal szVar As ComCNOsai.stVAR, ByVal nValue As Short, Optional ByVal nProcess As Integer = 1) As Boolean
        Dim Input As OpenControl.WriteVarWordBit = New OpenControl.WriteVarWordBit()
        If Not Debug Then      'debug=false
            Input.Code = 21
            Input.Process = CType(nProcess, UShort)
            Input.Index = CType(szVar.nAddress, UShort)
            Input.BitIndex = CType(szVar.nBit, UShort)
            Input.BitValue = CType(nValue, UShort)

            Dim Output = OsaiServer.WriteVarWordBit(Input)

            ' Trace of a failure: the reply's error class and number go into ErrClass/ErrNum and
            ' ErrMsg gets the what_happened text. The return value is False. In Debug mode the
            ' call always returns True.
            If Output.retval > 0 Then
                Return True
            Else
                ErrClass = Output.ErrClass
                ErrNum = Output.ErrNum
                ErrMsg = "Error on writing bool variable" & vbCrLf & what_happened()
                Return False
            End If
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Writes one code 21 word. The signed value is stored as its two's-complement bit pattern, so
    ''' ReadShortVar returns it unchanged.
    ''' </summary>
    Public Overrides Function WriteShortVar(ByVal szVar As ComCNOsai.stVAR, ByVal nValue As Short, Optional ByVal nProcess As Integer = 1) As Boolean
        Dim Input As OpenControl.WriteVarWord = New OpenControl.WriteVarWord()
        If Not Debug Then      'debug=false
            Input.Code = 21
            Input.NumVar = 1
            Input.Process = CType(nProcess, UShort)
            Input.Index = CType(szVar.nAddress, UShort)
            ' The request's Value array must be allocated with one slot to match NumVar = 1 before
            ' it can be filled.
            ReDim Input.Value(0)
            ' Example: -2 becomes 65534 here, and UShortToShort in ReadShortVar turns 65534 back
            ' into -2.
            Input.Value(0) = ShortToUShort(nValue)
            Dim Output = OsaiServer.WriteVarWord(Input)

            If Output.retval > 0 Then
                Return True
            Else
                ErrClass = Output.ErrClass
                ErrNum = Output.ErrNum
                ErrMsg = "Error on writing short variable" & vbCrLf & what_happened()
                Return False
            End If
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Writes one double with code 41, the counterpart of ReadDoubleVar. Failure handling and the
    ''' Debug shortcut match the other Write methods.
    ''' </summary>
    Public Overrides Function WriteDoubleVar(ByVal szVar As ComCNOsai.stVAR, ByVal dValue As Double, Optional ByVal nProcess As Integer = 1) As Boolean
        Dim Input As OpenControl.WriteVarDouble = New OpenControl.WriteVarDouble()
        If Not Debug Then      'debug=false
            Input.Code = 41
            Input.NumVar = 1
            Input.Process = CType(nProcess, UShort)
            Input.Index = CType(szVar.nAddress, UShort)
            ReDim Input.Value(0)
            Input.Value(0) = dValue

            Dim Output = OsaiServer.WriteVarDouble(Input)

            If Output.retval > 0 Then
                Return True
            Else
                ErrClass = Output.ErrClass
                ErrNum = Output.ErrNum
                ErrMsg = "Error on writing G DoubleVar " & vbCrLf & what_happened()
                Return False
            End If
        Else
            Return True
        End If
    End Function


    ''' <summary>
    ''' Counterpart of ReadVarE through code 46. It fills a one-element Value array and reports
    ''' failure through ErrClass, ErrNum and ErrMsg.
    ''' </summary>
    Public Overrides Function WriteVarE(ByVal szVar As ComCNOsai.stVAR, ByVal nValue As Double, Optional ByVal nProcess As Integer = 1) As Boolean

        Dim Input As OpenControl.WriteVarDouble = New OpenControl.WriteVarDouble()
        If Not Debug Then      'debug=false
            Input.Code = 46
            Input.NumVar = 1
            Input.Process = CType(nProcess, UShort)
            Input.Index = CType(szVar.nAddress, UShort)
            ReDim Input.Value(0)
            Input.Value(0) = nValue

            Dim Output = OsaiServer.WriteVarDouble(Input)

            If Output.retval > 0 Then
                Return True
            Else
                ErrClass = Output.ErrClass
                ErrNum = Output.ErrNum
                ErrMsg = "Error on writing Write E DoubleVar variable" & vbCrLf & what_happened()
                Return False
            End If
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Counterpart of ReadVarL through L_CODE, with the same one-element array and error handling
    ''' as WriteVarE.
    ''' </summary>
    Public Overrides Function WriteVarL(ByVal szVar As ComCNOsai.stVAR, ByVal nValue As Double, Optional ByVal nProcess As Integer = 1) As Boolean

        Dim Input As OpenControl.WriteVarDouble = New OpenControl.WriteVarDouble()
        If Not Debug Then      'debug=false
            Input.Code = L_CODE
            Input.NumVar = 1
            Input.Process = CType(nProcess, UShort)
            Input.Index = CType(szVar.nAddress, UShort)
            ReDim Input.Value(0)
            Input.Value(0) = nValue

            Dim Output = OsaiServer.WriteVarDouble(Input)

            If Output.retval > 0 Then
                Return True
            Else
                ErrClass = Output.ErrClass
                ErrNum = Output.ErrNum
                ErrMsg = "Error on writing Write L DoubleVar variable" & vbCrLf & what_happened()

                Return False
            End If
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Asks the service to switch process nProcess to mode 2. On success the positive retval is
    ''' converted to Boolean, so any positive code yields True. No error fields are set on failure.
    ''' </summary>
    Public Overrides Function SetAutoMode(Optional ByVal nProcess As Integer = 1) As Boolean


        Dim Output As OpenControl.SetProcessModeR

        Dim Input As OpenControl.SetProcessMode = New OpenControl.SetProcessMode()

        Input.Mode = 2 'auto
        Input.ProcNum = CType(nProcess, UShort)

        Output = OsaiServer.SetProcessMode(Input)

        If Output.retval > 0 Then
            Return Output.retval
        Else
            Return False

        End If


    End Function

    ''' <summary>
    ''' Returns the modeselect field of the process info, or 0 when the call fails. IsResetStatus
    ''' treats 0 as reset, so a failed call cannot be told apart from that mode.
    ''' </summary>
    Public Overrides Function GetModeSelected(Optional ByVal nProcess As Integer = 1) As Byte

        Dim Input As OpenControl.GetNcInfo1 = New OpenControl.GetNcInfo1()
        Input.ProcNum = CType(nProcess, UShort)

        Dim Output As OpenControl.GetNcInfo1R = OsaiServer.GetNcInfo1(Input)
        If Output.retval > 0 Then

            Return Output.GetInfo.modeselect
        Else
            Return 0
        End If


    End Function
    ''' <summary>
    ''' Selects a part program by name for process nProcess. It returns the raw retval in both
    ''' branches, so callers test it for &gt; 0. Only the failure path fills mErrMsg, mErrClass and
    ''' mErrNum.
    ''' </summary>
    Public Overrides Function ActivatePP(ByVal szPartPrg As String, Optional ByVal nProcess As UShort = 1) As Short


        Dim Output As OpenControl.SelectPartProgramFromDriveR
        Dim Input As OpenControl.SelectPartProgramFromDrive = New OpenControl.SelectPartProgramFromDrive()
        Input.PPName = szPartPrg
        Input.ProcNum = nProcess
        Output = OsaiServer.SelectPartProgramFromDrive(Input)
        If Output.retval > 0 Then
            Return Output.retval
        Else
            mErrMsg = "Error on activating part-program "
            mErrClass = Output.ErrClass
            mErrNum = Output.ErrNum
            Return Output.retval
        End If

    End Function

    ''' <summary>
    ''' Returns the main program name of the process. It is not an override, and nProcess has no
    ''' default. On failure the numeric ERRORVALUE is converted to its text form and the m error
    ''' fields are set.
    ''' </summary>
    Public Function GetActivePP(ByVal nProcess As Integer) As String

        Dim Input As OpenControl.GetActivePartProgram = New OpenControl.GetActivePartProgram()

        Input.ProcNum = CType(nProcess, UShort)
        Dim Output As OpenControl.GetActivePartProgramR = OsaiServer.GetActivePartProgram(Input)
        If Output.retval > 0 Then
            Return Output.Main
        Else
            mErrMsg = "Error on reading Active Program "
            mErrClass = Output.ErrClass
            mErrNum = Output.ErrNum
            Return ERRORVALUE
        End If

    End Function

    ''' <summary>
    ''' Returns the full GetNcInfo1 reply whether or not the call succeeded, so the caller must
    ''' check retval itself. On failure the m error fields are also filled.
    ''' </summary>
    Public Function NcInfo1Open(ByRef ncInfo As OpenControl.GetNcInfo1R, Optional ByVal nProcess As Integer = 1) As OpenControl.GetNcInfo1R

        Dim Input As OpenControl.GetNcInfo1 = New OpenControl.GetNcInfo1()
        Input.ProcNum = CType(nProcess, UShort)

        Dim Output As OpenControl.GetNcInfo1R = OsaiServer.GetNcInfo1(Input)

        If Output.retval > 0 Then

            Return Output
        Else
            mErrMsg = "Error on reading NcInfo "
            mErrClass = Output.ErrClass
            mErrNum = Output.ErrNum

            Return Output
        End If

    End Function
    ''' <summary>
    ''' Copies one GetNcInfo1 reply into the caller's structure field by field, renaming each
    ''' service field to the structure's underscore form. On failure the structure is left as it was
    ''' and False is returned.
    ''' </summary>
    Public Overrides Function NcInfo1(ByRef ncInfo As CndexLinkDotNet.Cndex.GETINFO1DATA, Optional ByVal nProcess As Integer = 1) As Boolean

        Dim Input As OpenControl.GetNcInfo1 = New OpenControl.GetNcInfo1()
        Input.ProcNum = CType(nProcess, UShort)

        Dim Output As OpenControl.GetNcInfo1R = OsaiServer.GetNcInfo1(Input)

        If Output.retval > 0 Then

            ncInfo.actual_tool = Output.GetInfo.actualtool
            ncInfo.actual_tool_off = Output.GetInfo.actualtooloff
            ncInfo.auto_jog_ret = Output.GetInfo.autojogret
            ncInfo.ax_sel = Output.GetInfo.axsel
            ncInfo.block_retrace = Output.GetInfo.blockretrace
            ncInfo.disable_slashed_blk = Output.GetInfo.disableslashedblk
            ncInfo.dry_run = Output.GetInfo.dryrun
            ncInfo.feed_mis_unit = Output.GetInfo.feedmisunit
            ncInfo.feed_ov = Output.GetInfo.feedov
            ncInfo.force_rapid_feed = Output.GetInfo.forcerapidfeed
            ncInfo.jog_dir = Output.GetInfo.jogdir
            ncInfo.jog_incr = Output.GetInfo.jogincr
            ncInfo.last_nc_error = Output.GetInfo.lastncerror
            ' The program name is converted to ASCII bytes, so any non-ASCII character becomes
            ' '?'. The array is as long as the string, with no padding.
            ncInfo.main_progr_name = Encoding.ASCII.GetBytes(Output.GetInfo.mainprogrname)
            ncInfo.man_feed_ov = Output.GetInfo.manfeedov
            ncInfo.mode_select = Output.GetInfo.modeselect
            ncInfo.num_ax_sel = Output.GetInfo.numaxsel
            ncInfo.optional_stop = Output.GetInfo.optionalstop
            ncInfo.progr_feed = Output.GetInfo.progrfeed
            ncInfo.progr_speed = Output.GetInfo.progrspeed
            ncInfo.progr_tool = Output.GetInfo.progrtool
            ncInfo.progr_tool_off = Output.GetInfo.progrtooloff
            ncInfo.rapid_feed = Output.GetInfo.rapidfeed
            ncInfo.rapid_override = Output.GetInfo.rapidoverride
            ncInfo.rap_feed_ov = Output.GetInfo.rapfeedov
            ncInfo.real_feed = Output.GetInfo.realfeed
            ncInfo.real_speed = Output.GetInfo.realspeed
            ncInfo.speed_ov = Output.GetInfo.speedov
            ncInfo.status = Output.GetInfo.status
            ncInfo.substatus = Output.GetInfo.substatus

            Return True
        Else
            mErrMsg = "Error on reading NcInfo "
            mErrClass = Output.ErrClass
            mErrNum = Output.ErrNum

            Return False
        End If

    End Function

    ''' <summary>
    ''' Returns True only when the call succeeds and modeselect is 0. A failed call also returns
    ''' False, after filling the m error fields.
    ''' </summary>
    Public Overrides Function IsResetStatus(Optional ByVal nProcess As Integer = 1) As Boolean

        Dim Input As OpenControl.GetNcInfo1 = New OpenControl.GetNcInfo1()
        Input.ProcNum = CType(nProcess, UShort)

        Dim Output As OpenControl.GetNcInfo1R = OsaiServer.GetNcInfo1(Input)
        If Output.retval > 0 Then
            If Output.GetInfo.modeselect = 0 Then
                Return True
            Else
                Return False
            End If
        Else
            mErrMsg = "Error in IsResetStatus"
            mErrClass = Output.ErrClass
            mErrNum = Output.ErrNum
            Return False
        End If

    End Function

    ''' <summary>
    ''' Returns the status field of the process info, or 0 on failure after setting the m error
    ''' fields.
    ''' </summary>
    Public Overrides Function GetMachineStatus(Optional ByVal nProcess As Integer = 1) As Byte

        Dim Input As OpenControl.GetNcInfo1 = New OpenControl.GetNcInfo1()
        Input.ProcNum = CType(nProcess, UShort)
        Dim Output As OpenControl.GetNcInfo1R = OsaiServer.GetNcInfo1(Input)

        If Output.retval > 0 Then
            Return Output.GetInfo.status
        Else
            mErrMsg = "Error on reading Machine Status"
            mErrClass = Output.ErrClass
            mErrNum = Output.ErrNum
            Return 0
        End If

    End Function

    ''' <summary>
    ''' Returns actualtool, or 0 on failure. No error field is set, so a failure looks like tool 0.
    ''' </summary>
    Public Overrides Function GetActualTool(Optional ByVal nProcess As Integer = 1) As Double

        Dim Input As OpenControl.GetNcInfo1 = New OpenControl.GetNcInfo1()
        Input.ProcNum = CType(nProcess, UShort)

        Dim Output As OpenControl.GetNcInfo1R = OsaiServer.GetNcInfo1(Input)

        If Output.retval > 0 Then
            Return Output.GetInfo.actualtool
        Else
            Return 0
        End If

    End Function


    ''' <summary>
    ''' Returns actualtooloff, or 0 on failure, without recording an error.
    ''' </summary>
    Public Overrides Function GetActualCorr(Optional ByVal nProcess As Integer = 1) As UInt16


        Dim Input As OpenControl.GetNcInfo1 = New OpenControl.GetNcInfo1()
        Input.ProcNum = CType(nProcess, UShort)

        Dim Output As OpenControl.GetNcInfo1R = OsaiServer.GetNcInfo1(Input)

        If Output.retval > 0 Then
            Return Output.GetInfo.actualtooloff
        Else
            Return 0
        End If

    End Function
    ''' <summary>
    ''' Fetches offset table record nRecord, which is addressed by record number rather than by
    ''' process. It returns ValOrig of the first length entry, or 0.0 on failure. The reply must
    ''' carry at least one LenVal entry, or indexing 0 throws IndexOutOfRangeException.
    ''' </summary>
    Public Overrides Function GetActualToolLen(ByVal nRecord As UInteger) As Double
        Dim input As OpenControl.GetOffsetTabRecordII = New OpenControl.GetOffsetTabRecordII
        input.RecordNum = nRecord
        Dim output As OpenControl.GetOffsetTabRecordIIR = OsaiServer.GetOffsetTabRecordII(input)

        If output.retval > 0 Then

            Dim lenVal() As OpenControl.OFFSETVALII = output.RecordBuff.LenVal


            Return lenVal(0).ValOrig
        Else
            Return 0.0
        End If


    End Function
    ''' <summary>
    ''' Same lookup as GetActualToolLen, but it returns ValOrig of the first diameter entry, so
    ''' DiaVal must not be empty.
    ''' </summary>
    Public Overrides Function GetActualToolDiam(ByVal nRecord As UInteger) As Double

        Dim input As OpenControl.GetOffsetTabRecordII = New OpenControl.GetOffsetTabRecordII
        input.RecordNum = nRecord
        Dim output As OpenControl.GetOffsetTabRecordIIR = OsaiServer.GetOffsetTabRecordII(input)

        If output.retval > 0 Then
            Dim DiaVal() As OpenControl.OFFSETVALII = output.RecordBuff.DiaVal

            Return DiaVal(0).ValOrig
        Else
            Return 0.0
        End If
    End Function

    ''' <summary>
    ''' Reads the same record and diameter entry as GetActualToolDiam but returns ActChangeVal
    ''' instead of ValOrig.
    ''' </summary>
    Public Overrides Function GetActualToolDiam2(ByVal nRecord As UInteger) As Double

        Dim input As OpenControl.GetOffsetTabRecordII = New OpenControl.GetOffsetTabRecordII
        input.RecordNum = nRecord

        Dim output As OpenControl.GetOffsetTabRecordIIR = OsaiServer.GetOffsetTabRecordII(input)

        If output.retval > 0 Then

            Dim DiaVal() As OpenControl.OFFSETVALII = output.RecordBuff.DiaVal

            Return DiaVal(0).ActChangeVal
        Else
            Return 0.0
        End If
    End Function

    ''' <summary>
    ''' Scales the raw feed override by 1/100 and rounds. Examples: 10000 gives 100, and 5050 gives
    ''' 50.5, which Math.Round rounds half to even, so the result is 50. Failure returns 0.
    ''' </summary>
    Public Overrides Function GetFeedOverride(Optional ByVal nProcess As Integer = 1) As UInt16

        Dim Input As OpenControl.GetNcInfo1 = New OpenControl.GetNcInfo1()
        Input.ProcNum = CType(nProcess, UShort)

        Dim Output As OpenControl.GetNcInfo1R = OsaiServer.GetNcInfo1(Input)

        If Output.retval > 0 Then
            Return CType(Math.Round(Output.GetInfo.feedov / 100), UInt16)
        Else
            Return 0
        End If

    End Function

    ''' <summary>
    ''' Applies the same 1/100 scaling and rounding as GetFeedOverride, here to rapfeedov.
    ''' </summary>
    Public Overrides Function GetRapidOverride(Optional ByVal nProcess As Integer = 1) As UInt16

        Dim Input As OpenControl.GetNcInfo1 = New OpenControl.GetNcInfo1()
        Input.ProcNum = CType(nProcess, UShort)

        Dim Output As OpenControl.GetNcInfo1R = OsaiServer.GetNcInfo1(Input)

        If Output.retval > 0 Then
            Return CType(Math.Round(Output.GetInfo.rapfeedov / 100), UInt16)
        Else
            Return 0
        End If

    End Function


    ''' <summary>
    ''' Applies the same 1/100 scaling and rounding to speedov, and returns 0 on failure.
    ''' </summary>
    Public Overrides Function GetSpeedOverride(Optional ByVal nProcess As Integer = 1) As UInt16

        Dim Input As OpenControl.GetNcInfo1 = New OpenControl.GetNcInfo1()
        Input.ProcNum = CType(nProcess, UShort)
        Dim Output As OpenControl.GetNcInfo1R = OsaiServer.GetNcInfo1(Input)

        If Output.retval > 0 Then
            Return CType(Math.Round(Output.GetInfo.speedov / 100), UInt16)
        Else
            Return 0
        End If

    End Function

    ''' <summary>
    ''' Each of these getters makes its own GetNcInfo1 round trip. Reading several values costs
    ''' several calls, and the values can come from different moments, whereas NcInfo1 takes them
    ''' all from one reply. Failure returns 0.
    ''' </summary>
    Public Overrides Function GetProgrammedRapid(Optional ByVal nProcess As Integer = 1) As Double

        Dim Input As OpenControl.GetNcInfo1 = New OpenControl.GetNcInfo1()
        Input.ProcNum = CType(nProcess, UShort)

        Dim Output As OpenControl.GetNcInfo1R = OsaiServer.GetNcInfo1(Input)

        If Output.retval > 0 Then
            Return Output.GetInfo.rapidfeed
        Else
            Return 0
        End If

    End Function


    ''' <summary>
    ''' Returns progrfeed unscaled, or 0 on failure with no error recorded.
    ''' </summary>
    Public Overrides Function GetProgrammedFeed(Optional ByVal nProcess As Integer = 1) As Double

        Dim Input As OpenControl.GetNcInfo1 = New OpenControl.GetNcInfo1()
        Input.ProcNum = CType(nProcess, UShort)

        Dim Output As OpenControl.GetNcInfo1R = OsaiServer.GetNcInfo1(Input)

        If Output.retval > 0 Then
            Return Output.GetInfo.progrfeed
        Else

            Return 0
        End If

    End Function

    ''' <summary>
    ''' Returns progrspeed unscaled, or 0 on failure.
    ''' </summary>
    Public Overrides Function GetProgrammedSpeed(Optional ByVal nProcess As Integer = 1) As Double

        Dim Input As OpenControl.GetNcInfo1 = New OpenControl.GetNcInfo1()
        Input.ProcNum = CType(nProcess, UShort)

        Dim Output As OpenControl.GetNcInfo1R = OsaiServer.GetNcInfo1(Input)
        If Output.retval > 0 Then
            Return Output.GetInfo.progrspeed
        Else

            Return 0
        End If

    End Function

    ''' <summary>
    ''' Returns realfeed, or 0 on failure, so a failed call looks like a stopped feed.
    ''' </summary>
    Public Overrides Function GetActualFeed(Optional ByVal nProcess As Integer = 1) As Double

        Dim Input As OpenControl.GetNcInfo1 = New OpenControl.GetNcInfo1()
        Input.ProcNum = CType(nProcess, UShort)

        Dim Output As OpenControl.GetNcInfo1R = OsaiServer.GetNcInfo1(Input)
        If Output.retval > 0 Then
            Return Output.GetInfo.realfeed

        Else

            Return 0
        End If

    End Function

    ''' <summary>
    ''' Returns realspeed, or 0 on failure, so a failed call looks like a stopped spindle.
    ''' </summary>
    Public Overrides Function GetActualSpeed(Optional ByVal nProcess As Integer = 1) As Double

        Dim Input As OpenControl.GetNcInfo1 = New OpenControl.GetNcInfo1()
        Input.ProcNum = CType(nProcess, UShort)

        Dim Output As OpenControl.GetNcInfo1R = OsaiServer.GetNcInfo1(Input)

        If Output.retval > 0 Then
            Return Output.GetInfo.realspeed

        Else
            Return 0
        End If

    End Function
    ''' <summary>
    ''' Sends the local file to "PROGRAMS\" plus the destination name through PutFile. The inherited
    ''' ErrClass and ErrNum are passed by reference, so they always take the reply's values. The raw
    ''' retval is returned.
    ''' </summary>
    Public Overrides Function CopyFileToNC(ByVal sz_logical_drive As String, ByVal sz_source_filename As String, ByVal sz_dest_filename As String) As Short

        Return PutFile(sz_source_filename, "PROGRAMS\" & sz_dest_filename, ErrClass, ErrNum, 0)

    End Function
    ''' <summary>
    ''' Uploads a local file as text. It does not check Debug, so it always calls the service.
    ''' </summary>
    Public Overrides Function PutFile(ByRef szPathFile As String, ByVal szTargetPath As String, ByRef nErrClass As UInt32, ByRef nErrNum As UInt32, ByRef FileSize As Integer) As Integer
        Dim Input As OpenControl.PutFile = New OpenControl.PutFile()


        Dim Output As OpenControl.PutFileR

        Input.PathName = szTargetPath
        Dim szText As String = ""
        ' The whole file is read into memory as UTF-8 text. A missing or unreadable file throws
        ' from ReadAllText before any request is sent, and nothing here catches it.
        szText = My.Computer.FileSystem.ReadAllText(szPathFile, System.Text.Encoding.UTF8)


        Input.Data = szText
        Input.Size = CType(FileSize, UInt32)
        ' The size sent is the number of characters in the decoded text, which is not the file's
        ' byte length when it contains multibyte characters.
        Input.Size = CType(szText.Length, UInt32)

        Output = OsaiServer.PutFile(Input)

        ' The error outputs are copied whether or not the upload succeeded, so they hold the
        ' reply's values even after a success.
        nErrClass = Output.ErrClass
        nErrNum = Output.ErrNum

        Return Output.retval


    End Function
    ''' <summary>
    ''' Returns the current part-program message of the process. On failure it returns an empty
    ''' string and sets the m error fields, so the caller must check mErrNum to tell a failure from
    ''' no message.
    ''' </summary>
    Public Overrides Function ReadDisMsg(Optional ByVal nProcess As Integer = 1, Optional ByVal nMac As Integer = 1) As String

        Dim Input As OpenControl.ReadPartProgramMsg = New OpenControl.ReadPartProgramMsg()

        Input.ProcNum = CType(nProcess, UShort)

        Dim Output As OpenControl.ReadPartProgramMsgR = OsaiServer.ReadPartProgramMsg(Input)

        If Output.retval > 0 Then

            Return Output.PartProgramMsg

        Else
            mErrMsg = "Error on reading DIS messages"
            mErrClass = Output.ErrClass
            mErrNum = Output.ErrNum
            Return ""
        End If

    End Function

    ''' <summary>
    ''' Fills the caller's array with the eight part-program lines in order. The array must already
    ''' have at least eight elements, or IndexOutOfRangeException is thrown. Errors go to mErrMsg,
    ''' mErrClass and mErrNum.
    ''' </summary>
    Public Overrides Function ReadPPLines(ByVal nProcess As Integer, ByRef EightLines() As String, ByRef nErrClass As UInt32, ByRef nErrNum As UInt32) As Boolean

        Dim Input As OpenControl.GetPartProgramLines = New OpenControl.GetPartProgramLines()

        Input.ProcNum = CType(nProcess, UShort)
        Dim Output As OpenControl.GetPartProgramLinesR = OsaiServer.GetPartProgramLines(Input)

        If Output.retval > 0 Then
            EightLines(0) = Output.PPLine1
            EightLines(1) = Output.PPLine2
            EightLines(2) = Output.PPLine3
            EightLines(3) = Output.PPLine4
            EightLines(4) = Output.PPLine5
            EightLines(5) = Output.PPLine6
            EightLines(6) = Output.PPLine7
            EightLines(7) = Output.PPLine8
            Return True
        Else
            mErrMsg = "Error on reading PP Lines"
            mErrClass = Output.ErrClass
            mErrNum = Output.ErrNum
            Return False

        End If


    End Function

    ''' <summary>
    ''' Reinterprets a 16-bit unsigned word as signed two's complement. Values above 32767 have
    ''' 65536 subtracted in Double arithmetic. Example: 65535 - 65536 = -1, and 32768 becomes
    ''' -32768. Values from 0 to 32767 pass through unchanged.
    ''' </summary>
    Public Function UShortToShort(ByVal usValue As UShort) As Short

        If (usValue > (2 ^ (16 - 1)) - 1) Then
            Dim iTemp As Double = usValue
            iTemp -= 2 ^ 16
            Return CType(iTemp, Short)
        Else
            Return CType(usValue, Short)
        End If

    End Function

    ''' <summary>
    ''' Inverse of UShortToShort: negative values have 65536 added. Example: -1 becomes 65535 and
    ''' -32768 becomes 32768. Non-negative values pass through unchanged, so every Short maps into
    ''' the 0 to 65535 range.
    ''' </summary>
    Public Function ShortToUShort(ByVal sValue As Short) As UShort

        If (sValue < 0) Then
            Dim iTemp As Double = sValue
            iTemp += 2 ^ 16
            Return CType(iTemp, UShort)
        Else
            Return CType(sValue, UShort)
        End If

    End Function

End Class
