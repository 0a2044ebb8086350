' Defines XML-serializable classes in the urn:OPENcontrol namespace: DncData, DncEof, DncStop and
' GetAxesInfo3, each paired with an R-suffixed class holding retval, ErrClass and ErrNum. Every
' class keeps its values in private fields behind public properties. The Order values on those
' properties fix the element sequence that XmlSerializer writes and expects on reading. Every
' setter stores its field and then raises PropertyChanged with the property's name, so bound views
' can refresh. No class shares state with another, and the only ordering rule is the element order
' inside each serialized object.
Option Strict On
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Xml.Serialization

Namespace OPENcontrol

''' <summary>
''' AnonymousType:=true stops XmlSerializer from emitting a named schema type for the class. The
''' urn:OPENcontrol namespace applies to its child elements, so XML in another namespace, or in
''' none, will not bind to these properties. DebuggerStepThrough makes the debugger step over these
''' accessors rather than into them.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="urn:OPENcontrol")>  _
Public Class DncData
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged
    
    ''' <summary>
    ''' UShort limits ProcNum to 0 through 65535. With Option Strict On, an Integer must be
    ''' converted explicitly, and CUShort(70000) throws OverflowException before the setter runs.
    ''' </summary>
    Private procNumField As UShort
    
    ''' <summary>
    ''' Holds the Data text as assigned. Nothing is kept as Nothing rather than being turned into
    ''' text.
    ''' </summary>
    Private dataField As String
    
    ''' <summary>
    ''' Order:=0 puts ProcNum first. Once any member has an Order, XmlSerializer requires every
    ''' serialized member of the class to carry one, so a new property needs its own distinct Order
    ''' value.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
    Public Property ProcNum() As UShort
        Get
            Return Me.procNumField
        End Get
        Set
            ' The field is set before the event is raised, so a handler that reads ProcNum sees
            ' the new value.
            Me.procNumField = value
            ' Raised on every assignment, even when the value is unchanged; when there are no
            ' subscribers, RaiseEvent does nothing.
            Me.RaisePropertyChanged("ProcNum")
        End Set
    End Property
    
    ''' <summary>
    ''' IsNullable:=true writes Nothing as an element marked xsi:nil instead of omitting it, and
    ''' reading such an element gives Nothing back. Code that reads Data must therefore allow for
    ''' Nothing.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=1)>  _
    Public Property Data() As String
        Get
            Return Me.dataField
        End Get
        Set
            Me.dataField = value
            ' The string must match the property name exactly, because binding code matches change
            ' notices by name.
            Me.RaisePropertyChanged("Data")
        End Set
    End Property
    
    ''' <summary>
    ''' Implementing INotifyPropertyChanged lets data-binding code subscribe through the interface
    ''' without knowing this class.
    ''' </summary>
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    ''' <summary>
    ''' Protected so a derived class can raise the event for its own properties. The name passed in
    ''' is not checked against real members.
    ''' </summary>
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

''' <summary>
''' Same serialization settings as DncData. Nothing here links an instance to a particular DncData
''' object, so callers must keep the pairing themselves.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="urn:OPENcontrol")>  _
Public Class DncDataR
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged
    
    ''' <summary>
    ''' UShort keeps retval within 0 through 65535.
    ''' </summary>
    Private retvalField As UShort
    
    ''' <summary>
    ''' UInteger allows 0 through 4294967295, and a negative Integer cannot be converted into it
    ''' without an OverflowException.
    ''' </summary>
    Private errClassField As UInteger
    
    Private errNumField As UInteger
    
    ''' <summary>
    ''' With no ElementName given, the element name is the property name. XML matching is
    ''' case-sensitive, so the element must be spelled retval in lower case.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
    Public Property retval() As UShort
        Get
            Return Me.retvalField
        End Get
        Set
            Me.retvalField = value
            ' Passes "retval" in the same lower case as the property, since listeners compare
            ' names as strings.
            Me.RaisePropertyChanged("retval")
        End Set
    End Property
    
    ''' <summary>
    ''' Order:=1 places ErrClass after retval and before ErrNum; swapping the values changes the XML
    ''' layout both sides rely on.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
    Public Property ErrClass() As UInteger
        Get
            Return Me.errClassField
        End Get
        Set
            Me.errClassField = value
            Me.RaisePropertyChanged("ErrClass")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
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

''' <summary>
''' Holds only ProcNum, so its XML holds a single child element.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="urn:OPENcontrol")>  _
Public Class DncEof
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged
    
    Private procNumField As UShort
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
    Public Property ProcNum() As UShort
        Get
            Return Me.procNumField
        End Get
        Set
            Me.procNumField = value
            Me.RaisePropertyChanged("ProcNum")
        End Set
    End Property
    
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

''' <summary>
''' Same shape as DncDataR. Each class declares its own fields and event rather than sharing a base
''' class, so a change to one shape has to be repeated in every class with that shape.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="urn:OPENcontrol")>  _
Public Class DncEofR
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged
    
    Private retvalField As UShort
    
    Private errClassField As UInteger
    
    Private errNumField As UInteger
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
    Public Property retval() As UShort
        Get
            Return Me.retvalField
        End Get
        Set
            Me.retvalField = value
            Me.RaisePropertyChanged("retval")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
    Public Property ErrClass() As UInteger
        Get
            Return Me.errClassField
        End Get
        Set
            Me.errClassField = value
            Me.RaisePropertyChanged("ErrClass")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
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

