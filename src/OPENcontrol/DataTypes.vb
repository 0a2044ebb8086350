Imports System.Xml.Serialization

Namespace OPENcontrol

    ''' <summary>
    ''' The type is named rather than anonymous, so it appears as a named type in urn:OPENcontrol.
    ''' Its thirty members are written in Order 0 to 29.
    ''' </summary>
    <Serializable(), XmlType([Namespace]:="urn:OPENcontrol")>
    Public Class GETINFO1DATA
        <XmlElement(Order:=0)>
        Public Property actualtool As UShort
        <XmlElement(Order:=1)>
        Public Property actualtooloff As UShort
        <XmlElement(Order:=2)>
        Public Property autojogret As UShort
        <XmlElement(Order:=3)>
        Public Property axsel As UShort
        <XmlElement(Order:=4)>
        Public Property blockretrace As UShort
        <XmlElement(Order:=5)>
        Public Property disableslashedblk As UShort
        <XmlElement(Order:=6)>
        Public Property dryrun As UShort
        <XmlElement(Order:=7)>
        Public Property feedmisunit As UShort
        <XmlElement(Order:=8)>
        Public Property feedov As UShort
        <XmlElement(Order:=9)>
        Public Property forcerapidfeed As UShort
        <XmlElement(Order:=10)>
        Public Property jogdir As UShort
        <XmlElement(Order:=11)>
        Public Property jogincr As UShort
        <XmlElement(Order:=12)>
        Public Property lastncerror As UShort
        ''' <summary>
        ''' mainprogrname is the only reference-type member. When it is Nothing, the element is
        ''' omitted on write.
        ''' </summary>
        <XmlElement(Order:=13)>
        Public Property mainprogrname As String
        <XmlElement(Order:=14)>
        Public Property manfeedov As UShort
        <XmlElement(Order:=15)>
        Public Property modeselect As UShort
        <XmlElement(Order:=16)>
        Public Property numaxsel As UShort
        <XmlElement(Order:=17)>
        Public Property optionalstop As UShort
        ''' <summary>
        ''' progrfeed, progrspeed, rapidfeed, realfeed and realspeed are the only Double members;
        ''' every other numeric member is a UShort limited to 0..65535.
        ''' </summary>
        <XmlElement(Order:=18)>
        Public Property progrfeed As Double
        <XmlElement(Order:=19)>
        Public Property progrspeed As Double
        <XmlElement(Order:=20)>
        Public Property progrtool As UShort
        <XmlElement(Order:=21)>
        Public Property progrtooloff As UShort
        <XmlElement(Order:=22)>
        Public Property rapidfeed As Double
        <XmlElement(Order:=23)>
        Public Property rapidoverride As UShort
        <XmlElement(Order:=24)>
        Public Property rapfeedov As UShort
        <XmlElement(Order:=25)>
        Public Property realfeed As Double
        <XmlElement(Order:=26)>
        Public Property realspeed As Double
        <XmlElement(Order:=27)>
        Public Property speedov As UShort
        <XmlElement(Order:=28)>
        Public Property status As UShort
        <XmlElement(Order:=29)>
        Public Property substatus As UShort
    End Class

    ''' <summary>
    ''' Memberless, so it serializes as an empty element.
    ''' </summary>
    <Serializable(), XmlType([Namespace]:="urn:OPENcontrol")>
    Public Class GETINFO2DATA
    End Class

    ''' <summary>
    ''' Position is its only member, written as xs:double.
    ''' </summary>
    <Serializable(), XmlType([Namespace]:="urn:OPENcontrol")>
    Public Class GETINTDATA
        <XmlElement(Order:=0)>
        Public Property Position As Double
    End Class

    ''' <summary>
    ''' MSGERROR, MSGEMERGENCY and MSGANOMALY each hold one Text string. When Text is Nothing, its
    ''' element is omitted.
    ''' </summary>
    <Serializable(), XmlType([Namespace]:="urn:OPENcontrol")>
    Public Class MSGERROR
        <XmlElement(Order:=0)>
        Public Property Text As String
    End Class

    <Serializable(), XmlType([Namespace]:="urn:OPENcontrol")>
    Public Class MSGEMERGENCY
        <XmlElement(Order:=0)>
        Public Property Text As String
    End Class

    <Serializable(), XmlType([Namespace]:="urn:OPENcontrol")>
    Public Class MSGANOMALY
        <XmlElement(Order:=0)>
        Public Property Text As String
    End Class

    ''' <summary>
    ''' The remaining data types here are memberless and serialize as empty elements.
    ''' </summary>
    <Serializable(), XmlType([Namespace]:="urn:OPENcontrol")>
    Public Class MSGLOGS
    End Class

    <Serializable(), XmlType([Namespace]:="urn:OPENcontrol")>
    Public Class MARKERINFO
    End Class

    <Serializable(), XmlType([Namespace]:="urn:OPENcontrol")>
    Public Class MONCUSTOMEVENTINFO
    End Class

    <Serializable(), XmlType([Namespace]:="urn:OPENcontrol")>
    Public Class MONVARDESCR
    End Class

    <Serializable(), XmlType([Namespace]:="urn:OPENcontrol")>
    Public Class FILEFINDDATA
    End Class
End Namespace
