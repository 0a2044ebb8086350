' Carries a return code, three unsigned 16-bit values Ind1 to Ind3 and two error numbers,
' serialized as an anonymous urn:OPENcontrol element in Order 0 to 5. XmlSerializer reads and
' writes through the properties, so deserializing calls each setter. On a new instance no handler
' is attached yet, so those PropertyChanged raises reach no one. After that, every assignment
' raises the event with the property name.
Imports System.CodeDom.Compiler
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace OPENcontrol
<XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")> _
<GeneratedCodeAttribute("System.Xml", "4.6.1590.0")> _
<Serializable()> _
<DebuggerStepThroughAttribute()> _
<DesignerCategoryAttribute("code")> _
Public Class GetPTechSizesR
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged

    Private retvalField As UShort

    ''' <summary>
    ''' Each Ind field holds 0..65535, and because a value type is always written, an unset field
    ''' goes out as 0 rather than being left out.
    ''' </summary>
    Private ind1Field As UShort

    Private ind2Field As UShort

    Private ind3Field As UShort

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
    Public Property Ind1() As UShort
        Get
            Return Me.ind1Field
        End Get
        Set
            Me.ind1Field = value
            Me.RaisePropertyChanged("Ind1")
        End Set
    End Property

    <XmlElementAttribute(Order:=2)> _
    Public Property Ind2() As UShort
        Get
            Return Me.ind2Field
        End Get
        Set
            Me.ind2Field = value
            Me.RaisePropertyChanged("Ind2")
        End Set
    End Property

    <XmlElementAttribute(Order:=3)> _
    Public Property Ind3() As UShort
        Get
            Return Me.ind3Field
        End Get
        Set
            Me.ind3Field = value
            Me.RaisePropertyChanged("Ind3")
        End Set
    End Property

    ''' <summary>
    ''' Order 4 and 5 place the error numbers after the three Ind values, and XmlSerializer rejects
    ''' a type where some public members carry Order and others do not.
    ''' </summary>
    <XmlElementAttribute(Order:=4)> _
    Public Property ErrClass() As UInteger
        Get
            Return Me.errClassField
        End Get
        Set
            Me.errClassField = value
            Me.RaisePropertyChanged("ErrClass")
        End Set
    End Property

    <XmlElementAttribute(Order:=5)> _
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
