' Holds a return code, a byte array ErrString and two error numbers, serialized as an anonymous
' urn:OPENcontrol element in Order 0 to 3. Each setter stores its value and raises PropertyChanged
' with the property name.
Imports System.CodeDom.Compiler
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace OPENcontrol
<XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")> _
<GeneratedCodeAttribute("System.Xml", "4.6.1590.0")> _
<Serializable()> _
<DebuggerStepThroughAttribute()> _
<DesignerCategoryAttribute("code")> _
Public Class ManagePartProgramR
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged

    Private retvalField As UShort

    ''' <summary>
    ''' Kept as bytes rather than a String, so no text encoding is applied here and turning it into
    ''' text is left to the reader.
    ''' </summary>
    Private errStringField() As Byte

    Private errClassField As UInteger

    Private errNumField As UInteger

    <XmlElementAttribute(Order:=0)> _
    Public Property retval() As UShort
        Get
            Return Me.retvalField
        End Get
        Set
            Me.retvalField = value
            Me.RaisePropertyChanged("retval")
        End Set
    End Property

    ''' <summary>
    ''' base64Binary writes the bytes as Base64 text, so {0, 1, 2} becomes AAEC, while Nothing
    ''' becomes xsi:nil="true" rather than an empty element.
    ''' </summary>
    <XmlElementAttribute(DataType:="base64Binary", IsNullable:=True, Order:=1)> _
    Public Property ErrString() As Byte()
        Get
            Return Me.errStringField
        End Get
        Set
            ' The array reference is stored as given, so later edits to its bytes change the
            ' serialized text without raising PropertyChanged.
            Me.errStringField = value
            Me.RaisePropertyChanged("ErrString")
        End Set
    End Property

    <XmlElementAttribute(Order:=2)> _
    Public Property ErrClass() As UInteger
        Get
            Return Me.errClassField
        End Get
        Set
            Me.errClassField = value
            Me.RaisePropertyChanged("ErrClass")
        End Set
    End Property

    <XmlElementAttribute(Order:=3)> _
    Public Property ErrNum() As UInteger
        Get
            Return Me.errNumField
        End Get
        Set
            Me.errNumField = value
            Me.RaisePropertyChanged("ErrNum")
        End Set
    End Property

    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class
End Namespace
