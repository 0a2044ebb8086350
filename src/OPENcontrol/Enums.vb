' Defines the enumerations that carry fixed choices in XML exchanged under the urn:OPENcontrol
' namespace. Each enum is bound to a hyphenated XML type name, and each member is bound to the
' exact text that XmlSerializer writes and reads for it, so the XML text and the .NET member name
' differ. The members have explicit consecutive integers starting at zero, so the numeric value is
' fixed no matter how members are ordered or renamed. These types hold no state and call nothing;
' they only shape serialization for the code that uses them.
Imports System
Imports System.Runtime.InteropServices
Imports Microsoft.VisualBasic
Imports System.ServiceModel
Imports System.Xml.Serialization


Namespace OPENcontrol

#Region "Enums"


#Region " SECURITY-LEVEL "
''' <summary>
''' XmlSerializer reads and writes the XmlEnum text, not the number or the member name. For example,
''' SECURITYLEVELOEMADMIN goes out as "SECURITY-LEVEL-OEM-ADMIN" and has the value 2 in code. A
''' member can be renamed without changing the XML, but editing an XmlEnum string changes what goes
''' over the wire. An incoming string that matches no XmlEnum text makes deserialization fail rather
''' than fall back to a default. Because the type is also Serializable, the explicit numbers are
''' what binary serialization and integer casts see, so they must stay stable.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute(TypeName:="SECURITY-LEVEL", [Namespace]:="urn:OPENcontrol")>  _
Public Enum SECURITYLEVEL
    
    '''<remarks/>
    <System.Xml.Serialization.XmlEnumAttribute("SECURITY-LEVEL-ADMIN")>  _
    SECURITYLEVELADMIN = 0
    
    '''<remarks/>
    <System.Xml.Serialization.XmlEnumAttribute("SECURITY-LEVEL-SERVICE")>  _
    SECURITYLEVELSERVICE = 1
    
    '''<remarks/>
    <System.Xml.Serialization.XmlEnumAttribute("SECURITY-LEVEL-OEM-ADMIN")>  _
    SECURITYLEVELOEMADMIN = 2
    
    '''<remarks/>
    <System.Xml.Serialization.XmlEnumAttribute("SECURITY-LEVEL-OEM-SERVICE")>  _
    SECURITYLEVELOEMSERVICE = 3
    
    '''<remarks/>
    <System.Xml.Serialization.XmlEnumAttribute("SECURITY-LEVEL-USER-ADMIN")>  _
    SECURITYLEVELUSERADMIN = 4
    
    '''<remarks/>
    <System.Xml.Serialization.XmlEnumAttribute("SECURITY-LEVEL-USER-SERVICE")>  _
    SECURITYLEVELUSERSERVICE = 5
End Enum
#End Region

#Region " PROC-WORD-VAR-TYPE "

''' <summary>
''' Seventeen members run from 0 through 16 without gaps. That lets a caller check a cast integer by
''' range, but only while the numbering stays contiguous. A new member needs both a new number and
''' its own XmlEnum text with the same "PROC-WORD-VAR-" prefix, or it will not match the XML the
''' other side sends.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute(TypeName:="PROC-WORD-VAR-TYPE", [Namespace]:="urn:OPENcontrol")>  _
Public Enum PROCWORDVARTYPE

    '''<remarks/>
    <System.Xml.Serialization.XmlEnumAttribute("PROC-WORD-VAR-RCM")>  _
    PROCWORDVARRCM = 0

    '''<remarks/>
    <System.Xml.Serialization.XmlEnumAttribute("PROC-WORD-VAR-ARM")>  _
    PROCWORDVARARM = 1

    '''<remarks/>
    <System.Xml.Serialization.XmlEnumAttribute("PROC-WORD-VAR-DPS")>  _
    PROCWORDVARDPS = 2

    '''<remarks/>
    <System.Xml.Serialization.XmlEnumAttribute("PROC-WORD-VAR-RAP")>  _
    PROCWORDVARRAP = 3

    '''<remarks/>
    <System.Xml.Serialization.XmlEnumAttribute("PROC-WORD-VAR-TRP")>  _
    PROCWORDVARTRP = 4

    '''<remarks/>
    <System.Xml.Serialization.XmlEnumAttribute("PROC-WORD-VAR-VFF")>  _
    PROCWORDVARVFF = 5

    '''<remarks/>
    <System.Xml.Serialization.XmlEnumAttribute("PROC-WORD-VAR-UVR")>  _
    PROCWORDVARUVR = 6

    '''<remarks/>
    <System.Xml.Serialization.XmlEnumAttribute("PROC-WORD-VAR-DLA")>  _
    PROCWORDVARDLA = 7

    '''<remarks/>
    <System.Xml.Serialization.XmlEnumAttribute("PROC-WORD-VAR-MBR")>  _
    PROCWORDVARMBR = 8

    '''<remarks/>
    <System.Xml.Serialization.XmlEnumAttribute("PROC-WORD-VAR-URL")>  _
    PROCWORDVARURL = 9

    '''<remarks/>
    <System.Xml.Serialization.XmlEnumAttribute("PROC-WORD-VAR-DSB")>  _
    PROCWORDVARDSB = 10

    '''<remarks/>
    <System.Xml.Serialization.XmlEnumAttribute("PROC-WORD-VAR-USO")>  _
    PROCWORDVARUSO = 11

    '''<remarks/>
    <System.Xml.Serialization.XmlEnumAttribute("PROC-WORD-VAR-ERR")>  _
    PROCWORDVARERR = 12

    '''<remarks/>
    <System.Xml.Serialization.XmlEnumAttribute("PROC-WORD-VAR-HMP")>  _
    PROCWORDVARHMP = 13

    '''<remarks/>
    <System.Xml.Serialization.XmlEnumAttribute("PROC-WORD-VAR-UAS")>  _
    PROCWORDVARUAS = 14

    '''<remarks/>
    <System.Xml.Serialization.XmlEnumAttribute("PROC-WORD-VAR-MBA")>  _
    PROCWORDVARMBA = 15

    '''<remarks/>
    <System.Xml.Serialization.XmlEnumAttribute("PROC-WORD-VAR-REM")>  _
    PROCWORDVARREM = 16
End Enum
#End Region

#Region "RCM-TO-MODE"
''' <summary>
''' This two-value choice maps RCMTOTO to "RCM-TO-TO" with value 0 and RCMTONEXT to "RCM-TO-NEXT"
''' with value 1. A field of this type that is never assigned defaults to 0, so it serializes as
''' "RCM-TO-TO".
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute(TypeName:="RCM-TO-MODE", [Namespace]:="urn:OPENcontrol")>  _
Public Enum RCMTOMODE

    '''<remarks/>
    <System.Xml.Serialization.XmlEnumAttribute("RCM-TO-TO")>  _
    RCMTOTO = 0

    '''<remarks/>
    <System.Xml.Serialization.XmlEnumAttribute("RCM-TO-NEXT")>  _
    RCMTONEXT = 1
End Enum
#End Region

#Region " TABLE-TYPE-II "
''' <summary>
''' These XML strings are mixed case, such as "Tab-Type-Tools", unlike the all-uppercase strings of
''' the other enums here. Enum matching during deserialization is case sensitive, so
''' "TAB-TYPE-TOOLS" would be rejected.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute(TypeName:="TABLE-TYPE-II", [Namespace]:="urn:OPENcontrol")>  _
Public Enum TABLETYPEII

    '''<remarks/>
    <System.Xml.Serialization.XmlEnumAttribute("Tab-Type-Tools")>  _
    TabTypeTools = 0

    '''<remarks/>
    <System.Xml.Serialization.XmlEnumAttribute("Tab-Type-Offsets")>  _
    TabTypeOffsets = 1

    '''<remarks/>
    <System.Xml.Serialization.XmlEnumAttribute("Tab-Type-Origins")>  _
    TabTypeOrigins = 2

    '''<remarks/>
    <System.Xml.Serialization.XmlEnumAttribute("Tab-Type-User")>  _
    TabTypeUser = 3
End Enum
#End Region

#Region " PROC-DOUBLE-VAR-TYPE "
''' <summary>
''' Thirteen members run from 0 through 12. The last two suffixes are longer than three letters, so
''' the XML text is not always a fixed width. For example, PROCDOUBLEVARMBRLEN is written as
''' "PROC-DOUBLE-VAR-MBRLEN" and holds the value 11.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute(TypeName:="PROC-DOUBLE-VAR-TYPE", [Namespace]:="urn:OPENcontrol")>  _
Public Enum PROCDOUBLEVARTYPE

    '''<remarks/>
    <System.Xml.Serialization.XmlEnumAttribute("PROC-DOUBLE-VAR-URP")>  _
    PROCDOUBLEVARURP = 0

    '''<remarks/>
    <System.Xml.Serialization.XmlEnumAttribute("PROC-DOUBLE-VAR-DWT")>  _
    PROCDOUBLEVARDWT = 1

    '''<remarks/>
    <System.Xml.Serialization.XmlEnumAttribute("PROC-DOUBLE-VAR-JOG")>  _
    PROCDOUBLEVARJOG = 2

    '''<remarks/>
    <System.Xml.Serialization.XmlEnumAttribute("PROC-DOUBLE-VAR-MDA")>  _
    PROCDOUBLEVARMDA = 3

    '''<remarks/>
    <System.Xml.Serialization.XmlEnumAttribute("PROC-DOUBLE-VAR-MSA")>  _
    PROCDOUBLEVARMSA = 4

    '''<remarks/>
    <System.Xml.Serialization.XmlEnumAttribute("PROC-DOUBLE-VAR-SSL")>  _
    PROCDOUBLEVARSSL = 5

    '''<remarks/>
    <System.Xml.Serialization.XmlEnumAttribute("PROC-DOUBLE-VAR-VEF")>  _
    PROCDOUBLEVARVEF = 6

    '''<remarks/>
    <System.Xml.Serialization.XmlEnumAttribute("PROC-DOUBLE-VAR-UPO")>  _
    PROCDOUBLEVARUPO = 7

    '''<remarks/>
    <System.Xml.Serialization.XmlEnumAttribute("PROC-DOUBLE-VAR-UPA")>  _
    PROCDOUBLEVARUPA = 8

    '''<remarks/>
    <System.Xml.Serialization.XmlEnumAttribute("PROC-DOUBLE-VAR-CET")>  _
    PROCDOUBLEVARCET = 9

    '''<remarks/>
    <System.Xml.Serialization.XmlEnumAttribute("PROC-DOUBLE-VAR-FCT")>  _
    PROCDOUBLEVARFCT = 10

    '''<remarks/>
    <System.Xml.Serialization.XmlEnumAttribute("PROC-DOUBLE-VAR-MBRLEN")>  _
    PROCDOUBLEVARMBRLEN = 11

    '''<remarks/>
    <System.Xml.Serialization.XmlEnumAttribute("PROC-DOUBLE-VAR-MBRTHR")>  _
    PROCDOUBLEVARMBRTHR = 12
End Enum
#End Region

#End Region


End Namespace
