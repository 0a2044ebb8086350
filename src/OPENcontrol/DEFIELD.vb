' Holds one DE-FIELD record of the urn:OPENcontrol schema: six numeric values giving position,
' type, identifier and sizes, plus a nested DEFIELDCHECK. XmlSerializer writes and reads them as
' elements in the fixed Order given on each property. Every setter stores the new value first and
' then raises PropertyChanged with the property's own name, so listeners read the updated value.
' The event fires on every assignment, even when the value is unchanged.
Imports System
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace OPENcontrol
''' <remarks/>
<System.Serializable(), _
System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"), _
System.Diagnostics.DebuggerStepThroughAttribute(), _
System.ComponentModel.DesignerCategoryAttribute("code"), _
System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:OPENcontrol", TypeName:="DE-FIELD")> _
Public Class DEFIELD
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged


    Private rowField As UShort

    Private colField As UShort

    Private typeField As Byte

    Private myIdField As Byte

    Private sizeField As UShort

    Private disSizeField As UShort

    ''' <summary>
    ''' Refers to a nested check object and stays Nothing until one is assigned.
    ''' </summary>
    Private checkField As DEFIELDCHECK

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)> _
    Public Property row() As UShort
        Get
            Return Me.rowField
        End Get
        Set(ByVal value As UShort)
            Me.rowField = value
            ' Raised after the store, so a handler that reads row sees the new value; the string
            ' must match the property name for data binding to pick it up.
            Me.RaisePropertyChanged("row")
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=1)> _
    Public Property col() As UShort
        Get
            Return Me.colField
        End Get
        Set(ByVal value As UShort)
            Me.colField = value
            Me.RaisePropertyChanged("col")
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=2)> _
    Public Property type() As Byte
        Get
            Return Me.typeField
        End Get
        Set(ByVal value As Byte)
            Me.typeField = value
            Me.RaisePropertyChanged("type")
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=3)> _
    Public Property myId() As Byte
        Get
            Return Me.myIdField
        End Get
        Set(ByVal value As Byte)
            Me.myIdField = value
            Me.RaisePropertyChanged("myId")
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=4)> _
    Public Property size() As UShort
        Get
            Return Me.sizeField
        End Get
        Set(ByVal value As UShort)
            Me.sizeField = value
            Me.RaisePropertyChanged("size")
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=5)> _
    Public Property disSize() As UShort
        Get
            Return Me.disSizeField
        End Get
        Set(ByVal value As UShort)
            Me.disSizeField = value
            Me.RaisePropertyChanged("disSize")
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=6)> _
    Public Property check() As DEFIELDCHECK
        Get
            Return Me.checkField
        End Get
        Set(ByVal value As DEFIELDCHECK)
            ' Only the reference is stored, so later changes inside the DEFIELDCHECK raise that
            ' object's own PropertyChanged, not this one.
            Me.checkField = value
            Me.RaisePropertyChanged("check")
        End Set
    End Property

    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' Protected so derived types can raise the event too; with no subscribers RaiseEvent does
    ''' nothing.
    ''' </summary>
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

End Namespace
