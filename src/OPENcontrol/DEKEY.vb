' Holds a DE-KEY record made of six key byte arrays, each sent as base64 in the XML in the
' declared order. All six elements are nullable, so an unset array appears as an xsi:nil element.
' Every setter stores the caller's reference and then raises PropertyChanged with the property
' name.
Imports System
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace OPENcontrol
''' <remarks/>
<System.Serializable(), _
System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"), _
System.Diagnostics.DebuggerStepThroughAttribute(), _
System.ComponentModel.DesignerCategoryAttribute("code"), _
System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:OPENcontrol", TypeName:="DE-KEY")> _
Public Class DEKEY
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged


    ''' <summary>
    ''' Stays Nothing until assigned; the same holds for the five fields below.
    ''' </summary>
    Private abortField As Byte()

    Private confirm1Field As Byte()

    Private confirm2Field As Byte()

    Private confirm3Field As Byte()

    Private resetField As Byte()

    Private incresField As Byte()

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary", IsNullable:=True, Order:=0)> _
    Public Property abort() As Byte()
        Get
            ' Returns the stored array reference, so callers get the same bytes, not a copy.
            Return Me.abortField
        End Get
        Set(ByVal value As Byte())
            ' Stores the caller's array itself, so changing its bytes later alters this object
            ' without any notification.
            Me.abortField = value
            Me.RaisePropertyChanged("abort")
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary", IsNullable:=True, Order:=1)> _
    Public Property confirm1() As Byte()
        Get
            Return Me.confirm1Field
        End Get
        Set(ByVal value As Byte())
            Me.confirm1Field = value
            Me.RaisePropertyChanged("confirm1")
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary", IsNullable:=True, Order:=2)> _
    Public Property confirm2() As Byte()
        Get
            Return Me.confirm2Field
        End Get
        Set(ByVal value As Byte())
            Me.confirm2Field = value
            Me.RaisePropertyChanged("confirm2")
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary", IsNullable:=True, Order:=3)> _
    Public Property confirm3() As Byte()
        Get
            Return Me.confirm3Field
        End Get
        Set(ByVal value As Byte())
            Me.confirm3Field = value
            Me.RaisePropertyChanged("confirm3")
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary", IsNullable:=True, Order:=4)> _
    Public Property reset() As Byte()
        Get
            Return Me.resetField
        End Get
        Set(ByVal value As Byte())
            Me.resetField = value
            Me.RaisePropertyChanged("reset")
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("inc-res", DataType:="base64Binary", IsNullable:=True, Order:=5)> _
    Public Property incres() As Byte()
        Get
            Return Me.incresField
        End Get
        Set(ByVal value As Byte())
            Me.incresField = value
            ' The XML element is named inc-res, but PropertyChanged reports incres, the property
            ' name, and binding code must use that name.
            Me.RaisePropertyChanged("incres")
        End Set
    End Property

    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        ' Each event carries only the property name, not the old or new value, so handlers read
        ' the property to get it.
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

End Namespace
