' Defines XML message classes in the urn:OPENcontrol namespace, grouped in pairs: one class holds
' the parameters of a query and a class with the same name plus R holds its answer. Each answer
' class has retval, a payload, ErrClass and ErrNum. XmlSerializer writes and reads each class's
' elements in the sequence set by the Order values on its properties. Every setter stores into its
' backing field and then raises PropertyChanged with the property name, so bound listeners follow
' changes. No class validates values or refers to another, so matching a query to its answer is up
' to the caller.
Imports System.CodeDom.Compiler
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace OPENcontrol
    
    ''' <summary>
    ''' Query with three elements, always written in the order PathName, Selector, ItemCounter.
    ''' AnonymousType means the class has no named schema type of its own. XmlSerializer requires
    ''' Order on every serialized member once any member uses it, so a property added here needs an
    ''' Order value too.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="urn:OPENcontrol")>  _
    Public Class LogFSGetInfo
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Backing store for PathName. It holds Nothing until it is set or deserialized.
        ''' </summary>
        Private pathNameField As String
        
        ''' <summary>
        ''' Unsigned 32-bit value, written as xs:unsignedInt, with a range of 0 to 4294967295. If
        ''' the element is absent when reading, it stays 0.
        ''' </summary>
        Private selectorField As UInteger
        
        ''' <summary>
        ''' Unsigned 16-bit value with a range of 0 to 65535. An XML value above 65535 makes
        ''' deserialization fail instead of wrapping.
        ''' </summary>
        Private itemCounterField As UShort
        
        ''' <summary>
        ''' IsNullable means a Nothing PathName is written as an element carrying xsi:nil="true".
        ''' The element is not left out.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=0)>  _
        Public Property PathName() As String
            Get
                Return Me.pathNameField
            End Get
            Set
                ' The field is assigned before the event is raised, so a handler that reads
                ' PathName already sees the new value.
                Me.pathNameField = value
                ' The event fires on every assignment, even when the new value equals the old one.
                ' Handlers should not expect a real change each time.
                Me.RaisePropertyChanged("PathName")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property Selector() As UInteger
            Get
                Return Me.selectorField
            End Get
            Set
                Me.selectorField = value
                Me.RaisePropertyChanged("Selector")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property ItemCounter() As UShort
            Get
                Return Me.itemCounterField
            End Get
            Set
                Me.itemCounterField = value
                Me.RaisePropertyChanged("ItemCounter")
            End Set
        End Property
        
        ''' <summary>
        ''' RaiseEvent does nothing while this has no subscribers, so setters are fine to call on an
        ''' object nobody observes.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Protected so that a derived class can announce changes to its own properties through the
        ''' same event. The name passed should match the property name exactly for binding to react.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Answer to LogFSGetInfo. Elements are read and written in the order retval, Buffer, ErrClass,
    ''' ErrNum. Any element missing on input leaves its field at 0 or Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="urn:OPENcontrol")>  _
    Public Class LogFSGetInfoR
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Unsigned 16-bit result code, serialized under the lowercase element name retval,
        ''' matching the property name.
        ''' </summary>
        Private retvalField As UShort
        
        ''' <summary>
        ''' Array payload. Nothing and an empty array serialize differently: Nothing gives an
        ''' xsi:nil Buffer element, and an empty array gives an empty Buffer element.
        ''' </summary>
        Private bufferField() As UInteger
        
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
        ''' Each array entry becomes an item child. For example, {1, 2} is written as a Buffer
        ''' element holding item 1 and item 2.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true, Order:=1),  _
         System.Xml.Serialization.XmlArrayItemAttribute("item", IsNullable:=false)>  _
        Public Property Buffer() As UInteger()
            Get
                ' Returns the stored array itself. Changing its elements in place alters this
                ' object without raising PropertyChanged.
                Return Me.bufferField
            End Get
            Set
                ' Only the reference is kept. Later changes to the caller's array show through
                ' Buffer.
                Me.bufferField = value
                Me.RaisePropertyChanged("Buffer")
            End Set
        End Property
        
        ''' <summary>
        ''' Written after the payload. It is an unsigned 32-bit value that stays 0 when absent from
        ''' the XML.
        ''' </summary>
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
        ''' Last element of the answer. It is paired with ErrClass, and the two are read together by
        ''' whatever inspects the error.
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
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Query carrying a single unsigned 16-bit MaxEvents value (0 to 65535). No other element is
    ''' sent with it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="urn:OPENcontrol")>  _
    Public Class GetAvailableCustomEvents
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Defaults to 0 until assigned. That 0 is what gets serialized if the caller never sets
        ''' MaxEvents.
        ''' </summary>
        Private maxEventsField As UShort
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property MaxEvents() As UShort
            Get
                Return Me.maxEventsField
            End Get
            Set
                Me.maxEventsField = value
                Me.RaisePropertyChanged("MaxEvents")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Answer to GetAvailableCustomEvents. Its elements are ordered retval, NumEvents, EventData,
    ''' ErrClass, ErrNum. NumEvents and the length of EventData are stored independently, and
    ''' nothing here keeps them equal, so code reading EventData should check its length rather than
    ''' trust NumEvents.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="urn:OPENcontrol")>  _
    Public Class GetAvailableCustomEventsR
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private retvalField As UShort
        
        ''' <summary>
        ''' Count reported in the answer. It is kept separate from the EventData array.
        ''' </summary>
        Private numEventsField As UShort
        
        ''' <summary>
        ''' Array of MONCUSTOMEVENTINFO entries. It is Nothing until assigned or deserialized.
        ''' </summary>
        Private eventDataField() As MONCUSTOMEVENTINFO
        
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
        Public Property NumEvents() As UShort
            Get
                Return Me.numEventsField
            End Get
            Set
                Me.numEventsField = value
                Me.RaisePropertyChanged("NumEvents")
            End Set
        End Property
        
        ''' <summary>
        ''' As with Buffer above, Nothing becomes an xsi:nil EventData element, and each entry
        ''' becomes an item child.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true, Order:=2),  _
         System.Xml.Serialization.XmlArrayItemAttribute("item", IsNullable:=false)>  _
        Public Property EventData() As MONCUSTOMEVENTINFO()
            Get
                ' Returns the stored array reference. Replacing one of its entries raises no
                ' event.
                Return Me.eventDataField
            End Get
            Set
                Me.eventDataField = value
                Me.RaisePropertyChanged("EventData")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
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
        ''' Final element of this answer, after ErrClass.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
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
    ''' Query with no properties, so it serializes to an empty element. RaisePropertyChanged is kept
    ''' only for the interface and for derived classes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="urn:OPENcontrol")>  _
    Public Class GetSysTick
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Answer to GetSysTick. Its elements are ordered retval, SysTick, ErrClass, ErrNum.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="urn:OPENcontrol")>  _
    Public Class GetSysTickR
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private retvalField As UShort
        
        ''' <summary>
        ''' Double-precision value written as xs:double. It is 0.0 when the element is absent.
        ''' </summary>
        Private sysTickField As Double
        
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
        ''' Assigning the same Double again still raises PropertyChanged, because no comparison is
        ''' made.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property SysTick() As Double
            Get
                Return Me.sysTickField
            End Get
            Set
                Me.sysTickField = value
                Me.RaisePropertyChanged("SysTick")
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
    
    ''' <summary>
    ''' Query with no properties, like GetSysTick. Only its element name reaches the XML.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="urn:OPENcontrol")>  _
    Public Class GetProcessConfNum
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Answer to GetProcessConfNum. Its elements are ordered retval, ProcessConfNum, ErrClass,
    ''' ErrNum.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="urn:OPENcontrol")>  _
    Public Class GetProcessConfNumR
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private retvalField As UShort
        
        ''' <summary>
        ''' Byte maps to xs:unsignedByte, so only 0 to 255 fits. A larger value in the XML makes
        ''' deserialization throw.
        ''' </summary>
        Private processConfNumField As Byte
        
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
        ''' Order 1 places this element between retval and ErrClass.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property ProcessConfNum() As Byte
            Get
                Return Me.processConfNumField
            End Get
            Set
                Me.processConfNumField = value
                Me.RaisePropertyChanged("ProcessConfNum")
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
        ''' Same pattern as in every other class here: each setter passes its own property name to
        ''' this method.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
