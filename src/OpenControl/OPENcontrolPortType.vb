Imports System.ServiceModel
Imports System.Threading
Imports System.Xml.Serialization

Namespace OpenControl

    ''' <summary>
    ''' The operations of the controller's OPENcontrol web service that Open_Series calls.
    ''' </summary>
    <ServiceContract([Namespace]:="urn:OPENcontrol", ConfigurationName:="OpenControl.OPENcontrolPortType")>
    Public Interface OPENcontrolPortType
        ''' <summary>
        ''' Each operation is marked XmlSerializerFormat, so requests and replies go through
        ''' XmlSerializer. The XmlType namespaces and XmlArrayItem names below fix the elements sent
        ''' and expected. Each operation takes the request class of its own name and returns the
        ''' class with an R suffix.
        ''' </summary>
        <OperationContract(), XmlSerializerFormat()> Function BootPhaseEnquiry(ByVal request As BootPhaseEnquiry) As BootPhaseEnquiryR
        <OperationContract(), XmlSerializerFormat()> Function ReadVarWord(ByVal request As ReadVarWord) As ReadVarWordR
        ''' <summary>
        ''' Word and double writes carry their values as an array. WriteVarWordBit carries a single
        ''' bit index and value with no array.
        ''' </summary>
        <OperationContract(), XmlSerializerFormat()> Function WriteVarWord(ByVal request As WriteVarWord) As WriteVarWordR
        <OperationContract(), XmlSerializerFormat()> Function WriteVarWordBit(ByVal request As WriteVarWordBit) As WriteVarWordBitR
        <OperationContract(), XmlSerializerFormat()> Function ReadVarDouble(ByVal request As ReadVarDouble) As ReadVarDoubleR
        <OperationContract(), XmlSerializerFormat()> Function WriteVarDouble(ByVal request As WriteVarDouble) As WriteVarDoubleR
        <OperationContract(), XmlSerializerFormat()> Function ReadVarText(ByVal request As ReadVarText) As ReadVarTextR
        <OperationContract(), XmlSerializerFormat()> Function WriteVarText(ByVal request As WriteVarText) As WriteVarTextR
        ''' <summary>
        ''' A single GetNcInfo1 reply carries the whole NCINFO1 block.
        ''' </summary>
        <OperationContract(), XmlSerializerFormat()> Function GetNcInfo1(ByVal request As GetNcInfo1) As GetNcInfo1R
        <OperationContract(), XmlSerializerFormat()> Function GetOffsetTabRecordII(ByVal request As GetOffsetTabRecordII) As GetOffsetTabRecordIIR
        <OperationContract(), XmlSerializerFormat()> Function PutFile(ByVal request As PutFile) As PutFileR
        <OperationContract(), XmlSerializerFormat()> Function ReadPartProgramMsg(ByVal request As ReadPartProgramMsg) As ReadPartProgramMsgR
        <OperationContract(), XmlSerializerFormat()> Function GetPartProgramLines(ByVal request As GetPartProgramLines) As GetPartProgramLinesR
        <OperationContract(), XmlSerializerFormat()> Function SetProcessMode(ByVal request As SetProcessMode) As SetProcessModeR
        <OperationContract(), XmlSerializerFormat()> Function SelectPartProgramFromDrive(ByVal request As SelectPartProgramFromDrive) As SelectPartProgramFromDriveR
        <OperationContract(), XmlSerializerFormat()> Function GetActivePartProgram(ByVal request As GetActivePartProgram) As GetActivePartProgramR
    End Interface

    ''' <summary>
    ''' ClientBase supplies Channel, a proxy for the contract built from the endpoint configuration.
    ''' Each method here passes its request to the Channel method of the same name through
    ''' OffTheUiContext and returns the reply unchanged.
    ''' </summary>
    Public Class OPENcontrolPortTypeClient
        Inherits ClientBase(Of OPENcontrolPortType)
        Implements OPENcontrolPortType

        ''' <summary>
        ''' endpointConfigurationName must name a client endpoint in the application's configuration
        ''' whose contract is OpenControl.OPENcontrolPortType, as ConfigurationName sets.
        ''' remoteAddress replaces the address given there. Construction throws if no such endpoint
        ''' is configured.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub

        ' Under Mono a call made with the window's SynchronizationContext in place may wait for
        ' work queued on that same, blocked thread; so each call runs with none.
        Private Shared Function OffTheUiContext(Of T)(ByVal request As Func(Of T)) As T
            ' The current context is saved before it is cleared, so the Finally can put back
            ' exactly what the caller had, Nothing included.
            Dim context As SynchronizationContext = SynchronizationContext.Current
            SynchronizationContext.SetSynchronizationContext(Nothing)
            Try
                ' The call still runs synchronously on the calling thread; only the ambient
                ' context differs while it runs. request is the lambda that captured the caller's
                ' message.
                Return request()
            Finally
                ' The context is restored even when the call throws, e.g. on a fault or a timeout.
                ' The calling thread therefore never carries on without its context.
                SynchronizationContext.SetSynchronizationContext(context)
            End Try
        End Function

        ''' <summary>
        ''' Every wrapper follows this one pattern. A new operation needs its interface entry, its
        ''' request and reply classes, and a wrapper like these.
        ''' </summary>
        Public Function BootPhaseEnquiry(ByVal request As BootPhaseEnquiry) As BootPhaseEnquiryR Implements OPENcontrolPortType.BootPhaseEnquiry
            Return OffTheUiContext(Function() Channel.BootPhaseEnquiry(request))
        End Function

        ''' <summary>
        ''' No retval check happens in these wrappers. A failure the service reports through retval
        ''' reaches the caller as an ordinary reply, while transport faults arrive as exceptions.
        ''' </summary>
        Public Function ReadVarWord(ByVal request As ReadVarWord) As ReadVarWordR Implements OPENcontrolPortType.ReadVarWord
            Return OffTheUiContext(Function() Channel.ReadVarWord(request))
        End Function

        Public Function WriteVarWord(ByVal request As WriteVarWord) As WriteVarWordR Implements OPENcontrolPortType.WriteVarWord
            Return OffTheUiContext(Function() Channel.WriteVarWord(request))
        End Function

        Public Function WriteVarWordBit(ByVal request As WriteVarWordBit) As WriteVarWordBitR Implements OPENcontrolPortType.WriteVarWordBit
            Return OffTheUiContext(Function() Channel.WriteVarWordBit(request))
        End Function

        Public Function ReadVarDouble(ByVal request As ReadVarDouble) As ReadVarDoubleR Implements OPENcontrolPortType.ReadVarDouble
            Return OffTheUiContext(Function() Channel.ReadVarDouble(request))
        End Function

        Public Function WriteVarDouble(ByVal request As WriteVarDouble) As WriteVarDoubleR Implements OPENcontrolPortType.WriteVarDouble
            Return OffTheUiContext(Function() Channel.WriteVarDouble(request))
        End Function

        Public Function ReadVarText(ByVal request As ReadVarText) As ReadVarTextR Implements OPENcontrolPortType.ReadVarText
            Return OffTheUiContext(Function() Channel.ReadVarText(request))
        End Function

        Public Function WriteVarText(ByVal request As WriteVarText) As WriteVarTextR Implements OPENcontrolPortType.WriteVarText
            Return OffTheUiContext(Function() Channel.WriteVarText(request))
        End Function

        Public Function GetNcInfo1(ByVal request As GetNcInfo1) As GetNcInfo1R Implements OPENcontrolPortType.GetNcInfo1
            Return OffTheUiContext(Function() Channel.GetNcInfo1(request))
        End Function

        Public Function GetOffsetTabRecordII(ByVal request As GetOffsetTabRecordII) As GetOffsetTabRecordIIR Implements OPENcontrolPortType.GetOffsetTabRecordII
            Return OffTheUiContext(Function() Channel.GetOffsetTabRecordII(request))
        End Function

        ''' <summary>
        ''' This client does no encoding or length check of its own on the file it sends.
        ''' </summary>
        Public Function PutFile(ByVal request As PutFile) As PutFileR Implements OPENcontrolPortType.PutFile
            Return OffTheUiContext(Function() Channel.PutFile(request))
        End Function

        Public Function ReadPartProgramMsg(ByVal request As ReadPartProgramMsg) As ReadPartProgramMsgR Implements OPENcontrolPortType.ReadPartProgramMsg
            Return OffTheUiContext(Function() Channel.ReadPartProgramMsg(request))
        End Function

        Public Function GetPartProgramLines(ByVal request As GetPartProgramLines) As GetPartProgramLinesR Implements OPENcontrolPortType.GetPartProgramLines
            Return OffTheUiContext(Function() Channel.GetPartProgramLines(request))
        End Function

        Public Function SetProcessMode(ByVal request As SetProcessMode) As SetProcessModeR Implements OPENcontrolPortType.SetProcessMode
            Return OffTheUiContext(Function() Channel.SetProcessMode(request))
        End Function

        Public Function SelectPartProgramFromDrive(ByVal request As SelectPartProgramFromDrive) As SelectPartProgramFromDriveR Implements OPENcontrolPortType.SelectPartProgramFromDrive
            Return OffTheUiContext(Function() Channel.SelectPartProgramFromDrive(request))
        End Function

        Public Function GetActivePartProgram(ByVal request As GetActivePartProgram) As GetActivePartProgramR Implements OPENcontrolPortType.GetActivePartProgram
            Return OffTheUiContext(Function() Channel.GetActivePartProgram(request))
        End Function
    End Class

    ' ------------------------------------------------------------------------------------------
    ' Requests, with the members that Open_Series sets.
    ' ------------------------------------------------------------------------------------------
    <XmlType([Namespace]:="urn:OPENcontrol")> Public Class ReadVarWord
        ''' <summary>
        ''' Each request class keeps its implicit parameterless constructor and public read-write
        ''' properties, as XmlSerializer needs. A property left unset is still sent, as 0.
        ''' </summary>
        Public Property Code As UShort
        Public Property Index As UShort
        Public Property NumVar As UShort
        Public Property Process As UShort
    End Class

    <XmlType([Namespace]:="urn:OPENcontrol")> Public Class WriteVarWord
        Public Property Code As UShort
        Public Property Index As UShort
        Public Property NumVar As UShort
        Public Property Process As UShort
        ''' <summary>
        ''' XmlArrayItem("item") writes each entry as its own item element inside Value: {5, 7}
        ''' becomes two item elements holding 5 and 7. Nothing here checks that NumVar equals the
        ''' array's length.
        ''' </summary>
        <XmlArrayItem("item")> Public Property Value As UShort()
    End Class

    <XmlType([Namespace]:="urn:OPENcontrol")> Public Class WriteVarWordBit
        Public Property Code As UShort
        Public Property Index As UShort
        Public Property Process As UShort
        ''' <summary>
        ''' BitIndex and BitValue go out as plain numbers. Nothing here limits BitIndex to the bits
        ''' of a word or BitValue to 0 and 1.
        ''' </summary>
        Public Property BitIndex As UShort
        Public Property BitValue As UShort
    End Class

    <XmlType([Namespace]:="urn:OPENcontrol")> Public Class ReadVarDouble
        Public Property Code As UShort
        Public Property Index As UShort
        Public Property NumVar As UShort
        Public Property Process As UShort
    End Class

    <XmlType([Namespace]:="urn:OPENcontrol")> Public Class WriteVarDouble
        Public Property Code As UShort
        Public Property Index As UShort
        Public Property NumVar As UShort
        Public Property Process As UShort
        ''' <summary>
        ''' Same item layout as WriteVarWord, with Double entries.
        ''' </summary>
        <XmlArrayItem("item")> Public Property Value As Double()
    End Class

    <XmlType([Namespace]:="urn:OPENcontrol")> Public Class ReadVarText
        Public Property Code As UShort
        Public Property Index As UShort
        ''' <summary>
        ''' The element names follow the property names. The read request's Size and the write
        ''' request's Len must therefore stay spelled as they are.
        ''' </summary>
        Public Property Size As UShort
        Public Property Process As UShort
    End Class

    <XmlType([Namespace]:="urn:OPENcontrol")> Public Class WriteVarText
        Public Property Code As UShort
        Public Property Index As UShort
        Public Property Len As UShort
        Public Property Process As UShort
        ''' <summary>
        ''' Text is sent as given; nothing here ties Len to Text's length.
        ''' </summary>
        Public Property Text As String
    End Class

    <XmlType([Namespace]:="urn:OPENcontrol")> Public Class GetNcInfo1
        ''' <summary>
        ''' The process field is named ProcNum in these requests and Process in the variable
        ''' requests above.
        ''' </summary>
        Public Property ProcNum As UShort
    End Class

    <XmlType([Namespace]:="urn:OPENcontrol")> Public Class GetOffsetTabRecordII
        ''' <summary>
        ''' RecordNum is a UInteger, wider than the UShort fields of the other requests.
        ''' </summary>
        Public Property RecordNum As UInteger
    End Class

    <XmlType([Namespace]:="urn:OPENcontrol")> Public Class PutFile
        Public Property PathName As String
        Public Property Data As String
        ''' <summary>
        ''' The caller sets Data and Size separately; this class derives neither from the other.
        ''' </summary>
        Public Property Size As UInteger
    End Class

    <XmlType([Namespace]:="urn:OPENcontrol")> Public Class ReadPartProgramMsg
        Public Property ProcNum As UShort
    End Class

    <XmlType([Namespace]:="urn:OPENcontrol")> Public Class GetPartProgramLines
        Public Property ProcNum As UShort
    End Class

    <XmlType([Namespace]:="urn:OPENcontrol")> Public Class SetProcessMode
        Public Property ProcNum As UShort
        Public Property Mode As UShort
    End Class

    <XmlType([Namespace]:="urn:OPENcontrol")> Public Class SelectPartProgramFromDrive
        Public Property ProcNum As UShort
        Public Property PPName As String
    End Class

    <XmlType([Namespace]:="urn:OPENcontrol")> Public Class GetActivePartProgram
        Public Property ProcNum As UShort
    End Class

    ' ------------------------------------------------------------------------------------------
    ' Replies: retval greater than 0 means success; otherwise ErrClass and ErrNum tell why.
    ' ------------------------------------------------------------------------------------------
    <XmlType([Namespace]:="urn:OPENcontrol")> Public Class Reply
        ''' <summary>
        ''' As a base class under XmlSerializer, these three fields appear in every reply, so any
        ''' reply can be checked the same way. If the retval element is missing, it stays 0 and the
        ''' reply reads as a failure.
        ''' </summary>
        Public Property retval As Integer
        Public Property ErrClass As UShort
        Public Property ErrNum As UShort
    End Class

    <XmlType([Namespace]:="urn:OPENcontrol")> Public Class BootPhaseEnquiryR
        Inherits Reply
        ''' <summary>
        ''' Phase comes back beside the common fields.
        ''' </summary>
        Public Property Phase As Integer
    End Class

    <XmlType([Namespace]:="urn:OPENcontrol")> Public Class ReadVarWordR
        Inherits Reply
        ''' <summary>
        ''' If the Value element is absent, this property is left Nothing, so indexing it before
        ''' checking retval can throw.
        ''' </summary>
        <XmlArrayItem("item")> Public Property Value As UShort()
    End Class

    <XmlType([Namespace]:="urn:OPENcontrol")> Public Class WriteVarWordR
        Inherits Reply
    End Class

    <XmlType([Namespace]:="urn:OPENcontrol")> Public Class WriteVarWordBitR
        Inherits Reply
    End Class

    <XmlType([Namespace]:="urn:OPENcontrol")> Public Class ReadVarDoubleR
        Inherits Reply
        <XmlArrayItem("item")> Public Property Value As Double()
    End Class

    <XmlType([Namespace]:="urn:OPENcontrol")> Public Class WriteVarDoubleR
        Inherits Reply
    End Class

    <XmlType([Namespace]:="urn:OPENcontrol")> Public Class ReadVarTextR
        Inherits Reply
        Public Property Text As String
    End Class

    <XmlType([Namespace]:="urn:OPENcontrol")> Public Class WriteVarTextR
        Inherits Reply
    End Class

    <XmlType([Namespace]:="urn:OPENcontrol")> Public Class GetNcInfo1R
        Inherits Reply
        ''' <summary>
        ''' GetInfo is left Nothing when its element is absent, as is every nested reply object
        ''' here.
        ''' </summary>
        Public Property GetInfo As NCINFO1
    End Class

    ''' <summary>
    ''' The property names are the element names of the block. Renaming one stops its value from
    ''' being read, and it is left at its default.
    ''' </summary>
    <XmlType([Namespace]:="urn:OPENcontrol")> Public Class NCINFO1
        Public Property actualtool As UInteger
        Public Property actualtooloff As UShort
        Public Property autojogret As Byte
        Public Property axsel As UShort
        Public Property blockretrace As Byte
        Public Property disableslashedblk As Byte
        Public Property dryrun As Byte
        Public Property feedmisunit As Byte
        ''' <summary>
        ''' feedov, manfeedov, rapidoverride, rapfeedov and speedov are separate elements, each
        ''' mapped to its own property. Nothing here relates them to one another.
        ''' </summary>
        Public Property feedov As UShort
        Public Property forcerapidfeed As Byte
        Public Property jogdir As Byte
        Public Property jogincr As UShort
        Public Property lastncerror As UInteger
        Public Property mainprogrname As String
        Public Property manfeedov As UShort
        Public Property modeselect As Byte
        Public Property numaxsel As UShort
        Public Property optionalstop As Byte
        Public Property progrfeed As Double
        Public Property progrspeed As Double
        Public Property progrtool As UInteger
        Public Property progrtooloff As UShort
        Public Property rapidfeed As Double
        Public Property rapidoverride As UShort
        Public Property rapfeedov As UShort
        Public Property realfeed As Double
        Public Property realspeed As Double
        Public Property speedov As UShort
        Public Property status As Byte
        Public Property substatus As Byte
    End Class

    <XmlType([Namespace]:="urn:OPENcontrol")> Public Class GetOffsetTabRecordIIR
        Inherits Reply
        ''' <summary>
        ''' RecordBuff holds two arrays, LenVal and DiaVal, whose OFFSETVALII entries arrive as item
        ''' elements.
        ''' </summary>
        Public Property RecordBuff As OFFSETRECORDII
    End Class

    <XmlType([Namespace]:="urn:OPENcontrol")> Public Class OFFSETRECORDII
        <XmlArrayItem("item")> Public Property LenVal As OFFSETVALII()
        <XmlArrayItem("item")> Public Property DiaVal As OFFSETVALII()
    End Class

    <XmlType([Namespace]:="urn:OPENcontrol")> Public Class OFFSETVALII
        ''' <summary>
        ''' ValOrig and ActChangeVal are kept as two separate doubles; nothing here combines them.
        ''' </summary>
        Public Property ValOrig As Double
        Public Property ActChangeVal As Double
    End Class

    <XmlType([Namespace]:="urn:OPENcontrol")> Public Class PutFileR
        Inherits Reply
    End Class

    <XmlType([Namespace]:="urn:OPENcontrol")> Public Class ReadPartProgramMsgR
        Inherits Reply
        ''' <summary>
        ''' The message comes back as one string, Nothing if absent.
        ''' </summary>
        Public Property PartProgramMsg As String
    End Class

    <XmlType([Namespace]:="urn:OPENcontrol")> Public Class GetPartProgramLinesR
        Inherits Reply
        ''' <summary>
        ''' The eight lines arrive as eight separate elements, not an array. A caller filling an
        ''' array takes PPLine1 through PPLine8 one by one, and any absent line is Nothing.
        ''' </summary>
        Public Property PPLine1 As String
        Public Property PPLine2 As String
        Public Property PPLine3 As String
        Public Property PPLine4 As String
        Public Property PPLine5 As String
        Public Property PPLine6 As String
        Public Property PPLine7 As String
        Public Property PPLine8 As String
    End Class

    <XmlType([Namespace]:="urn:OPENcontrol")> Public Class SetProcessModeR
        Inherits Reply
    End Class

    <XmlType([Namespace]:="urn:OPENcontrol")> Public Class SelectPartProgramFromDriveR
        Inherits Reply
    End Class

    <XmlType([Namespace]:="urn:OPENcontrol")> Public Class GetActivePartProgramR
        Inherits Reply
        ''' <summary>
        ''' Main is the only field beyond the common ones.
        ''' </summary>
        Public Property Main As String
    End Class

End Namespace
