' Bundles a process number, a path name, a write mode, a sheet, line and column position, a count
' and a Double array, serialized as an anonymous urn:OPENcontrol element in Order 0 to 7. Each
' setter stores the value as given, with no range or consistency check, and raises PropertyChanged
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
Public Class LoadPTech
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged

    Private processField As UShort

    ''' <summary>
    ''' IsNullable makes a Nothing path go out as an element marked xsi:nil="true" instead of being
    ''' dropped.
    ''' </summary>
    Private pPPathNameField As String

    Private writeModeField As UShort

    Private sheetField As UShort

    Private lineField As UShort

    Private columnField As UShort

    ''' <summary>
    ''' NumVar is kept apart from Data, and nothing here ties it to Data.Length, so the two agree
    ''' only if the caller sets both.
    ''' </summary>
    Private numVarField As UShort

    Private dataField() As Double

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

    <XmlElementAttribute(IsNullable:=True, Order:=1)> _
    Public Property PPPathName() As String
        Get
            Return Me.pPPathNameField
        End Get
        Set
            Me.pPPathNameField = value
            Me.RaisePropertyChanged("PPPathName")
        End Set
    End Property

    <XmlElementAttribute(Order:=2)> _
    Public Property WriteMode() As UShort
        Get
            Return Me.writeModeField
        End Get
        Set
            Me.writeModeField = value
            Me.RaisePropertyChanged("WriteMode")
        End Set
    End Property

    <XmlElementAttribute(Order:=3)> _
    Public Property Sheet() As UShort
        Get
            Return Me.sheetField
        End Get
        Set
            Me.sheetField = value
            Me.RaisePropertyChanged("Sheet")
        End Set
    End Property

    <XmlElementAttribute(Order:=4)> _
    Public Property Line() As UShort
        Get
            Return Me.lineField
        End Get
        Set
            Me.lineField = value
            Me.RaisePropertyChanged("Line")
        End Set
    End Property

    <XmlElementAttribute(Order:=5)> _
    Public Property Column() As UShort
        Get
            Return Me.columnField
        End Get
        Set
            Me.columnField = value
            Me.RaisePropertyChanged("Column")
        End Set
    End Property

    <XmlElementAttribute(Order:=6)> _
    Public Property NumVar() As UShort
        Get
            Return Me.numVarField
        End Get
        Set
            Me.numVarField = value
            Me.RaisePropertyChanged("NumVar")
        End Set
    End Property

    ''' <summary>
    ''' Each value is written as its own item child of Data, so Data = {1.5, 2.0} gives
    ''' &lt;Data&gt;&lt;item&gt;1.5&lt;/item&gt;&lt;item&gt;2&lt;/item&gt;&lt;/Data&gt;, while
    ''' Nothing gives &lt;Data xsi:nil="true" /&gt;.
    ''' </summary>
    <XmlArrayAttribute(IsNullable:=True, Order:=7),  _
     XmlArrayItemAttribute("item", IsNullable:=false)> _
    Public Property Data() As Double()
        Get
            Return Me.dataField
        End Get
        Set
            ' The array is stored by reference, so changing its elements later alters what gets
            ' serialized but raises no PropertyChanged; only assigning a new array does.
            Me.dataField = value
            Me.RaisePropertyChanged("Data")
        End Set
    End Property

    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class
End Namespace
