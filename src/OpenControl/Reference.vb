' Defines the XML vocabulary and asynchronous completion-handler signatures for a client of a web
' service whose types live in the urn:OPENcontrol namespace. The enums in OpenControl bind each
' .NET member to a hyphenated token through XmlEnumAttribute, so XmlSerializer reads and writes
' those tokens rather than the member names, while each member's Integer value comes from its
' position, counting from zero. The delegates in WebReference each fix the handler shape for one
' operation's completion event: an Object sender plus an event-args type specific to that
' operation. Nothing here holds state or imposes an order of calls; these declarations matter only
' when values are serialized or an event of the matching type is raised. Option Strict On makes
' Integer-to-enum and enum-to-enum conversions explicit, while enum-to-Integer stays implicit
' because it widens.
Option Strict On
Option Explicit On


Namespace OpenControl
    
    ''' <summary>
    ''' On the wire the type is named PROC-DOUBLE-VAR-TYPE in the urn:OPENcontrol namespace, and
    ''' each value is written as its XmlEnum string, never as PROCDOUBLEVARTYPE or the member name.
    ''' The 13 members take the values 0 through 12 in declaration order. Inserting or reordering
    ''' members therefore shifts every later number, which matters wherever values are cast to
    ''' Integer or stored as numbers.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:OPENcontrol", TypeName:="PROC-DOUBLE-VAR-TYPE")>  _
    Public Enum PROCDOUBLEVARTYPE
        
        ''' <summary>
        ''' As the first member this is value 0, the default of any unassigned variable of this
        ''' type. A non-nullable field that is never set therefore serializes as PROC-DOUBLE-VAR-URP
        ''' rather than being left out.
        ''' </summary>
        <System.Xml.Serialization.XmlEnumAttribute("PROC-DOUBLE-VAR-URP")>  _
        PROCDOUBLEVARURP
        
        ''' <summary>
        ''' The token and the member name differ by the hyphens, so ToString returns
        ''' PROCDOUBLEVARDWT. Enum.Parse on the token PROC-DOUBLE-VAR-DWT fails, so code that logs
        ''' or parses these values outside XmlSerializer has to map through the attribute text.
        ''' </summary>
        <System.Xml.Serialization.XmlEnumAttribute("PROC-DOUBLE-VAR-DWT")>  _
        PROCDOUBLEVARDWT
        
        ''' <summary>
        ''' XmlSerializer matches tokens exactly. An incoming PROC-DOUBLE-VAR-JOG becomes this
        ''' member, but proc-double-var-jog, or any token missing from this list, makes Deserialize
        ''' throw InvalidOperationException.
        ''' </summary>
        <System.Xml.Serialization.XmlEnumAttribute("PROC-DOUBLE-VAR-JOG")>  _
        PROCDOUBLEVARJOG
        
        <System.Xml.Serialization.XmlEnumAttribute("PROC-DOUBLE-VAR-MDA")>  _
        PROCDOUBLEVARMDA
        
        <System.Xml.Serialization.XmlEnumAttribute("PROC-DOUBLE-VAR-MSA")>  _
        PROCDOUBLEVARMSA
        
        <System.Xml.Serialization.XmlEnumAttribute("PROC-DOUBLE-VAR-SSL")>  _
        PROCDOUBLEVARSSL
        
        <System.Xml.Serialization.XmlEnumAttribute("PROC-DOUBLE-VAR-VEF")>  _
        PROCDOUBLEVARVEF
        
        <System.Xml.Serialization.XmlEnumAttribute("PROC-DOUBLE-VAR-UPO")>  _
        PROCDOUBLEVARUPO
        
        <System.Xml.Serialization.XmlEnumAttribute("PROC-DOUBLE-VAR-UPA")>  _
        PROCDOUBLEVARUPA
        
        <System.Xml.Serialization.XmlEnumAttribute("PROC-DOUBLE-VAR-CET")>  _
        PROCDOUBLEVARCET
        
        <System.Xml.Serialization.XmlEnumAttribute("PROC-DOUBLE-VAR-FCT")>  _
        PROCDOUBLEVARFCT
        
        ''' <summary>
        ''' MBRLEN and MBRTHR are the only suffixes longer than three letters, and they keep the
        ''' same PROC-DOUBLE-VAR- prefix. The tokens are distinct strings, so neither one is read as
        ''' the other or as the MBR member of the word enum.
        ''' </summary>
        <System.Xml.Serialization.XmlEnumAttribute("PROC-DOUBLE-VAR-MBRLEN")>  _
        PROCDOUBLEVARMBRLEN
        
        ''' <summary>
        ''' Last member, value 12. CType(13, PROCDOUBLEVARTYPE) compiles and runs, but that number
        ''' has no token, so XmlSerializer throws when asked to write it.
        ''' </summary>
        <System.Xml.Serialization.XmlEnumAttribute("PROC-DOUBLE-VAR-MBRTHR")>  _
        PROCDOUBLEVARMBRTHR
    End Enum
    
    ''' <summary>
    ''' Uses the same scheme as the double-valued enum, with schema type PROC-WORD-VAR-TYPE and 17
    ''' members valued 0 through 16. Both enums are Integer underneath but are distinct types, so
    ''' Option Strict rejects passing one where the other is expected. An explicit CType between
    ''' them maps by number, not by suffix: CType(PROCWORDVARTYPE.PROCWORDVARTRP, PROCDOUBLEVARTYPE)
    ''' gives value 4, PROCDOUBLEVARMSA.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:OPENcontrol", TypeName:="PROC-WORD-VAR-TYPE")>  _
    Public Enum PROCWORDVARTYPE
        
        ''' <summary>
        ''' Value 0 and so the default for an unassigned PROCWORDVARTYPE. The RCM suffix also
        ''' appears in RCMTOMODE and in the GetVarRCM completion delegate, but nothing in these
        ''' declarations links them by type.
        ''' </summary>
        <System.Xml.Serialization.XmlEnumAttribute("PROC-WORD-VAR-RCM")>  _
        PROCWORDVARRCM
        
        <System.Xml.Serialization.XmlEnumAttribute("PROC-WORD-VAR-ARM")>  _
        PROCWORDVARARM
        
        <System.Xml.Serialization.XmlEnumAttribute("PROC-WORD-VAR-DPS")>  _
        PROCWORDVARDPS
        
        <System.Xml.Serialization.XmlEnumAttribute("PROC-WORD-VAR-RAP")>  _
        PROCWORDVARRAP
        
        <System.Xml.Serialization.XmlEnumAttribute("PROC-WORD-VAR-TRP")>  _
        PROCWORDVARTRP
        
        <System.Xml.Serialization.XmlEnumAttribute("PROC-WORD-VAR-VFF")>  _
        PROCWORDVARVFF
        
        <System.Xml.Serialization.XmlEnumAttribute("PROC-WORD-VAR-UVR")>  _
        PROCWORDVARUVR
        
        <System.Xml.Serialization.XmlEnumAttribute("PROC-WORD-VAR-DLA")>  _
        PROCWORDVARDLA
        
        ''' <summary>
        ''' PROC-WORD-VAR-MBR and PROC-WORD-VAR-MBA share letters with MBRLEN and MBRTHR in the
        ''' double enum. Each enum resolves only its own tokens, so a token from one list is
        ''' rejected when it is read as the other type.
        ''' </summary>
        <System.Xml.Serialization.XmlEnumAttribute("PROC-WORD-VAR-MBR")>  _
        PROCWORDVARMBR
        
        <System.Xml.Serialization.XmlEnumAttribute("PROC-WORD-VAR-URL")>  _
        PROCWORDVARURL
        
        <System.Xml.Serialization.XmlEnumAttribute("PROC-WORD-VAR-DSB")>  _
        PROCWORDVARDSB
        
        <System.Xml.Serialization.XmlEnumAttribute("PROC-WORD-VAR-USO")>  _
        PROCWORDVARUSO
        
        ''' <summary>
        ''' The value is 12, counting RCM as 0. Like every member here it is only a selector token;
        ''' nothing in the enum carries an error code or message.
        ''' </summary>
        <System.Xml.Serialization.XmlEnumAttribute("PROC-WORD-VAR-ERR")>  _
        PROCWORDVARERR
        
        <System.Xml.Serialization.XmlEnumAttribute("PROC-WORD-VAR-HMP")>  _
        PROCWORDVARHMP
        
        <System.Xml.Serialization.XmlEnumAttribute("PROC-WORD-VAR-UAS")>  _
        PROCWORDVARUAS
        
        <System.Xml.Serialization.XmlEnumAttribute("PROC-WORD-VAR-MBA")>  _
        PROCWORDVARMBA
        
        ''' <summary>
        ''' Last member, value 16, so the valid range for this type is 0 (RCM) through 16 (REM).
        ''' Numbers outside that range have no token and cannot be serialized.
        ''' </summary>
        <System.Xml.Serialization.XmlEnumAttribute("PROC-WORD-VAR-REM")>  _
        PROCWORDVARREM
    End Enum
    
    ''' <summary>
    ''' Two-member enum: RCMTOTO is 0 and RCMTONEXT is 1. Unlike a Boolean it travels as one of the
    ''' two tokens RCM-TO-TO or RCM-TO-NEXT. Appending a third member after these two would leave
    ''' both existing tokens and numbers unchanged.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:OPENcontrol", TypeName:="RCM-TO-MODE")>  _
    Public Enum RCMTOMODE
        
        ''' <summary>
        ''' Value 0, so an RCMTOMODE variable or field that is never assigned holds this member and
        ''' serializes as RCM-TO-TO.
        ''' </summary>
        <System.Xml.Serialization.XmlEnumAttribute("RCM-TO-TO")>  _
        RCMTOTO
        
        ''' <summary>
        ''' Value 1. Converting the Integer 1 to this type under Option Strict needs CType, and any
        ''' other Integer converted the same way has no token.
        ''' </summary>
        <System.Xml.Serialization.XmlEnumAttribute("RCM-TO-NEXT")>  _
        RCMTONEXT
    End Enum
    
    ''' <summary>
    ''' Six levels, valued 0 (ADMIN) through 5 (USER-SERVICE) in listing order. The enum encodes no
    ''' ranking, so comparing two levels with &lt; or &gt; only compares their positions in this
    ''' list. Any notion of which level outranks another has to come from elsewhere.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:OPENcontrol", TypeName:="SECURITY-LEVEL")>  _
    Public Enum SECURITYLEVEL
        
        ''' <summary>
        ''' Value 0, so an unassigned SECURITYLEVEL variable or non-nullable field holds ADMIN and
        ''' serializes as SECURITY-LEVEL-ADMIN.
        ''' </summary>
        <System.Xml.Serialization.XmlEnumAttribute("SECURITY-LEVEL-ADMIN")>  _
        SECURITYLEVELADMIN
        
        <System.Xml.Serialization.XmlEnumAttribute("SECURITY-LEVEL-SERVICE")>  _
        SECURITYLEVELSERVICE
        
        ''' <summary>
        ''' The list runs ADMIN, SERVICE, OEM-ADMIN (2), OEM-SERVICE (3), USER-ADMIN (4),
        ''' USER-SERVICE (5). Within each prefix group the ADMIN member comes before the SERVICE
        ''' member, so a member inserted mid-list renumbers every later level.
        ''' </summary>
        <System.Xml.Serialization.XmlEnumAttribute("SECURITY-LEVEL-OEM-ADMIN")>  _
        SECURITYLEVELOEMADMIN
        
        <System.Xml.Serialization.XmlEnumAttribute("SECURITY-LEVEL-OEM-SERVICE")>  _
        SECURITYLEVELOEMSERVICE
        
        <System.Xml.Serialization.XmlEnumAttribute("SECURITY-LEVEL-USER-ADMIN")>  _
        SECURITYLEVELUSERADMIN
        
        <System.Xml.Serialization.XmlEnumAttribute("SECURITY-LEVEL-USER-SERVICE")>  _
        SECURITYLEVELUSERSERVICE
    End Enum
    
    ''' <summary>
    ''' Four table kinds, from 0 (Tools) through 3 (User). These tokens are mixed case with a
    ''' Tab-Type- prefix, unlike the upper-case tokens of the other enums. Matching is still
    ''' case-sensitive, so TAB-TYPE-TOOLS is not accepted for TabTypeTools.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3056.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:OPENcontrol", TypeName:="TABLE-TYPE-II")>  _
    Public Enum TABLETYPEII
        
        ''' <summary>
        ''' Value 0 and the default table kind. The member name here equals the token without its
        ''' hyphens, so ToString gives TabTypeTools for the token Tab-Type-Tools.
        ''' </summary>
        <System.Xml.Serialization.XmlEnumAttribute("Tab-Type-Tools")>  _
        TabTypeTools
        
        <System.Xml.Serialization.XmlEnumAttribute("Tab-Type-Offsets")>  _
        TabTypeOffsets
        
        <System.Xml.Serialization.XmlEnumAttribute("Tab-Type-Origins")>  _
        TabTypeOrigins
        
        ''' <summary>
        ''' Value 3, the last member. The TabRecordII and LockTableII delegates below share the II
        ''' suffix with this type name, but none of their signatures uses TABLETYPEII.
        ''' </summary>
        <System.Xml.Serialization.XmlEnumAttribute("Tab-Type-User")>  _
        TabTypeUser
    End Enum
    
End Namespace

Namespace WebReference
    
    ''' <summary>
    ''' Handler shape for the GetFile completion event. The sender is typed only as Object, so a
    ''' handler must cast it explicitly under Option Strict before using any of its members, and the
    ''' second parameter carries the outcome of that one call. Every delegate below repeats this
    ''' two-parameter Sub shape with its own args type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetFileCompletedEventHandler(ByVal sender As Object, ByVal e As GetFileCompletedEventArgs)
    
    ''' <summary>
    ''' GetProcVarWord and GetProcVarDouble are separate operations with separate args types. A
    ''' method written for one cannot be attached with AddressOf to the other's event unless its
    ''' second parameter is a type both args types widen to.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetProcVarWordCompletedEventHandler(ByVal sender As Object, ByVal e As GetProcVarWordCompletedEventArgs)
    
    ''' <summary>
    ''' Tool, offset, origin, user, magazine and pocket table records each complete through their
    ''' own TabRecordII delegate. The first four names parallel the TABLETYPEII members, but no enum
    ''' value chooses among these delegates.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetToolTabRecordIICompletedEventHandler(ByVal sender As Object, ByVal e As GetToolTabRecordIICompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetOffsetTabRecordIICompletedEventHandler(ByVal sender As Object, ByVal e As GetOffsetTabRecordIICompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetMarkerInfoCompletedEventHandler(ByVal sender As Object, ByVal e As GetMarkerInfoCompletedEventArgs)
    
    ''' <summary>
    ''' GetPartProgramLines and GetPartProgramLinesEx complete through different delegates and args
    ''' types. Moving a caller from one operation to the other therefore also means changing its
    ''' handler's second parameter.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetPartProgramLinesCompletedEventHandler(ByVal sender As Object, ByVal e As GetPartProgramLinesCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetPartProgramLinesExCompletedEventHandler(ByVal sender As Object, ByVal e As GetPartProgramLinesExCompletedEventArgs)
    
    ''' <summary>
    ''' CheckHistory completes independently of every other operation here. Its handler receives
    ''' only the sender and its own args, with no shared context from other completions.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub CheckHistoryCompletedEventHandler(ByVal sender As Object, ByVal e As CheckHistoryCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetServoParCompletedEventHandler(ByVal sender As Object, ByVal e As GetServoParCompletedEventArgs)
    
    ''' <summary>
    ''' BootShutDown, and BootMode, BootPhaseEnquiry and BootReboot further down, are independent
    ''' delegates. These declarations neither order those calls nor share state between their
    ''' events.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub BootShutDownCompletedEventHandler(ByVal sender As Object, ByVal e As BootShutDownCompletedEventArgs)
    
    ''' <summary>
    ''' Ese and EseEx, like Exe just below, each get a distinct args type. A handler that should
    ''' react to all three needs three separate attachments.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub EseCompletedEventHandler(ByVal sender As Object, ByVal e As EseCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub EseExCompletedEventHandler(ByVal sender As Object, ByVal e As EseExCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub ExeCompletedEventHandler(ByVal sender As Object, ByVal e As ExeCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetOriginTabRecordIICompletedEventHandler(ByVal sender As Object, ByVal e As GetOriginTabRecordIICompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetProcInInputCompletedEventHandler(ByVal sender As Object, ByVal e As GetProcInInputCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetProcessConfNumCompletedEventHandler(ByVal sender As Object, ByVal e As GetProcessConfNumCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetProcessStatusCompletedEventHandler(ByVal sender As Object, ByVal e As GetProcessStatusCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetToolNamesCompletedEventHandler(ByVal sender As Object, ByVal e As GetToolNamesCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetUserTabRecordIICompletedEventHandler(ByVal sender As Object, ByVal e As GetUserTabRecordIICompletedEventArgs)
    
    ''' <summary>
    ''' GetNcInfo2 is declared here and GetNcInfo1 much later. Declaration order in this namespace
    ''' has no effect, because each delegate is referenced by its name.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetNcInfo2CompletedEventHandler(ByVal sender As Object, ByVal e As GetNcInfo2CompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetCodeNumberCompletedEventHandler(ByVal sender As Object, ByVal e As GetCodeNumberCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetProcVarDoubleCompletedEventHandler(ByVal sender As Object, ByVal e As GetProcVarDoubleCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetAxOriginNumCompletedEventHandler(ByVal sender As Object, ByVal e As GetAxOriginNumCompletedEventArgs)
    
    ''' <summary>
    ''' The 3 in GetAxesInfo3 is part of the operation name, as with GetNcInfo1 and GetNcInfo2. The
    ''' delegate itself takes no count or index.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetAxesInfo3CompletedEventHandler(ByVal sender As Object, ByVal e As GetAxesInfo3CompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetAxesPositionCompletedEventHandler(ByVal sender As Object, ByVal e As GetAxesPositionCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetDriveBasicInfoCompletedEventHandler(ByVal sender As Object, ByVal e As GetDriveBasicInfoCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetBinaryFileCompletedEventHandler(ByVal sender As Object, ByVal e As GetBinaryFileCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub ManagePartProgramCompletedEventHandler(ByVal sender As Object, ByVal e As ManagePartProgramCompletedEventArgs)
    
    ''' <summary>
    ''' GetCNCRegKey, GetHWKey and GenerateUserKey complete through three unrelated delegate types.
    ''' Each result arrives only inside its own args object, and these signatures carry no key value
    ''' themselves.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetCNCRegKeyCompletedEventHandler(ByVal sender As Object, ByVal e As GetCNCRegKeyCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetHWKeyCompletedEventHandler(ByVal sender As Object, ByVal e As GetHWKeyCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GenerateUserKeyCompletedEventHandler(ByVal sender As Object, ByVal e As GenerateUserKeyCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetExpireDataCompletedEventHandler(ByVal sender As Object, ByVal e As GetExpireDataCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetActiveAmpCompletedEventHandler(ByVal sender As Object, ByVal e As GetActiveAmpCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetActivePartProgramCompletedEventHandler(ByVal sender As Object, ByVal e As GetActivePartProgramCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetActivePartProgramFullPathCompletedEventHandler(ByVal sender As Object, ByVal e As GetActivePartProgramFullPathCompletedEventArgs)
    
    ''' <summary>
    ''' GetSecurityData, LogFSSetSecurityLevel and LogFSGetSecurityLevel complete separately. None
    ''' of these delegate signatures mentions the SECURITYLEVEL enum.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetSecurityDataCompletedEventHandler(ByVal sender As Object, ByVal e As GetSecurityDataCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetSerialNumberCompletedEventHandler(ByVal sender As Object, ByVal e As GetSerialNumberCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub BootModeCompletedEventHandler(ByVal sender As Object, ByVal e As BootModeCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub BootPhaseEnquiryCompletedEventHandler(ByVal sender As Object, ByVal e As BootPhaseEnquiryCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub BootRebootCompletedEventHandler(ByVal sender As Object, ByVal e As BootRebootCompletedEventArgs)
    
    ''' <summary>
    ''' GetSysTick and GetDateTime are separate operations. Their completions can arrive as distinct
    ''' events, so a handler that needs both values must combine them itself.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetSysTickCompletedEventHandler(ByVal sender As Object, ByVal e As GetSysTickCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetDateTimeCompletedEventHandler(ByVal sender As Object, ByVal e As GetDateTimeCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetMCodeCompletedEventHandler(ByVal sender As Object, ByVal e As GetMCodeCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetOptionsCompletedEventHandler(ByVal sender As Object, ByVal e As GetOptionsCompletedEventArgs)
    
    ''' <summary>
    ''' GetPTechSizes and LoadPTech share a name stem but not an args type, so one handler method
    ''' cannot serve both unless its parameter widens from both.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetPTechSizesCompletedEventHandler(ByVal sender As Object, ByVal e As GetPTechSizesCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub LoadPTechCompletedEventHandler(ByVal sender As Object, ByVal e As LoadPTechCompletedEventArgs)
    
    ''' <summary>
    ''' LoadTableFromFile and LockTableII complete independently. Any lock-before-load rule is not
    ''' expressed in these types.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub LoadTableFromFileCompletedEventHandler(ByVal sender As Object, ByVal e As LoadTableFromFileCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub LockTableIICompletedEventHandler(ByVal sender As Object, ByVal e As LockTableIICompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetVarCYCTIMECompletedEventHandler(ByVal sender As Object, ByVal e As GetVarCYCTIMECompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetVarJOGCompletedEventHandler(ByVal sender As Object, ByVal e As GetVarJOGCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetVarRCMCompletedEventHandler(ByVal sender As Object, ByVal e As GetVarRCMCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub AxesRefCompletedEventHandler(ByVal sender As Object, ByVal e As AxesRefCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub HoldCompletedEventHandler(ByVal sender As Object, ByVal e As HoldCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub CycleCompletedEventHandler(ByVal sender As Object, ByVal e As CycleCompletedEventArgs)
    
    ''' <summary>
    ''' DncInit, DncData, DncEof and DncStop each have their own completion delegate. No sequence
    ''' among them is expressed in the event types, so each handler sees only its own call's args.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub DncDataCompletedEventHandler(ByVal sender As Object, ByVal e As DncDataCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub DncEofCompletedEventHandler(ByVal sender As Object, ByVal e As DncEofCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub DncInitCompletedEventHandler(ByVal sender As Object, ByVal e As DncInitCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub DncStopCompletedEventHandler(ByVal sender As Object, ByVal e As DncStopCompletedEventArgs)
    
    ''' <summary>
    ''' MagConfigurePockets is grouped with the magazine and pocket record completions that follow,
    ''' but each completion still uses its own delegate and args class.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub MagConfigurePocketsCompletedEventHandler(ByVal sender As Object, ByVal e As MagConfigurePocketsCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetMagazineTabRecordIICompletedEventHandler(ByVal sender As Object, ByVal e As GetMagazineTabRecordIICompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetPocketTabRecordIICompletedEventHandler(ByVal sender As Object, ByVal e As GetPocketTabRecordIICompletedEventArgs)
    
    ''' <summary>
    ''' The LogFS delegates from here through LogFSLongFileNames each serve one operation. Steps
    ''' such as FindFirst, FindNext and FindClose, or OpenFile, ReadRecord, WriteRecord and
    ''' CloseFile, are separate events. A value that one step needs from another therefore has to be
    ''' carried across by handler code.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub LogFSFindFirstCompletedEventHandler(ByVal sender As Object, ByVal e As LogFSFindFirstCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub LogFSAddDriveCompletedEventHandler(ByVal sender As Object, ByVal e As LogFSAddDriveCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub LogFSRemoveDriveCompletedEventHandler(ByVal sender As Object, ByVal e As LogFSRemoveDriveCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub LogFSReloadDriveListCompletedEventHandler(ByVal sender As Object, ByVal e As LogFSReloadDriveListCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub LogFSGetNumDriveCompletedEventHandler(ByVal sender As Object, ByVal e As LogFSGetNumDriveCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub LogFSGetHiddenDriveListCompletedEventHandler(ByVal sender As Object, ByVal e As LogFSGetHiddenDriveListCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub LogFSGetDriveListCompletedEventHandler(ByVal sender As Object, ByVal e As LogFSGetDriveListCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub LogFSGetDrivePathCompletedEventHandler(ByVal sender As Object, ByVal e As LogFSGetDrivePathCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub LogFSGetInfoCompletedEventHandler(ByVal sender As Object, ByVal e As LogFSGetInfoCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub LogFSReadRecordCompletedEventHandler(ByVal sender As Object, ByVal e As LogFSReadRecordCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub LogFSGetFileAttribCompletedEventHandler(ByVal sender As Object, ByVal e As LogFSGetFileAttribCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub LogFSGetFileSizeCompletedEventHandler(ByVal sender As Object, ByVal e As LogFSGetFileSizeCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub LogFSChangeFileAttribCompletedEventHandler(ByVal sender As Object, ByVal e As LogFSChangeFileAttribCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub LogFSWriteRecordCompletedEventHandler(ByVal sender As Object, ByVal e As LogFSWriteRecordCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub LogFSRenameCompletedEventHandler(ByVal sender As Object, ByVal e As LogFSRenameCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub LogFSCopyFileCompletedEventHandler(ByVal sender As Object, ByVal e As LogFSCopyFileCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub LogFSCreateDirCompletedEventHandler(ByVal sender As Object, ByVal e As LogFSCreateDirCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub LogFSRemoveDirCompletedEventHandler(ByVal sender As Object, ByVal e As LogFSRemoveDirCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub LogFSFindCloseCompletedEventHandler(ByVal sender As Object, ByVal e As LogFSFindCloseCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub LogFSSetFileAttribCompletedEventHandler(ByVal sender As Object, ByVal e As LogFSSetFileAttribCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub LogFSOpenFileCompletedEventHandler(ByVal sender As Object, ByVal e As LogFSOpenFileCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub LogFSCloseFileCompletedEventHandler(ByVal sender As Object, ByVal e As LogFSCloseFileCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub LogFSCreateFileCompletedEventHandler(ByVal sender As Object, ByVal e As LogFSCreateFileCompletedEventArgs)
    
    ''' <summary>
    ''' LogFSFindNext is declared apart from LogFSFindFirst and LogFSFindClose. Placement in this
    ''' list says nothing about the order of the underlying calls.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub LogFSFindNextCompletedEventHandler(ByVal sender As Object, ByVal e As LogFSFindNextCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub LogFSRemoveFileCompletedEventHandler(ByVal sender As Object, ByVal e As LogFSRemoveFileCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub LogFSSetSecurityLevelCompletedEventHandler(ByVal sender As Object, ByVal e As LogFSSetSecurityLevelCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub LogFSGetSecurityLevelCompletedEventHandler(ByVal sender As Object, ByVal e As LogFSGetSecurityLevelCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub LogFSLongFileNamesCompletedEventHandler(ByVal sender As Object, ByVal e As LogFSLongFileNamesCompletedEventArgs)
    
    ''' <summary>
    ''' MonOpenChannel through MonStopSampling form the Mon-prefixed group. Opening and closing the
    ''' channel, managing variables and starting or stopping sampling each complete as an unrelated
    ''' event type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub MonOpenChannelCompletedEventHandler(ByVal sender As Object, ByVal e As MonOpenChannelCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub MonCloseChannelCompletedEventHandler(ByVal sender As Object, ByVal e As MonCloseChannelCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub MonGetVariableCompletedEventHandler(ByVal sender As Object, ByVal e As MonGetVariableCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub MonAddVariableCompletedEventHandler(ByVal sender As Object, ByVal e As MonAddVariableCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub MonDeleteVariableCompletedEventHandler(ByVal sender As Object, ByVal e As MonDeleteVariableCompletedEventArgs)
    
    ''' <summary>
    ''' MonGetVariableS differs from MonGetVariable only by the trailing S, yet it has its own args
    ''' type. Attaching a MonGetVariable handler to it is rejected unless its args type converts by
    ''' widening.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub MonGetVariableSCompletedEventHandler(ByVal sender As Object, ByVal e As MonGetVariableSCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub MonGetMovCompletedEventHandler(ByVal sender As Object, ByVal e As MonGetMovCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub MonGetDryRunCompletedEventHandler(ByVal sender As Object, ByVal e As MonGetDryRunCompletedEventArgs)
    
    ''' <summary>
    ''' MonStartSampling and MonStopSampling complete through different delegates. A handler for one
    ''' is never invoked for the other.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub MonStartSamplingCompletedEventHandler(ByVal sender As Object, ByVal e As MonStartSamplingCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub MonStopSamplingCompletedEventHandler(ByVal sender As Object, ByVal e As MonStopSamplingCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetNcInfo1CompletedEventHandler(ByVal sender As Object, ByVal e As GetNcInfo1CompletedEventArgs)
    
    ''' <summary>
    ''' GetSelectedProcess completes separately from GetProcessStatus and GetProcessConfNum. Each of
    ''' the three results reaches handlers only through its own args type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetSelectedProcessCompletedEventHandler(ByVal sender As Object, ByVal e As GetSelectedProcessCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetAvailableCustomEventsCompletedEventHandler(ByVal sender As Object, ByVal e As GetAvailableCustomEventsCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetBlkNumCompletedEventHandler(ByVal sender As Object, ByVal e As GetBlkNumCompletedEventArgs)
    
    ''' <summary>
    ''' GetRemainingTime follows the same two-parameter shape. A handler that receives it gets one
    ''' completed call's args, not a stream of updates.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetRemainingTimeCompletedEventHandler(ByVal sender As Object, ByVal e As GetRemainingTimeCompletedEventArgs)
    
    ''' <summary>
    ''' GetGCode closes the list next to GetMCode declared earlier. Like every delegate in this
    ''' namespace it is a Sub, so a handler can report back only through side effects such as
    ''' updating fields or raising its own events.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
    Public Delegate Sub GetGCodeCompletedEventHandler(ByVal sender As Object, ByVal e As GetGCodeCompletedEventArgs)
    
End Namespace
