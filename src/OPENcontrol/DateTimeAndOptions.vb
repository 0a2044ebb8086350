' Defines XML-serializable message classes in the urn:OPENcontrol namespace for three exchanges:
' reading a code number, reading options, and reading or setting a date and time. Each exchange
' pairs a request class with a response class whose name ends in R. The Get requests have no data
' members, while SetDateTime carries six date-time parts. Every response starts with retval, ends
' with ErrClass and ErrNum, and puts its payload between them. Every property wraps a private
' field, and each setter stores the value and then raises PropertyChanged through the class's own
' RaisePropertyChanged, so any bound view refreshes after each assignment.
Option Strict On
Option Explicit On


Namespace OPENcontrol
    
    ''' <summary>
    ''' Request with no data members, so XmlSerializer writes it as an element with no children.
    ''' AnonymousType means the class maps to an unnamed schema type, and the element name comes
    ''' from whatever contains it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="urn:OPENcontrol")>  _
    Public Class GetCodeNumber
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' VB backs this event with a hidden field named PropertyChangedEvent, and
        ''' RaisePropertyChanged reads that field directly.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Each class in this file has its own copy of this helper, because each class inherits
        ''' only from Object and shares no base type.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Copying the delegate into a local before testing it means that if another thread
            ' removes the last handler between the test and the call, the call still uses the
            ' non-Nothing copy.
            Dim handler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            ' With no subscribers the delegate is Nothing, and nothing is invoked.
            If (Not (handler) Is Nothing) Then
                handler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' Response to GetCodeNumber: retval, then two nullable strings, then the error pair.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="urn:OPENcontrol")>  _
    Public Class GetCodeNumberR
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Return value kept as an unsigned 16-bit number, 0 to 65535. Nothing in this class
        ''' interprets it.
        ''' </summary>
        Private retvalField As UShort
        
        Private CodeNumberField As String
        
        Private SwVersionField As String
        
        Private ErrClassField As UInteger
        
        Private ErrNumField As UInteger
        
        ''' <summary>
        ''' The Order values fix the sequence of child elements, written and expected as retval,
        ''' CodeNumber, SwVersion, ErrClass, ErrNum. XmlSerializer requires Order on every element
        ''' member once any member has it, so a property added later needs its own unique Order.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property retval() As UShort
            Get
                Return Me.retvalField
            End Get
            Set
                Me.retvalField = value
                ' The event is raised on every assignment, even when the same value is stored
                ' again. The string must match the property name, so renaming the property means
                ' editing this literal as well.
                Me.RaisePropertyChanged("retval")
            End Set
        End Property
        
        ''' <summary>
        ''' IsNullable makes a Nothing string serialize as an element marked xsi:nil="true" instead
        ''' of being left out. Such an element reads back as Nothing, which stays distinct from an
        ''' empty string.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=1)>  _
        Public Property CodeNumber() As String
            Get
                Return Me.CodeNumberField
            End Get
            Set
                Me.CodeNumberField = value
                Me.RaisePropertyChanged("CodeNumber")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=2)>  _
        Public Property SwVersion() As String
            Get
                Return Me.SwVersionField
            End Get
            Set
                Me.SwVersionField = value
                Me.RaisePropertyChanged("SwVersion")
            End Set
        End Property
        
        ''' <summary>
        ''' ErrClass and ErrNum are unsigned 32-bit, 0 to 4294967295. Text in the XML that is
        ''' negative or larger makes deserialization throw instead of wrapping.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property ErrClass() As UInteger
            Get
                Return Me.ErrClassField
            End Get
            Set
                Me.ErrClassField = value
                Me.RaisePropertyChanged("ErrClass")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property ErrNum() As UInteger
            Get
                ' Plain field read: the value reflects only the last assignment or
                ' deserialization, and the class holds no other state.
                Return Me.ErrNumField
            End Get
            Set
                Me.ErrNumField = value
                Me.RaisePropertyChanged("ErrNum")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim handler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (handler) Is Nothing) Then
                handler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' Request with no data members, answered by GetOptionsR.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="urn:OPENcontrol")>  _
    Public Class GetOptions
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Same delegate-copy pattern as the other classes. Nothing raises a property notification
        ''' here, because the class has no properties.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim handler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (handler) Is Nothing) Then
                handler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' Response to GetOptions: retval, two nullable byte arrays, a nullable version string, then
    ''' the error pair, in Orders 0 through 5.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="urn:OPENcontrol")>  _
    Public Class GetOptionsR
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private retvalField As UShort
        
        ''' <summary>
        ''' The array is held by reference. The getter returns this same array, and the setter keeps
        ''' the caller's array, so changing elements through either reference alters this object
        ''' without raising PropertyChanged.
        ''' </summary>
        Private OptionField() As Byte
        
        Private SecurLevelField() As Byte
        
        Private SwVersionField As String
        
        Private ErrClassField As UInteger
        
        Private ErrNumField As UInteger
        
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
        ''' base64Binary writes the bytes as base64 text, so an array of the bytes 1, 2, 3 becomes
        ''' AQID. A Nothing array becomes xsi:nil because of IsNullable, and an empty array becomes
        ''' an empty element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary", IsNullable:=true, Order:=1)>  _
        Public Property [Option]() As Byte()
            Get
                Return Me.OptionField
            End Get
            Set
                Me.OptionField = value
                ' The literal is Option without brackets. In [Option] the brackets only escape the
                ' VB keyword and are not part of the property name that listeners compare against.
                Me.RaisePropertyChanged("Option")
            End Set
        End Property
        
        ''' <summary>
        ''' Same encoding and nil rules as Option. The two arrays are independent, and no length
        ''' relation between them is enforced here.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary", IsNullable:=true, Order:=2)>  _
        Public Property SecurLevel() As Byte()
            Get
                Return Me.SecurLevelField
            End Get
            Set
                Me.SecurLevelField = value
                Me.RaisePropertyChanged("SecurLevel")
            End Set
        End Property
        
        ''' <summary>
        ''' SwVersion is at Order 3 here but Order 2 in GetCodeNumberR, because this response places
        ''' two byte-array elements before it.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=3)>  _
        Public Property SwVersion() As String
            Get
                Return Me.SwVersionField
            End Get
            Set
                Me.SwVersionField = value
                Me.RaisePropertyChanged("SwVersion")
            End Set
        End Property
        
        ''' <summary>
        ''' The error pair is at Orders 4 and 5 here. Each response numbers its own sequence from
        ''' zero.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property ErrClass() As UInteger
            Get
                Return Me.ErrClassField
            End Get
            Set
                Me.ErrClassField = value
                Me.RaisePropertyChanged("ErrClass")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
        Public Property ErrNum() As UInteger
            Get
                Return Me.ErrNumField
            End Get
            Set
                Me.ErrNumField = value
                Me.RaisePropertyChanged("ErrNum")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim handler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (handler) Is Nothing) Then
                handler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' Request with no data members, answered by GetDateTimeR.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="urn:OPENcontrol")>  _
    Public Class GetDateTime
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' The string passed in is whatever the caller supplies. This class has no properties, so
        ''' no caller inside it passes one.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim handler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (handler) Is Nothing) Then
                handler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' Response to GetDateTime: retval, six date-time parts, then the error pair, nine elements in
    ''' all.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="urn:OPENcontrol")>  _
    Public Class GetDateTimeR
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private retvalField As UShort
        
        ''' <summary>
        ''' Each date-time part is its own UShort with no range or calendar check. Any value from 0
        ''' to 65535, such as Month 13 or Day 31 in February, is stored and serialized unchanged.
        ''' </summary>
        Private YearField As UShort
        
        Private MonthField As UShort
        
        Private DayField As UShort
        
        Private HourField As UShort
        
        Private MinuteField As UShort
        
        Private SecondField As UShort
        
        Private ErrClassField As UInteger
        
        Private ErrNumField As UInteger
        
        ''' <summary>
        ''' The sequence is retval at Order 0, Year through Second at Orders 1 to 6, then ErrClass
        ''' and ErrNum at Orders 7 and 8.
        ''' </summary>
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
        Public Property Year() As UShort
            Get
                Return Me.YearField
            End Get
            Set
                Me.YearField = value
                ' Each part raises its own notification. Setting all six parts fires six events,
                ' and a listener can observe a mix of old and new parts between them.
                Me.RaisePropertyChanged("Year")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property Month() As UShort
            Get
                Return Me.MonthField
            End Get
            Set
                Me.MonthField = value
                Me.RaisePropertyChanged("Month")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property Day() As UShort
            Get
                Return Me.DayField
            End Get
            Set
                Me.DayField = value
                Me.RaisePropertyChanged("Day")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property Hour() As UShort
            Get
                Return Me.HourField
            End Get
            Set
                Me.HourField = value
                Me.RaisePropertyChanged("Hour")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
        Public Property Minute() As UShort
            Get
                Return Me.MinuteField
            End Get
            Set
                Me.MinuteField = value
                Me.RaisePropertyChanged("Minute")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=6)>  _
        Public Property Second() As UShort
            Get
                Return Me.SecondField
            End Get
            Set
                Me.SecondField = value
                Me.RaisePropertyChanged("Second")
            End Set
        End Property
        
        ''' <summary>
        ''' The error fields sit after the whole date, so a reader must consume all six parts before
        ''' reaching them.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=7)>  _
        Public Property ErrClass() As UInteger
            Get
                Return Me.ErrClassField
            End Get
            Set
                Me.ErrClassField = value
                Me.RaisePropertyChanged("ErrClass")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=8)>  _
        Public Property ErrNum() As UInteger
            Get
                Return Me.ErrNumField
            End Get
            Set
                Me.ErrNumField = value
                Me.RaisePropertyChanged("ErrNum")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' No equality check happens before this helper is called, so a listener is told about
        ''' every assignment, changed or not.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim handler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (handler) Is Nothing) Then
                handler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' Request that carries a date and time: the same six parts as GetDateTimeR, but without retval
    ''' or error fields.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="urn:OPENcontrol")>  _
    Public Class SetDateTime
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' No range check applies here either. The values are sent exactly as assigned, and a Year
        ''' above 9999 or an Hour of 24 is accepted by this class.
        ''' </summary>
        Private YearField As UShort
        
        Private MonthField As UShort
        
        Private DayField As UShort
        
        Private HourField As UShort
        
        Private MinuteField As UShort
        
        Private SecondField As UShort
        
        ''' <summary>
        ''' With no retval ahead of it, Year starts at Order 0 and Second ends at Order 5.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Year() As UShort
            Get
                Return Me.YearField
            End Get
            Set
                Me.YearField = value
                Me.RaisePropertyChanged("Year")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property Month() As UShort
            Get
                Return Me.MonthField
            End Get
            Set
                Me.MonthField = value
                Me.RaisePropertyChanged("Month")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property Day() As UShort
            Get
                Return Me.DayField
            End Get
            Set
                Me.DayField = value
                Me.RaisePropertyChanged("Day")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property Hour() As UShort
            Get
                Return Me.HourField
            End Get
            Set
                Me.HourField = value
                Me.RaisePropertyChanged("Hour")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property Minute() As UShort
            Get
                Return Me.MinuteField
            End Get
            Set
                Me.MinuteField = value
                Me.RaisePropertyChanged("Minute")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
        Public Property Second() As UShort
            Get
                Return Me.SecondField
            End Get
            Set
                Me.SecondField = value
                ' Only Second and the other parts exist, so no fractional seconds or time zone can
                ' be expressed in this message.
                Me.RaisePropertyChanged("Second")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' The hidden PropertyChangedEvent field belongs to this class alone, so subscribers of
        ''' other classes in this file are never called from here.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim handler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (handler) Is Nothing) Then
                handler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' Response to SetDateTime that carries only status: retval plus the error pair, at Orders 0 to
    ''' 2.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="urn:OPENcontrol")>  _
    Public Class SetDateTimeR
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' A value type, so a fresh instance holds 0 until it is assigned or deserialized. An
        ''' element missing from the XML also leaves it at 0.
        ''' </summary>
        Private retvalField As UShort
        
        Private ErrClassField As UInteger
        
        Private ErrNumField As UInteger
        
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
        ''' The same ErrClass and ErrNum pair ends every response in this file, so code that reads
        ''' the errors can rely on these two names across all four response classes.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property ErrClass() As UInteger
            Get
                Return Me.ErrClassField
            End Get
            Set
                Me.ErrClassField = value
                Me.RaisePropertyChanged("ErrClass")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property ErrNum() As UInteger
            Get
                Return Me.ErrNumField
            End Get
            Set
                Me.ErrNumField = value
                Me.RaisePropertyChanged("ErrNum")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' The local copy taken below keeps the null test and the call on the same delegate
        ''' instance.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim handler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (handler) Is Nothing) Then
                handler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
End Namespace
