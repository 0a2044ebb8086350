' Holds three numbers, retval, ErrClass and ErrNum, serialized as an anonymous urn:OPENcontrol
' element in Order 0 to 2. Each setter stores the value and raises PropertyChanged with the
' property's name.
Imports System.CodeDom.Compiler
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace OPENcontrol
<XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")> _
<GeneratedCodeAttribute("System.Xml", "4.6.1590.0")> _
<Serializable()> _
<DebuggerStepThroughAttribute()> _
<DesignerCategoryAttribute("code")> _
Public Class LoadPTechR
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged

    Private retvalField As UShort

    ''' <summary>
    ''' UInteger gives ErrClass and ErrNum the range 0..4294967295, and a missing element on read
    ''' leaves the field at 0.
    ''' </summary>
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

    <XmlElementAttribute(Order:=1)> _
    Public Property ErrClass() As UInteger
        Get
            Return Me.errClassField
        End Get
        Set
            Me.errClassField = value
            Me.RaisePropertyChanged("ErrClass")
        End Set
    End Property

    <XmlElementAttribute(Order:=2)> _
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
        ' RaiseEvent does nothing when no handler is attached, so an unobserved instance acts as a
        ' plain data holder.
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class
End Namespace
