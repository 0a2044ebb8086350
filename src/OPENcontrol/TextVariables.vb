' Defines XML-serializable data classes in the urn:OPENcontrol namespace; XmlSerializer reads and
' writes each one as an element whose children follow the Order number on each property. Most of
' them take one of two shapes: Code, Process, Index and a Size or Len, or retval, sometimes a text
' value, then ErrClass and ErrNum. Each property stores into a private field, and its setter then
' calls RaisePropertyChanged, which raises PropertyChanged for any attached listeners. No member
' checks values or keeps one property consistent with another. Option Strict Off allows implicit
' narrowing here, so assigning an Integer to a UShort property compiles and fails only at run time
' if the value is out of range.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace OPENcontrol

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="urn:OPENcontrol")>  _
Partial Public Class WriteVarDoubleR
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged
    
    ''' <summary>
    ''' Starts at 0 until set. As a UShort it holds 0 through 65535, and XmlSerializer writes it as
    ''' an unsignedShort element.
    ''' </summary>
    Private retvalField As UShort
    
    ''' <summary>
    ''' UInteger fields hold 0 through 4294967295. A negative or larger number in incoming XML makes
    ''' deserialization fail rather than wrap around.
    ''' </summary>
    Private errClassField As UInteger
    
    Private errNumField As UInteger
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
    Public Property retval() As UShort
        Get
            Return Me.retvalField
        End Get
        Set
            ' The field is written before the event is raised, so a handler that reads retval back
            ' already sees the new value.
            Me.retvalField = value
            ' Raised on every assignment, even when the new value equals the old one, so a
            ' listener can be notified repeatedly for the same value.
            Me.RaisePropertyChanged("retval")
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
    Public Property ErrClass() As UInteger
        Get
            Return Me.errClassField
        End Get
        Set
            Me.errClassField = value
            ' The string must match the property name exactly, because a binding that listens for
            ' ErrClass ignores a notification under any other name.
            Me.RaisePropertyChanged("ErrClass")
        End Set
    End Property
    
    '''<remarks/>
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
    
    ''' <summary>
    ''' Listeners attach here. The event argument carries only the property name, not the old or new
    ''' value.
    ''' </summary>
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    ''' <summary>
    ''' Protected, so derived classes and other declarations of this partial class can signal a
    ''' change without going through a setter.
    ''' </summary>
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        ' RaiseEvent does nothing when no handler is attached, so no null check is needed.
        ' Handlers run synchronously on the setter's thread before the setter returns.
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="urn:OPENcontrol")>  _
Partial Public Class ReadVarText
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged
    
    ''' <summary>
    ''' The four fields serialize as Code, Process, Index and Size, in that order. Once any member
    ''' uses Order, XmlSerializer requires every serialized member of the class to have one, so a
    ''' property added later needs its own Order value.
    ''' </summary>
    Private codeField As UShort
    
    Private processField As UShort
    
    Private indexField As UShort
    
    ''' <summary>
    ''' Size is kept exactly as assigned. Nothing in this class ties it to a length or checks it
    ''' against a limit.
    ''' </summary>
    Private sizeField As UShort
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
    Public Property Code() As UShort
        Get
            Return Me.codeField
        End Get
        Set
            Me.codeField = value
            Me.RaisePropertyChanged("Code")
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
    Public Property Process() As UShort
        Get
            Return Me.processField
        End Get
        Set
            Me.processField = value
            Me.RaisePropertyChanged("Process")
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
    Public Property Index() As UShort
        Get
            Return Me.indexField
        End Get
        Set
            Me.indexField = value
            ' Index, like Code and Process, accepts the full 0 to 65535 range because the setter
            ' does no checking.
            Me.RaisePropertyChanged("Index")
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
    Public Property Size() As UShort
        Get
            Return Me.sizeField
        End Get
        Set
            Me.sizeField = value
            Me.RaisePropertyChanged("Size")
        End Set
    End Property
    
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="urn:OPENcontrol")>  _
Partial Public Class ReadVarTextR
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged
    
    Private retvalField As UShort
    
    ''' <summary>
    ''' Starts as Nothing. Because the element is marked IsNullable, a Nothing value is written as a
    ''' Text element with xsi:nil set to true instead of being left out, and that element reads back
    ''' as Nothing.
    ''' </summary>
    Private textField As String
    
    Private errClassField As UInteger
    
    Private errNumField As UInteger
    
    '''<remarks/>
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
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=1)>  _
    Public Property Text() As String
        Get
            Return Me.textField
        End Get
        Set
            Me.textField = value
            ' An empty string is stored and written as an empty Text element, which is distinct
            ' from the nil element written for Nothing.
            Me.RaisePropertyChanged("Text")
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
    Public Property ErrClass() As UInteger
        Get
            Return Me.errClassField
        End Get
        Set
            Me.errClassField = value
            ' ErrClass comes after Text at Order 2, so in the XML it follows the text value rather
            ' than sitting next to retval.
            Me.RaisePropertyChanged("ErrClass")
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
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

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="urn:OPENcontrol")>  _
Partial Public Class WriteVarText
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged
    
    ''' <summary>
    ''' Same four leading members as ReadVarText, in the same order, with Len in the place Size
    ''' holds there and Text added last.
    ''' </summary>
    Private codeField As UShort
    
    Private processField As UShort
    
    Private indexField As UShort
    
    ''' <summary>
    ''' Len is independent of Text. For example, setting Text to "abc" leaves Len at its earlier
    ''' value, such as 0, so a caller that needs the two to agree must set both.
    ''' </summary>
    Private lenField As UShort
    
    ''' <summary>
    ''' Text has Order 4, so it is written after Len. Like the other nullable strings here, Nothing
    ''' is written as a nil element.
    ''' </summary>
    Private textField As String
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
    Public Property Code() As UShort
        Get
            Return Me.codeField
        End Get
        Set
            Me.codeField = value
            Me.RaisePropertyChanged("Code")
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
    Public Property Process() As UShort
        Get
            Return Me.processField
        End Get
        Set
            Me.processField = value
            Me.RaisePropertyChanged("Process")
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
    Public Property Index() As UShort
        Get
            Return Me.indexField
        End Get
        Set
            Me.indexField = value
            Me.RaisePropertyChanged("Index")
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
    Public Property Len() As UShort
        Get
            Return Me.lenField
        End Get
        Set
            ' Any UShort is accepted, including 0 while Text is non-empty, since the setter
            ' compares Len with nothing.
            Me.lenField = value
            Me.RaisePropertyChanged("Len")
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=4)>  _
    Public Property Text() As String
        Get
            Return Me.textField
        End Get
        Set
            Me.textField = value
            Me.RaisePropertyChanged("Text")
        End Set
    End Property
    
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="urn:OPENcontrol")>  _
Partial Public Class WriteVarTextR
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged
    
    ''' <summary>
    ''' Same three members and element order as WriteVarDoubleR, so the two classes produce XML with
    ''' the same child layout and differ only in their element name.
    ''' </summary>
    Private retvalField As UShort
    
    Private errClassField As UInteger
    
    Private errNumField As UInteger
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
    Public Property retval() As UShort
        Get
            Return Me.retvalField
        End Get
        Set
            Me.retvalField = value
            ' Notification follows the store, as in the other setters, so handlers observe the
            ' updated retval.
            Me.RaisePropertyChanged("retval")
        End Set
    End Property
    
    '''<remarks/>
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
    
    '''<remarks/>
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

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="urn:OPENcontrol")>  _
Partial Public Class ReadWarningMsg
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged
    
    ''' <summary>
    ''' The class has no data members, so its XML form is an element with no children. No member
    ''' here calls RaisePropertyChanged; members added in another declaration of the partial class
    ''' can call it the way the other setters do.
    ''' </summary>
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="urn:OPENcontrol")>  _
Partial Public Class ReadWarningMsgR
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged
    
    Private retvalField As UShort
    
    ''' <summary>
    ''' Starts as Nothing. With IsNullable set on the element, Nothing is written as xsi:nil instead
    ''' of being omitted.
    ''' </summary>
    Private warningMsgField As String
    
    Private errClassField As UInteger
    
    Private errNumField As UInteger
    
    '''<remarks/>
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
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=1)>  _
    Public Property WarningMsg() As String
        Get
            Return Me.warningMsgField
        End Get
        Set
            Me.warningMsgField = value
            ' The name raised is "WarningMsg", which matches the property, so bindings on
            ' WarningMsg refresh.
            Me.RaisePropertyChanged("WarningMsg")
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
    Public Property ErrClass() As UInteger
        Get
            Return Me.errClassField
        End Get
        Set
            Me.errClassField = value
            Me.RaisePropertyChanged("ErrClass")
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
    Public Property ErrNum() As UInteger
        Get
            Return Me.errNumField
        End Get
        Set
            Me.errNumField = value
            ' ErrNum is the last child, at Order 3, after retval, WarningMsg and ErrClass.
            Me.RaisePropertyChanged("ErrNum")
        End Set
    End Property
    
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="urn:OPENcontrol")>  _
Partial Public Class ResetSingleTableII
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged
    
    ''' <summary>
    ''' TableNum is the only serialized member, so the element has exactly one child, at Order 0. It
    ''' is 0 if never set.
    ''' </summary>
    Private tableNumField As UShort
    
    ''' <summary>
    ''' XmlSerializer needs a public parameterless constructor to create instances while reading.
    ''' This one only calls the Object constructor, which is what the implicit constructors of the
    ''' other classes do.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
    Public Property TableNum() As UShort
        Get
            Return Me.tableNumField
        End Get
        Set
            Me.tableNumField = value
            ' Raised after the store, and on every assignment, including one that repeats the
            ' current value.
            Me.RaisePropertyChanged("TableNum")
        End Set
    End Property
    
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        ' The same pattern as the other classes: nothing is raised when no listener is attached,
        ' and otherwise each handler runs before the setter returns.
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

End Namespace