''' <summary>
''' Shaped like DncEof: one ProcNum element at Order 0, limited to 0 through 65535.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="urn:OPENcontrol")>  _
Public Class DncStop
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged
    
    Private procNumField As UShort
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
    Public Property ProcNum() As UShort
        Get
            Return Me.procNumField
        End Get
        Set
            Me.procNumField = value
            Me.RaisePropertyChanged("ProcNum")
        End Set
    End Property
    
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

''' <summary>
''' Carries the same retval, ErrClass and ErrNum sequence as the other R-suffixed classes, in that
''' order.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="urn:OPENcontrol")>  _
Public Class DncStopR
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged
    
    Private retvalField As UShort
    
    Private errClassField As UInteger
    
    Private errNumField As UInteger
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
    Public Property retval() As UShort
        Get
            Return Me.retvalField
        End Get
        Set
            Me.retvalField = value
            Me.RaisePropertyChanged("retval")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
    Public Property ErrClass() As UInteger
        Get
            Return Me.errClassField
        End Get
        Set
            Me.errClassField = value
            Me.RaisePropertyChanged("ErrClass")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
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

''' <summary>
''' Holds two UShort values, serialized as AxisId and then AxesNum.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="urn:OPENcontrol")>  _
Public Class GetAxesInfo3
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged
    
    Private axisIdField As UShort
    
    Private axesNumField As UShort
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
    Public Property AxisId() As UShort
        Get
            Return Me.axisIdField
        End Get
        Set
            Me.axisIdField = value
            Me.RaisePropertyChanged("AxisId")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
    Public Property AxesNum() As UShort
        Get
            Return Me.axesNumField
        End Get
        Set
            Me.axesNumField = value
            Me.RaisePropertyChanged("AxesNum")
        End Set
    End Property
    
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

''' <summary>
''' Mixes scalar elements with three UShort arrays and one base64 byte block. Nothing here checks
''' that the array lengths agree with AxesNum or with each other, so code that indexes them in
''' parallel should compare lengths first.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="urn:OPENcontrol")>  _
Public Class GetAxesInfo3R
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged
    
    Private retvalField As UShort
    
    Private axesNumField As UShort
    
    ''' <summary>
    ''' Array fields hold references, so the same array may be shared with whoever assigned it.
    ''' </summary>
    Private axOwnerListField() As UShort
    
    Private axNameListField() As Byte
    
    Private axTypeField() As UShort
    
    Private axInterfaceField() As UShort
    
    Private errClassField As UInteger
    
    Private errNumField As UInteger
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
    Public Property retval() As UShort
        Get
            Return Me.retvalField
        End Get
        Set
            Me.retvalField = value
            Me.RaisePropertyChanged("retval")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
    Public Property AxesNum() As UShort
        Get
            Return Me.axesNumField
        End Get
        Set
            Me.axesNumField = value
            Me.RaisePropertyChanged("AxesNum")
        End Set
    End Property
    
    ''' <summary>
    ''' XmlArray wraps the list in an AxOwnerList element with one item child per value. IsNullable
    ''' on the array writes Nothing as a nil element, while an empty array gives an element with no
    ''' children, so the two read back differently.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true, Order:=2),  _
     System.Xml.Serialization.XmlArrayItemAttribute("item", IsNullable:=false)>  _
    Public Property AxOwnerList() As UShort()
        Get
            Return Me.axOwnerListField
        End Get
        Set
            ' Stores the caller's array reference, so later changes to its elements raise no
            ' PropertyChanged; only assigning a new array notifies listeners.
            Me.axOwnerListField = value
            Me.RaisePropertyChanged("AxOwnerList")
        End Set
    End Property
    
    ''' <summary>
    ''' base64Binary encodes the whole byte array as one text element rather than as item children.
    ''' XmlSerializer turns it back into bytes, and any further split of those bytes is left to
    ''' callers.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary", IsNullable:=true, Order:=3)>  _
    Public Property AxNameList() As Byte()
        Get
            Return Me.axNameListField
        End Get
        Set
            Me.axNameListField = value
            Me.RaisePropertyChanged("AxNameList")
        End Set
    End Property
    
    ''' <summary>
    ''' Serialized like AxOwnerList, with item children and a nil element for Nothing, at Order 4.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true, Order:=4),  _
     System.Xml.Serialization.XmlArrayItemAttribute("item", IsNullable:=false)>  _
    Public Property AxType() As UShort()
        Get
            Return Me.axTypeField
        End Get
        Set
            Me.axTypeField = value
            Me.RaisePropertyChanged("AxType")
        End Set
    End Property
    
    ''' <summary>
    ''' Order 5 places AxInterface after AxType and before ErrClass.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true, Order:=5),  _
     System.Xml.Serialization.XmlArrayItemAttribute("item", IsNullable:=false)>  _
    Public Property AxInterface() As UShort()
        Get
            Return Me.axInterfaceField
        End Get
        Set
            Me.axInterfaceField = value
            Me.RaisePropertyChanged("AxInterface")
        End Set
    End Property
    
    ''' <summary>
    ''' Order 6 puts ErrClass after all four list elements, unlike the shorter R classes, where it
    ''' is second.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=6)>  _
    Public Property ErrClass() As UInteger
        Get
            Return Me.errClassField
        End Get
        Set
            Me.errClassField = value
            Me.RaisePropertyChanged("ErrClass")
        End Set
    End Property
    
    ''' <summary>
    ''' ErrNum is always last (Order 7), so added elements must take Order values that keep the
    ''' intended sequence.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=7)>  _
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
    
    ''' <summary>
    ''' Builds a new PropertyChangedEventArgs on each call, so every notice carries its own name.
    ''' </summary>
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

End Namespace
