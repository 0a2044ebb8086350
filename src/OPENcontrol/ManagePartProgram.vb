' Carries a process number, a mode and a path as an anonymous urn:OPENcontrol element, serialized
' in Order 0 to 2. Each setter stores its value and raises PropertyChanged with the property name.
Imports System.CodeDom.Compiler
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace OPENcontrol
<XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")> _
<GeneratedCodeAttribute("System.Xml", "4.6.1590.0")> _
<Serializable()> _
<DebuggerStepThroughAttribute()> _
<DesignerCategoryAttribute("code")> _
Public Class ManagePartProgram
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged

    Private processField As UShort

    ''' <summary>
    ''' Mode is a plain UShort, and the class gives no meaning to its values and accepts any from 0
    ''' to 65535.
    ''' </summary>
    Private modeField As UShort

    Private pPPathField As String

    <XmlElementAttribute(Order:=0)> _
    Public Property Process() As UShort
        Get
            Return Me.processField
        End Get
        Set
            Me.processField = value
            Me.RaisePropertyChanged("Process")
        End Set
    End Property

    <XmlElementAttribute(Order:=1)> _
    Public Property Mode() As UShort
        Get
            Return Me.modeField
        End Get
        Set
            Me.modeField = value
            Me.RaisePropertyChanged("Mode")
        End Set
    End Property

    ''' <summary>
    ''' With IsNullable set, a Nothing path is written as &lt;PPPath xsi:nil="true" /&gt; and read
    ''' back as Nothing, while an empty string is written as an empty element and read back as an
    ''' empty string.
    ''' </summary>
    <XmlElementAttribute(IsNullable:=True, Order:=2)> _
    Public Property PPPath() As String
        Get
            Return Me.pPPathField
        End Get
        Set
            Me.pPPathField = value
            Me.RaisePropertyChanged("PPPath")
        End Set
    End Property

    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class
End Namespace
