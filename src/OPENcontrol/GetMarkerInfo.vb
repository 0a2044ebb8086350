' Carries two numbers, Process and Request, as an anonymous XML element in the urn:OPENcontrol
' namespace, which XmlSerializer writes and reads through the properties in Order 0 then 1. Each
' setter stores the value and then raises PropertyChanged with the property's name, so bound views
' see every assignment.
Imports System.CodeDom.Compiler
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace OPENcontrol
<XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")> _
<GeneratedCodeAttribute("System.Xml", "4.6.1590.0")> _
<Serializable()> _
<DebuggerStepThroughAttribute()> _
<DesignerCategoryAttribute("code")> _
Public Class GetMarkerInfo
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged

    Private processField As UShort

    ''' <summary>
    ''' Byte limits Request to 0..255, and converting a larger Integer into it at runtime throws
    ''' OverflowException.
    ''' </summary>
    Private requestField As Byte

    <XmlElementAttribute(Order:=0)> _
    Public Property Process() As UShort
        Get
            Return Me.processField
        End Get
        Set
            Me.processField = value
            ' The event fires on every set, even when the value is unchanged, and the string must
            ' match the property name exactly or bindings miss it.
            Me.RaisePropertyChanged("Process")
        End Set
    End Property

    <XmlElementAttribute(Order:=1)> _
    Public Property Request() As Byte
        Get
            Return Me.requestField
        End Get
        Set
            Me.requestField = value
            Me.RaisePropertyChanged("Request")
        End Set
    End Property

    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class
End Namespace
