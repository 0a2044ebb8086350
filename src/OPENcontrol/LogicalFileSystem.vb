' Defines XML-serializable message classes in the urn:OPENcontrol namespace, arranged in pairs: a
' request class and a class with the same name plus R that holds the reply. Each property setter
' writes its private backing field and then raises PropertyChanged with the property's name, so an
' observer sees every assignment. The four reply classes share one layout: retval as element 0,
' one payload element at Order 1, then ErrClass and ErrNum. When XmlSerializer reads a reply, it
' runs these setters on a fresh instance that has no subscribers yet, so nothing is notified
' during reading.
Namespace OPENcontrol
    
    ''' <summary>
    ''' AnonymousType:=true keeps this type from appearing as a named complex type in a schema, so
    ''' it is described inline under its element. The namespace argument places its elements in
    ''' urn:OPENcontrol, so incoming elements in any other namespace do not bind to these properties
    ''' and leave them at their defaults.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="urn:OPENcontrol")>  _
    Public Class GetBinaryFile
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Starts as Nothing. Because of the IsNullable setting on PathName, that state is written
        ''' as an xsi:nil element instead of the element being left out.
        ''' </summary>
        Private pathNameField As String
        
        ''' <summary>
        ''' Unsigned and not nullable, so an instance whose Size was never set still writes a Size
        ''' element holding 0, and a negative size cannot be stored.
        ''' </summary>
        Private sizeField As UInteger
        
        ''' <summary>
        ''' Once any member uses Order, XmlSerializer requires every serialized member of the class
        ''' to have one. A property added here without its own Order value makes building the
        ''' serializer fail.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=0)>  _
        Public Property PathName() As String
            Get
                Return Me.pathNameField
            End Get
            Set
                Me.pathNameField = value
                ' The event is raised after the field is written, so a handler that reads PathName
                ' sees the new value. It fires on each assignment, even when the value is the same
                ' as before.
                Me.RaisePropertyChanged("PathName")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property Size() As UInteger
            Get
                Return Me.sizeField
            End Get
            Set
                Me.sizeField = value
                Me.RaisePropertyChanged("Size")
            End Set
        End Property
        
        ''' <summary>
        ''' Declaring the event makes VB create a hidden delegate field named PropertyChangedEvent,
        ''' and RaisePropertyChanged reads that field directly.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Protected, so a derived class can raise the notification for its own properties through
        ''' the same null check.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' The delegate is copied to a local first. If another thread removes the last handler
            ' between the test and the call, the local still holds the earlier invocation list, so
            ' the call does not land on Nothing.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            ' With no subscribers the delegate is Nothing and the method returns without doing
            ' anything. For example, setting Size to 10 on an unobserved instance only updates
            ' sizeField.
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' This is the reply paired by name with GetBinaryFile. Its payload at Order 1 is a byte array,
    ''' where the other replies carry a single value.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="urn:OPENcontrol")>  _
    Public Class GetBinaryFileR
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private retvalField As UShort
        
        ''' <summary>
        ''' The array is kept by reference: the getter returns the same array the setter received.
        ''' Changing its elements afterwards changes this instance's data without raising
        ''' PropertyChanged, because only assigning a new array goes through the setter.
        ''' </summary>
        Private dataField() As Byte
        
        Private errClassField As UInteger
        
        Private errNumField As UInteger
        
        ''' <summary>
        ''' Order:=0 makes retval the first child element. Every reply class in this namespace block
        ''' puts it in the same position.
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
        
        ''' <summary>
        ''' base64Binary makes XmlSerializer write the bytes as Base64 text, so every three bytes
        ''' become four characters. For example, a 300-byte array becomes 400 characters. Because of
        ''' IsNullable, a Nothing array is written as xsi:nil and an empty array as an empty
        ''' element, so a reader can tell the two apart.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary", IsNullable:=true, Order:=1)>  _
        Public Property Data() As Byte()
            Get
                Return Me.dataField
            End Get
            Set
                Me.dataField = value
                Me.RaisePropertyChanged("Data")
            End Set
        End Property
        
        ''' <summary>
        ''' ErrClass and ErrNum are unsigned and not nullable, so both are always written, as 0 when
        ''' never set. A reply that omits them deserializes with 0 in each.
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
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    '''<summary>
    '''Changement du mode sécurité de file system logique
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="urn:OPENcontrol")>  _
    Public Class LogFSSetSecurityLevel
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' The password text is stored exactly as assigned. No step here trims, encodes or checks
        ''' it before it is written as element content.
        ''' </summary>
        Private passwordField As String
        
        Private securityLevelField As SECURITYLEVEL
        
        ''' <summary>
        ''' Because of IsNullable, a Nothing password is written as xsi:nil rather than being
        ''' dropped. That keeps the element present at position 0, ahead of SecurityLevel.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=0)>  _
        Public Property Password() As String
            Get
                Return Me.passwordField
            End Get
            Set
                Me.passwordField = value
                Me.RaisePropertyChanged("Password")
            End Set
        End Property
        
        ''' <summary>
        ''' Written as the element after Password, using the XML mapping of the SECURITYLEVEL type.
        ''' A value that type's mapping does not know makes reading or writing fail in
        ''' XmlSerializer.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property SecurityLevel() As SECURITYLEVEL
            Get
                Return Me.securityLevelField
            End Get
            Set
                Me.securityLevelField = value
                Me.RaisePropertyChanged("SecurityLevel")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' This reply follows the same four-slot layout, but its Order 1 slot is named OldSecurityLevel
    ''' rather than SecurityLevel. Code that reads it must use that property name.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="urn:OPENcontrol")>  _
    Public Class LogFSSetSecurityLevelR
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private retvalField As UShort
        
        ''' <summary>
        ''' Holds a value of the same SECURITYLEVEL type that the request sends, so the two can be
        ''' compared directly without conversion.
        ''' </summary>
        Private oldSecurityLevelField As SECURITYLEVEL
        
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
        Public Property OldSecurityLevel() As SECURITYLEVEL
            Get
                Return Me.oldSecurityLevelField
            End Get
            Set
                Me.oldSecurityLevelField = value
                Me.RaisePropertyChanged("OldSecurityLevel")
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
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    '''<summary>
    '''Récupération du mode sécurité de file system logique
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="urn:OPENcontrol")>  _
    Public Class LogFSGetSecurityLevel
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' The class has no data members, so it serializes as an empty element in urn:OPENcontrol.
        ''' The event and raiser give it the same INotifyPropertyChanged shape as the other message
        ''' classes.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' This is the reply to LogFSGetSecurityLevel. Its Order 1 slot is named SecurityLevel, the
    ''' same name the set request uses, unlike the set reply's OldSecurityLevel.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="urn:OPENcontrol")>  _
    Public Class LogFSGetSecurityLevelR
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private retvalField As UShort
        
        ''' <summary>
        ''' Defaults to the zero value of SECURITYLEVEL until a setter or the serializer assigns it.
        ''' </summary>
        Private securityLevelField As SECURITYLEVEL
        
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
        Public Property SecurityLevel() As SECURITYLEVEL
            Get
                Return Me.securityLevelField
            End Get
            Set
                Me.securityLevelField = value
                Me.RaisePropertyChanged("SecurityLevel")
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
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    '''<summary>
    '''Récupération du réglage "Noms de fichier longs dans le NC"
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="urn:OPENcontrol")>  _
    Public Class LogFSLongFileNames
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Like LogFSGetSecurityLevel, this request carries no properties and serializes as an
        ''' empty element.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    ''' <summary>
    ''' This is the reply to LogFSLongFileNames, with the setting carried at Order 1 between retval
    ''' and the error fields.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="urn:OPENcontrol")>  _
    Public Class LogFSLongFileNamesR
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private retvalField As UShort
        
        ''' <summary>
        ''' A UShort rather than a Boolean, so XmlSerializer reads and writes it as a number. A
        ''' value such as 2 is accepted unchanged, and nothing here limits it to 0 or 1.
        ''' </summary>
        Private useLongFileNamesField As UShort
        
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
        ''' A test such as UseLongFileNames &lt;&gt; 0 treats every nonzero value the same. A
        ''' comparison with 1 would not.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property UseLongFileNames() As UShort
            Get
                Return Me.useLongFileNamesField
            End Get
            Set
                Me.useLongFileNamesField = value
                Me.RaisePropertyChanged("UseLongFileNames")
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
        ''' ErrNum is the last element in every reply. Any property added after it needs an Order
        ''' above 3 to keep the existing sequence.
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
        ''' Same raiser as in the other classes. Each class keeps its own copy because they all
        ''' inherit directly from Object and share no base type.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
End Namespace
