' Holds plain data classes that XmlSerializer maps to and from XML elements in the urn:OPENcontrol
' namespace, with each property written as a child element in the sequence fixed by its Order
' value. Classes without a trailing R carry inputs such as ProcNum, Value and Mode. Classes ending
' in R carry retval, ErrClass and ErrNum, and GetVarJOGR also carries a Double Value. Every setter
' stores its field and then raises PropertyChanged through the class's own RaisePropertyChanged,
' so listeners see each assignment. The classes share no state and need no call order.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Xml.Serialization

Namespace OPENcontrol
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="urn:OPENcontrol")>  _
    Partial Public Class SetManMovDirectionR
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' retval starts at 0, like every numeric field here. XmlSerializer writes value-type
        ''' members unconditionally, so an instance that was never filled still serializes a retval
        ''' element holding 0.
        ''' </summary>
        Private retvalField As UShort
        
        ''' <summary>
        ''' As UInteger values, ErrClass and ErrNum hold 0 to 4294967295. A negative number in
        ''' incoming XML makes deserialization throw instead of storing anything.
        ''' </summary>
        Private errClassField As UInteger
        
        Private errNumField As UInteger
        
        ''' <summary>
        ''' Order 0 puts retval first among the child elements. Once one member has an Order, every
        ''' serialized member of the class needs one, so a new property here must also get an Order,
        ''' for example 3.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property retval() As UShort
            Get
                Return Me.retvalField
            End Get
            Set
                Me.retvalField = value
                ' The event is raised on every assignment, even when the new value equals the old
                ' one, so listeners must tolerate notifications that carry no actual change.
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
                ' The literal must match the property name exactly, including case, because
                ' binding code looks the property up by this string. Renaming ErrClass means
                ' editing this text too.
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
        
        ''' <summary>
        ''' VB backs this event with a hidden PropertyChangedEvent delegate field, which
        ''' RaisePropertyChanged reads directly. Handlers attached with AddHandler are combined into
        ''' that delegate.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' The delegate is copied into a local before the test. A handler removed on another
            ' thread between the test and the call therefore cannot leave Nothing to invoke,
            ' because delegates are immutable and the local keeps the list it saw.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            ' With no subscribers the field is Nothing and nothing happens. That is always the
            ' case while XmlSerializer fills a fresh instance, since no one else holds a reference
            ' yet to attach a handler.
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="urn:OPENcontrol")>  _
    Partial Public Class GetVarJOG
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' ProcNum is a UShort, so values from 0 to 65535 round-trip. XML text outside that range
        ''' makes deserialization throw rather than wrap around.
        ''' </summary>
        Private procNumField As UShort
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property ProcNum() As UShort
            Get
                Return Me.procNumField
            End Get
            Set
                Me.procNumField = value
                ' The event fires after the field is written, so a handler that reads ProcNum in
                ' response sees the new value.
                Me.RaisePropertyChanged("ProcNum")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Because the method is Protected, a derived class can raise the event for its own
        ''' properties. Each class here declares its own copy rather than sharing a base class.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="urn:OPENcontrol")>  _
    Partial Public Class GetVarJOGR
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' The R classes each keep their own retval, ErrClass and ErrNum fields. Code that reads
        ''' results must therefore handle each type by name, since they share no interface beyond
        ''' INotifyPropertyChanged.
        ''' </summary>
        Private retvalField As UShort
        
        ''' <summary>
        ''' XmlSerializer converts this Double with XmlConvert, so NaN and the infinities round-trip
        ''' as the XML Schema forms NaN, INF and -INF instead of failing.
        ''' </summary>
        Private valueField As Double
        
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
        
        ''' <summary>
        ''' Order 1 places Value between retval and the two error fields. The element sequence is
        ''' therefore retval, Value, ErrClass, ErrNum.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property Value() As Double
            Get
                Return Me.valueField
            End Get
            Set
                ' Inside this setter, the bare name value is the setter's implicit parameter, not
                ' the Value property, because the parameter is the nearer scope in
                ' case-insensitive VB. The field is set from the incoming argument.
                Me.valueField = value
                Me.RaisePropertyChanged("Value")
            End Set
        End Property
        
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
        
        ''' <summary>
        ''' ErrNum has Order 3 here but Order 2 in the classes without a Value. The numbers are per
        ''' class, and only their relative order shapes the XML.
        ''' </summary>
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
        
        ''' <summary>
        ''' A handler that throws propagates out through this call and then out of the property
        ''' setter, after the field has already been changed.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="urn:OPENcontrol")>  _
    Partial Public Class SetVarJOG
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' ProcNum and Value are both serialized even at their defaults of 0 and 0.0, so a caller
        ''' that never assigns Value still sends 0.
        ''' </summary>
        Private procNumField As UShort
        
        Private valueField As Double
        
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
        
        ''' <summary>
        ''' Order 1 makes Value follow ProcNum inside the element. This matches the position Value
        ''' holds in GetVarJOGR, apart from the retval that precedes it there.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property Value() As Double
            Get
                Return Me.valueField
            End Get
            Set
                ' As in GetVarJOGR, the lowercase value on the right is the setter parameter, so
                ' this line stores the argument rather than reading the property back.
                Me.valueField = value
                Me.RaisePropertyChanged("Value")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Each invocation builds a new PropertyChangedEventArgs, carrying only the changed
        ''' property's name.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="urn:OPENcontrol")>  _
    Partial Public Class SetVarJOGR
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' This class has the same three-field shape as SetManMovDirectionR and SetVarUASR. Only
        ''' the root element name differs, because each class name serves as its default element
        ''' name.
        ''' </summary>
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
                ' The name is passed in lowercase, exactly as the property is declared, so
                ' listeners comparing names with a case-sensitive match must use retval.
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
        
        ''' <summary>
        ''' Subscribers are held by this instance's own delegate, so each object notifies only the
        ''' handlers attached to it.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="urn:OPENcontrol")>  _
    Partial Public Class SetVarUAS
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' ProcNum is the first child element, with Order 0, as in every input class in this
        ''' namespace.
        ''' </summary>
        Private procNumField As UShort
        
        ''' <summary>
        ''' Mode is a UShort like ProcNum. The code puts no limit on it beyond the 0 to 65535 range
        ''' of the type.
        ''' </summary>
        Private modeField As UShort
        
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
        
        ''' <summary>
        ''' Order 1 makes Mode follow ProcNum in the serialized element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property Mode() As UShort
            Get
                Return Me.modeField
            End Get
            Set
                Me.modeField = value
                Me.RaisePropertyChanged("Mode")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' A handler attached twice is invoked twice, because the delegate keeps duplicates.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="urn:OPENcontrol")>  _
    Partial Public Class SetVarUASR
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Like the other R classes, this one starts all three fields at 0. A reply that lacks an
        ''' element leaves the matching property at 0 rather than marking it as absent.
        ''' </summary>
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
                ' Each deserialized element runs this setter, but on a new instance the event has
                ' no listeners, so nothing is notified until handlers are attached afterwards.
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
        
        ''' <summary>
        ''' The local copy is taken once, so handlers added while the event is being raised are not
        ''' called for this change.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="urn:OPENcontrol")>  _
    Partial Public Class GetVarRCM
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Only ProcNum is carried, as in GetVarJOG. The two classes produce the same child
        ''' structure and differ only in the root element name taken from the class name.
        ''' </summary>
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
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            ' The test is the only guard, so with no handlers the setter just stores the value and
            ' returns.
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
End Namespace
