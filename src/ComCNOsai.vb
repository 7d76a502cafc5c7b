Imports CndexLinkDotNet

''' <summary>
''' Session with the controller through the WinNBI link library (CndexLinkDotNet). Open_Series
''' inherits it and overrides its members to talk OPENcontrol instead. sVersion is the WinNBI
''' version that the session speaks: 2 for the new link, 1 for the older one (ComCNOSAIVB6).
''' </summary>
Public Class ComCNOsai

    ''' <summary>
    ''' Names one controller variable. nAddress is the only field any member here reads: it is the
    ''' word index handed to ReadWord and WriteWord. No member here reads nBit, nNumCn or szVarName.
    ''' </summary>
    Public Structure stVAR
        Public nAddress As Integer
        Public nBit As Integer
        Public nNumCn As Integer
        Public szVarName As String
    End Structure

    ''' <summary>
    ''' Returned by a failed read; CheckConnection reads it as a lost connection.
    ''' </summary>
    Public Const ERRORVALUE As Short = -9999
    ''' <summary>
    ''' Every unsupported member leaves this text in ErrMsg through Not_available, replacing any
    ''' earlier reason.
    ''' </summary>
    Private Const NOT_ON_THIS_LINK As String = "Not available on this link"

    ''' <summary>
    ''' Succeeded, OpenSession, Not_available and the ErrMsg setter write it, and no member clears
    ''' it on success. It is therefore meaningful only right after a call has reported failure.
    ''' </summary>
    Protected mErrMsg As String = ""
    ''' <summary>
    ''' Only the ErrClass and ErrNum setters write mErrClass and mErrNum. Until they are set, both
    ''' are 0, and what_happened then gives "Error class 0, error number 0".
    ''' </summary>
    Protected mErrClass As UInteger
    Protected mErrNum As UInteger
    ''' <summary>
    ''' The constructor fixes it, and every OpenSession hands it to Connect: 2 by default, 1 when
    ''' built through ComCNOSAIVB6.
    ''' </summary>
    Protected mVersion As Short
    ''' <summary>
    ''' Link is Nothing until OpenSession runs. Every member that calls through it, CloseSession
    ''' included, therefore throws NullReferenceException if called first.
    ''' </summary>
    Protected Link As Cndex

    Public Property NomeCn As String
    Public Property Debug As Boolean
    Public Property Connected As Boolean

    ''' <summary>
    ''' Only stores the settings; no link is made until OpenSession.
    ''' </summary>
    Public Sub New(ByVal szAddress As String, ByVal bIsDebug As Boolean, Optional ByVal sVersion As Short = 2)
        NomeCn = szAddress
        Debug = bIsDebug
        mVersion = sVersion
    End Sub

    Public Property ErrMsg As String
        Get
            Return mErrMsg
        End Get
        Set(ByVal value As String)
            mErrMsg = value
        End Set
    End Property

    Public Property ErrClass As UInteger
        Get
            Return mErrClass
        End Get
        Set(ByVal value As UInteger)
            mErrClass = value
        End Set
    End Property

    Public Property ErrNum As UInteger
        Get
            Return mErrNum
        End Get
        Set(ByVal value As UInteger)
            mErrNum = value
        End Set
    End Property

    ''' <summary>
    ''' E.g. class 3 and number 12 give "Error class 3, error number 12".
    ''' </summary>
    Public Function what_happened() As String
        Return "Error class " & mErrClass & ", error number " & mErrNum
    End Function

    ''' <summary>
    ''' WinNBI is there when the link library answers; version 2 or later is the new one.
    ''' </summary>
    Public Shared Function GetWinnbi(ByRef b_new As Boolean) As Boolean
        ' Val reads the leading number of the version text. "2.0" gives 2 and sets b_new True,
        ' "1.5" sets False, and text with no leading number gives 0. If the version call throws,
        ' the function returns False and b_new keeps what the caller passed in.
        Try
            b_new = Val(GetWinnbi_version()) >= 2
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Shared Function GetWinnbi_version() As String
        Return Cndex.GetVersion()
    End Function

    ''' <summary>
    ''' Each call builds a new Cndex, replaces Link with it and connects by name at mVersion. On
    ''' failure, ErrMsg gets the link's LastError as it stands, without the description that
    ''' Succeeded puts before it.
    ''' </summary>
    Public Overridable Function OpenSession() As Boolean
        Link = New Cndex()
        Connected = Link.Connect(NomeCn, mVersion)
        If Not Connected Then mErrMsg = Link.LastError
        Return Connected
    End Function

    ''' <summary>
    ''' Returns True whatever the link does, and clears Connected.
    ''' </summary>
    Public Overridable Function CloseSession() As Boolean
        Link.Disconnect()
        Connected = False
        Return True
    End Function

    ''' <summary>
    ''' Does not go through Succeeded, so a False here leaves ErrMsg unchanged.
    ''' </summary>
    Public Function Is_NC_running() As Boolean
        Return Link.IsNcRunning()
    End Function

    ''' <summary>
    ''' The link fills proc. nProcess defaults to 1, as in every per-process member here.
    ''' </summary>
    Public Function NcProcessStatus(ByRef proc As Cndex.PROCDATA, Optional ByVal nProcess As Integer = 1) As Boolean
        Return Succeeded(Link.GetProcessStatus(nProcess, proc), "Error on reading process status")
    End Function

    ''' <summary>
    ''' A failed read returns ERRORVALUE and sets ErrMsg. The return alone cannot tell a word that
    ''' holds -9999 from a failure.
    ''' </summary>
    Public Overridable Function ReadShortVar(ByVal szVar As stVAR, Optional ByVal nProcess As Integer = 1) As Short
        Dim nValue As Short
        If Succeeded(Link.ReadWord(nProcess, szVar.nAddress, nValue), "Error on reading short variable") Then Return nValue
        Return ERRORVALUE
    End Function

    Public Overridable Function WriteShortVar(ByVal szVar As stVAR, ByVal nValue As Short, Optional ByVal nProcess As Integer = 1) As Boolean
        Return Succeeded(Link.WriteWord(nProcess, szVar.nAddress, nValue), "Error on writing short variable")
    End Function

    Public Overridable Function NcInfo1(ByRef ncInfo As Cndex.GETINFO1DATA, Optional ByVal nProcess As Integer = 1) As Boolean
        Return Succeeded(Link.GetInfo1(nProcess, ncInfo), "Error on reading NcInfo ")
    End Function

    ''' <summary>
    ''' Each call makes its own GetInfo1 request, so GetMachineStatus and GetModeSelected together
    ''' make two. On failure it returns 0, the same as a reported status of 0.
    ''' </summary>
    Public Overridable Function GetMachineStatus(Optional ByVal nProcess As Integer = 1) As Byte
        Dim ncInfo As New Cndex.GETINFO1DATA
        If NcInfo1(ncInfo, nProcess) Then Return ncInfo.status
        Return 0
    End Function

    Public Overridable Function GetModeSelected(Optional ByVal nProcess As Integer = 1) As Byte
        Dim ncInfo As New Cndex.GETINFO1DATA
        If NcInfo1(ncInfo, nProcess) Then Return ncInfo.mode_select
        Return 0
    End Function

    ''' <summary>
    ''' No separator is added between drive and name: "DRV\" and "P1.NC" give "DRV\P1.NC", while
    ''' "DRV" gives "DRVP1.NC". Returns 1 on success and 0 on failure.
    ''' </summary>
    Public Overridable Function CopyFileToNC(ByVal sz_logical_drive As String, ByVal sz_source_filename As String, ByVal sz_dest_filename As String) As Short
        If Succeeded(Link.CopyFileToNc(sz_source_filename, sz_logical_drive & sz_dest_filename), "Error on copying file to NC") Then Return 1
        Return 0
    End Function

    ' A failed link call leaves its reason in ErrMsg.
    Private Function Succeeded(ByVal b_ok As Boolean, ByVal szWhat As String) As Boolean
        ' On failure, ErrMsg becomes the description, a line break, then the link's reason. E.g.
        ' "Error on copying file to NC" is followed by the LastError text on the next line. On
        ' success, ErrMsg is left as it was.
        If Not b_ok Then mErrMsg = szWhat & vbCrLf & Link.LastError
        Return b_ok
    End Function

    ' ----------------------------------------------------------------------------------------
    ' What only the OPENcontrol link offers: here each call fails as Open_Series fails.
    ' ----------------------------------------------------------------------------------------
    Private Function Not_available(Of T)(ByVal failure As T) As T
        ' T is inferred from the argument, so each caller passes a failure value of its own return
        ' type. Where a Short constant meets a Double return, Of Double is given explicitly,
        ' turning -9999 into -9999.0.
        mErrMsg = NOT_ON_THIS_LINK
        Return failure
    End Function

    Public Overridable Function ReadSCVar(ByVal nIndex As Integer, ByVal nNumChar As Integer, Optional ByVal nProcess As Integer = 1) As String
        Return Not_available("?????????????????????")
    End Function

    Public Overridable Function WriteSCVar(ByVal nIndex As Integer, ByVal nNumChar As Integer, ByVal szText As String, Optional ByVal nProcess As Integer = 1) As Boolean
        Return Not_available(False)
    End Function

    Public Overridable Function ReadBoolVar(ByVal szVar As stVAR, Optional ByVal nProcess As Integer = 1) As Short
        ' ERRORVALUE is already Short, so T is Short and the result matches a failed ReadShortVar.
        Return Not_available(ERRORVALUE)
    End Function

    Public Overridable Function ReadDoubleVar(ByVal szVar As stVAR, Optional ByVal nProcess As Integer = 1) As Double
        Return Not_available(Of Double)(ERRORVALUE)
    End Function

    Public Overridable Function ReadVarE(ByVal szVar As stVAR, Optional ByVal nProcess As Integer = 1) As Double
        Return Not_available(Of Double)(ERRORVALUE)
    End Function

    Public Overridable Function ReadVarL(ByVal szVar As stVAR, Optional ByVal nProcess As Integer = 1) As Double
        Return Not_available(Of Double)(ERRORVALUE)
    End Function

    Public Overridable Function ReadVarMW(ByVal szVar As stVAR, Optional ByVal nProcess As Integer = 1) As UShort
        Return Not_available(CUShort(9999))
    End Function

    Public Overridable Function WriteBoolVar(ByVal szVar As stVAR, ByVal nValue As Short, Optional ByVal nProcess As Integer = 1) As Boolean
        Return Not_available(False)
    End Function

    Public Overridable Function WriteDoubleVar(ByVal szVar As stVAR, ByVal dValue As Double, Optional ByVal nProcess As Integer = 1) As Boolean
        Return Not_available(False)
    End Function

    Public Overridable Function WriteVarE(ByVal szVar As stVAR, ByVal nValue As Double, Optional ByVal nProcess As Integer = 1) As Boolean
        Return Not_available(False)
    End Function

    Public Overridable Function WriteVarL(ByVal szVar As stVAR, ByVal nValue As Double, Optional ByVal nProcess As Integer = 1) As Boolean
        Return Not_available(False)
    End Function

    Public Overridable Function SetAutoMode(Optional ByVal nProcess As Integer = 1) As Boolean
        Return Not_available(False)
    End Function

    Public Overridable Function ActivatePP(ByVal szPartPrg As String, Optional ByVal nProcess As UShort = 1) As Short
        Return Not_available(CShort(0))
    End Function

    Public Overridable Function IsResetStatus(Optional ByVal nProcess As Integer = 1) As Boolean
        Return Not_available(False)
    End Function

    Public Overridable Function GetActualTool(Optional ByVal nProcess As Integer = 1) As Double
        ' 0.0 is a Double literal, so T is Double with no type argument; the getters below use the
        ' same form.
        Return Not_available(0.0)
    End Function

    Public Overridable Function GetActualCorr(Optional ByVal nProcess As Integer = 1) As UInt16
        Return Not_available(CUShort(0))
    End Function

    Public Overridable Function GetActualToolLen(ByVal nRecord As UInteger) As Double
        Return Not_available(0.0)
    End Function

    Public Overridable Function GetActualToolDiam(ByVal nRecord As UInteger) As Double
        Return Not_available(0.0)
    End Function

    Public Overridable Function GetActualToolDiam2(ByVal nRecord As UInteger) As Double
        Return Not_available(0.0)
    End Function

    Public Overridable Function GetFeedOverride(Optional ByVal nProcess As Integer = 1) As UInt16
        Return Not_available(CUShort(0))
    End Function

    Public Overridable Function GetRapidOverride(Optional ByVal nProcess As Integer = 1) As UInt16
        Return Not_available(CUShort(0))
    End Function

    Public Overridable Function GetSpeedOverride(Optional ByVal nProcess As Integer = 1) As UInt16
        Return Not_available(CUShort(0))
    End Function

    Public Overridable Function GetProgrammedRapid(Optional ByVal nProcess As Integer = 1) As Double
        Return Not_available(0.0)
    End Function

    Public Overridable Function GetProgrammedFeed(Optional ByVal nProcess As Integer = 1) As Double
        Return Not_available(0.0)
    End Function

    Public Overridable Function GetProgrammedSpeed(Optional ByVal nProcess As Integer = 1) As Double
        Return Not_available(0.0)
    End Function

    Public Overridable Function GetActualFeed(Optional ByVal nProcess As Integer = 1) As Double
        Return Not_available(0.0)
    End Function

    Public Overridable Function GetActualSpeed(Optional ByVal nProcess As Integer = 1) As Double
        Return Not_available(0.0)
    End Function

    Public Overridable Function PutFile(ByRef szPathFile As String, ByVal szTargetPath As String, ByRef nErrClass As UInt32, ByRef nErrNum As UInt32, ByRef FileSize As Integer) As Integer
        ' The ByRef error codes and FileSize are left as the caller passed them; only ErrMsg tells
        ' why.
        Return Not_available(0)
    End Function

    Public Overridable Function ReadDisMsg(Optional ByVal nProcess As Integer = 1, Optional ByVal nMac As Integer = 1) As String
        Return Not_available("")
    End Function

    Public Overridable Function ReadPPLines(ByVal nProcess As Integer, ByRef EightLines() As String, ByRef nErrClass As UInt32, ByRef nErrNum As UInt32) As Boolean
        ' EightLines and the ByRef error codes are not touched.
        Return Not_available(False)
    End Function

End Class
