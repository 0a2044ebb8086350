Imports System
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace OPENcontrol
''' <remarks/>
<System.Serializable(), _
System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"), _
System.Diagnostics.DebuggerStepThroughAttribute(), _
System.ComponentModel.DesignerCategoryAttribute("code"), _
System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:OPENcontrol", TypeName:="DE-FIELD-CONTROL")> _
Public Class DEFIELDCONTROL
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged


    ''' <summary>
    ''' Byte arrays are written as base64Binary. Because IsNullable is True, a Nothing array is
    ''' written as an xsi:nil element instead of being omitted.
    ''' </summary>
    Private strmatchField As Byte()

    ''' <summary>
    ''' Unlike the other range fields, this one is written as a single base64Binary element rather
    ''' than a list of item children.
    ''' </summary>
    Private rangebyteField As Byte()

    ''' <summary>
    ''' Each range list is written as repeated "item" children whose text must fit the CLR type
    ''' shown. The item elements themselves may not be nil.
    ''' </summary>
    Private rangeintField As Short()

    ''' <summary>
    ''' Each item must parse as a signed 64-bit integer, or deserialization fails.
    ''' </summary>
    Private rangelongField As Long()

    ''' <summary>
    ''' Each item must parse as a value from 0 to 65535; text such as "70000" or "-1" fails to
    ''' deserialize.
    ''' </summary>
    Private rangeuintField As UShort()

    ''' <summary>
    ''' Each item must be a non-negative integer that fits in 64 bits.
    ''' </summary>
    Private rangeulongField As ULong()

    ''' <summary>
    ''' This field is declared Double, the same CLR type as the double range field, so both accept
    ''' the same item text.
    ''' </summary>
    Private rangefloatField As Double()

    Private rangedoubleField As Double()

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("str-match", DataType:="base64Binary", IsNullable:=True, Order:=0)> _
    Public Property strmatch() As Byte()
        Get
            ' The getter returns the stored array itself, so changing its elements changes this
            ' object without raising PropertyChanged.
            Return Me.strmatchField
        End Get
        Set(ByVal value As Byte())
            ' Only the reference is stored, so the caller and this object share one array
            ' afterwards.
            Me.strmatchField = value
            ' The event is raised after the field changes, so handlers that read the property see
            ' the new value. Nothing compares old and new values, so assigning the same array
            ' again still raises the event.
            Me.RaisePropertyChanged("strmatch")
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("range-byte", DataType:="base64Binary", IsNullable:=True, Order:=1)> _
    Public Property rangebyte() As Byte()
        Get
            Return Me.rangebyteField
        End Get
        Set(ByVal value As Byte())
            Me.rangebyteField = value
            ' The name passed here matches the property name, so binding code that filters on it
            ' can find the property.
            Me.RaisePropertyChanged("rangebyte")
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlArrayAttribute("range-int", IsNullable:=True, Order:=2), _
    System.Xml.Serialization.XmlArrayItemAttribute("item", IsNullable:=False)> _
    Public Property rangeint() As Short()
        Get
            ' As with the byte arrays, the live array is returned; setting one of its elements
            ' raises no change event.
            Return Me.rangeintField
        End Get
        Set(ByVal value As Short())
            Me.rangeintField = value
            ' Assigning Nothing also raises the event, and that value is then written as a nil
            ' range-int element.
            Me.RaisePropertyChanged("rangeint")
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlArrayAttribute("range-long", IsNullable:=True, Order:=3), _
    System.Xml.Serialization.XmlArrayItemAttribute("item", IsNullable:=False)> _
    Public Property rangelong() As Long()
        Get
            Return Me.rangelongField
        End Get
        Set(ByVal value As Long())
            Me.rangelongField = value
            ' Serialization writes these lists in their Order values from 0 to 7, which places
            ' range-long fourth.
            Me.RaisePropertyChanged("rangelong")
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlArrayAttribute("range-uint", IsNullable:=True, Order:=4), _
    System.Xml.Serialization.XmlArrayItemAttribute("item", IsNullable:=False)> _
    Public Property rangeuint() As UShort()
        Get
            Return Me.rangeuintField
        End Get
        Set(ByVal value As UShort())
            Me.rangeuintField = value
            Me.RaisePropertyChanged("rangeuint")
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlArrayAttribute("range-ulong", IsNullable:=True, Order:=5), _
    System.Xml.Serialization.XmlArrayItemAttribute("item", IsNullable:=False)> _
    Public Property rangeulong() As ULong()
        Get
            Return Me.rangeulongField
        End Get
        Set(ByVal value As ULong())
            Me.rangeulongField = value
            ' Replacing the whole array raises the event; resizing or editing the old array in
            ' place does not.
            Me.RaisePropertyChanged("rangeulong")
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlArrayAttribute("range-float", IsNullable:=True, Order:=6), _
    System.Xml.Serialization.XmlArrayItemAttribute("item", IsNullable:=False)> _
    Public Property rangefloat() As Double()
        Get
            Return Me.rangefloatField
        End Get
        Set(ByVal value As Double())
            Me.rangefloatField = value
            Me.RaisePropertyChanged("rangefloat")
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlArrayAttribute("range-double", IsNullable:=True, Order:=7), _
    System.Xml.Serialization.XmlArrayItemAttribute("item", IsNullable:=False)> _
    Public Property rangedouble() As Double()
        Get
            Return Me.rangedoubleField
        End Get
        Set(ByVal value As Double())
            Me.rangedoubleField = value
            ' The setters all follow one pattern: store the value, then report the property's own
            ' name.
            Me.RaisePropertyChanged("rangedouble")
        End Set
    End Property

    ''' <summary>
    ''' With no subscribers the event has no handler list, and RaiseEvent then does nothing instead
    ''' of throwing.
    ''' </summary>
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' This method is Protected, so derived classes can report changes through the same event.
    ''' </summary>
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        ' The sender is always this instance, and each call allocates a new args object carrying
        ' the given name.
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

End Namespace
