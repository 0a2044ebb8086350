' Holds a return code, a MARKERINFO object and two error numbers as an anonymous urn:OPENcontrol
' element, written in Order 0 to 3. Every setter stores its value and raises PropertyChanged with
' the property name, and RaisePropertyChanged does nothing when no handler is attached.
Imports System.CodeDom.Compiler
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace OPENcontrol
<XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")> _
<GeneratedCodeAttribute("System.Xml", "4.6.1590.0")> _
<Serializable()> _
<DebuggerStepThroughAttribute()> _
<DesignerCategoryAttribute("code")> _
Public Class GetMarkerInfoR
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged

    Private retvalField As UShort

    ''' <summary>
    ''' Starts as Nothing, and because IsNullable keeps its default of False, XmlSerializer leaves
    ''' the MarkerInfo element out while the field is Nothing.
    ''' </summary>
    Private markerInfoField As MARKERINFO

    Private errClassField As UInteger

    Private errNumField As UInteger

    <XmlElementAttribute(Order:=0)> _
    Public Property retval() As UShort
        Get
            Return Me.retvalField
        End Get
        Set
            Me.retvalField = value
            ' The event name keeps the lowercase "retval" to match the property, since handlers
            ' compare against this exact string.
            Me.RaisePropertyChanged("retval")
        End Set
    End Property

    <XmlElementAttribute(Order:=1)> _
    Public Property MarkerInfo() As MARKERINFO
        Get
            Return Me.markerInfoField
        End Get
        Set
            Me.markerInfoField = value
            Me.RaisePropertyChanged("MarkerInfo")
        End Set
    End Property

    <XmlElementAttribute(Order:=2)> _
    Public Property ErrClass() As UInteger
        Get
            Return Me.errClassField
        End Get
        Set
            ' ErrClass and ErrNum are stored as given, and nothing here checks them against
            ' retval.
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
