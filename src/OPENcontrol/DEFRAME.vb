' Holds one DE-FRAME record: a row and column position, a len value and a raw text byte array that
' is sent as base64 in the XML. Setters store the value and then raise PropertyChanged under the
' property name. len and text are separate properties, and nothing here keeps len equal to the
' array's length.
Imports System
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace OPENcontrol
''' <remarks/>
<System.Serializable(), _
System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"), _
System.Diagnostics.DebuggerStepThroughAttribute(), _
System.ComponentModel.DesignerCategoryAttribute("code"), _
System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:OPENcontrol", TypeName:="DE-FRAME")> _
Public Class DEFRAME
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged


    Private rowField As UShort

    Private colField As UShort

    Private lenField As UShort

    ''' <summary>
    ''' Serialized as base64Binary; because the element is nullable, a Nothing array is written with
    ''' xsi:nil instead of being left out.
    ''' </summary>
    Private textField As Byte()

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)> _
    Public Property row() As UShort
        Get
            Return Me.rowField
        End Get
        Set(ByVal value As UShort)
            Me.rowField = value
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
    Public Property len() As UShort
        Get
            Return Me.lenField
        End Get
        Set(ByVal value As UShort)
            Me.lenField = value
            Me.RaisePropertyChanged("len")
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary", IsNullable:=True, Order:=3)> _
    Public Property text() As Byte()
        Get
            Return Me.textField
        End Get
        Set(ByVal value As Byte())
            ' The array reference is kept, not copied, so later edits the caller makes to its
            ' bytes show up here without raising PropertyChanged.
            Me.textField = value
            Me.RaisePropertyChanged("text")
        End Set
    End Property

    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

End Namespace
