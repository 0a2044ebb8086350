' Defines XML-serializable message types in the urn:OPENcontrol namespace, paired by name: a
' serial-number query and text and binary file transfers by path name. Each type ending in R
' carries a retval value and ErrClass and ErrNum numbers, plus any payload. Each class keeps its
' values in private fields. Every property setter stores the value and then calls the class's own
' RaisePropertyChanged, so listeners hear of every assignment, including those XmlSerializer makes
' while reading a document. XmlElement Order attributes fix the element sequence, and the classes
' share no state with one another.
Option Strict On
Option Explicit On


Namespace OPENcontrol
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="urn:OPENcontrol")>  _
    Partial Public Class GetSerialNumber
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' GetSerialNumber has no properties, so an instance serializes to an empty element
        ''' carrying only its namespace; the event is declared because the class implements
        ''' INotifyPropertyChanged.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Every class declares its own copy of this helper, because none of them inherits from
        ''' anything but Object.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' PropertyChangedEvent is the hidden delegate field Visual Basic creates behind the
            ' PropertyChanged event. Copying it to a local before the check means a handler
            ' removed on another thread between the test and the call cannot turn the invocation
            ' into a null reference.
            Dim handler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (handler) Is Nothing) Then
                ' The sender is this instance, and the argument carries the exact name the setter
                ' passed. A misspelled name would still raise the event, but bindings keyed on the
                ' real property name would not refresh.
                handler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="urn:OPENcontrol")>  _
    Partial Public Class GetSerialNumberR
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' retval is a 16-bit unsigned value ranging 0 to 65535, written as xs:unsignedShort; if
        ''' its element is absent when reading, the field keeps its default of 0.
        ''' </summary>
        Private retvalField As UShort
        
        ''' <summary>
        ''' SerialNumber stays Nothing until it is set. Because its element is declared nullable, a
        ''' Nothing value is written as an element marked xsi:nil="true" rather than being left out.
        ''' </summary>
        Private SerialNumberField As String
        
        ''' <summary>
        ''' ErrClass and ErrNum are 32-bit unsigned values ranging 0 to 4294967295, so a negative
        ''' number such as -1 in the XML cannot be read into them.
        ''' </summary>
        Private ErrClassField As UInteger
        
        ''' <summary>
        ''' Order values 0 to 3 make the output read retval, SerialNumber, ErrClass, ErrNum,
        ''' whatever order the properties are declared in.
        ''' </summary>
        Private ErrNumField As UInteger
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property retval() As UShort
            Get
                Return Me.retvalField
            End Get
            Set
                Me.retvalField = value
                ' The event fires on every assignment, even when the new value equals the old one,
                ' so a listener can see retval reported twice with the same number.
                Me.RaisePropertyChanged("retval")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=1)>  _
        Public Property SerialNumber() As String
            Get
                Return Me.SerialNumberField
            End Get
            Set
                Me.SerialNumberField = value
                Me.RaisePropertyChanged("SerialNumber")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property ErrClass() As UInteger
            Get
                Return Me.ErrClassField
            End Get
            Set
                Me.ErrClassField = value
                Me.RaisePropertyChanged("ErrClass")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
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
        ''' With no subscribers the handler is Nothing and the call is skipped, so setters also work
        ''' on instances nobody listens to.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim handler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (handler) Is Nothing) Then
                handler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="urn:OPENcontrol")>  _
    Partial Public Class PutFile
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Data carries the file content as a String, not as bytes, so it is written as XML text
        ''' with markup characters escaped; PutBinaryFile offers a base64 Byte() field for raw
        ''' bytes.
        ''' </summary>
        Private DataField As String
        
        ''' <summary>
        ''' Size is kept apart from Data, and nothing in this class compares the two, so the caller
        ''' must set them consistently. As a UInteger it tops out at 4294967295.
        ''' </summary>
        Private SizeField As UInteger
        
        ''' <summary>
        ''' PathName is the third element (Order 2), after Data and Size; editing the Order values
        ''' changes the element sequence that is written.
        ''' </summary>
        Private PathNameField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=0)>  _
        Public Property Data() As String
            Get
                Return Me.DataField
            End Get
            Set
                Me.DataField = value
                Me.RaisePropertyChanged("Data")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property Size() As UInteger
            Get
                Return Me.SizeField
            End Get
            Set
                Me.SizeField = value
                Me.RaisePropertyChanged("Size")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=2)>  _
        Public Property PathName() As String
            Get
                Return Me.PathNameField
            End Get
            Set
                Me.PathNameField = value
                Me.RaisePropertyChanged("PathName")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Same guarded raise as in the other classes; the name passed in identifies which of Data,
        ''' Size or PathName changed.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim handler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (handler) Is Nothing) Then
                handler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="urn:OPENcontrol")>  _
    Partial Public Class PutFileR
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' PutFileR carries no payload, only retval and the two error numbers, written in Order 0
        ''' to 2.
        ''' </summary>
        Private retvalField As UShort
        
        Private ErrClassField As UInteger
        
        Private ErrNumField As UInteger
        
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
        
        '''<remarks/>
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
        ''' Raising with the property name lets a listener tell retval from ErrClass or ErrNum
        ''' changes.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim handler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (handler) Is Nothing) Then
                handler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="urn:OPENcontrol")>  _
    Partial Public Class GetFile
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' PathName comes first here (Order 0) and Size second, the reverse of the order PutFile
        ''' gives these two fields.
        ''' </summary>
        Private PathNameField As String
        
        Private SizeField As UInteger
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=0)>  _
        Public Property PathName() As String
            Get
                Return Me.PathNameField
            End Get
            Set
                Me.PathNameField = value
                Me.RaisePropertyChanged("PathName")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property Size() As UInteger
            Get
                Return Me.SizeField
            End Get
            Set
                Me.SizeField = value
                Me.RaisePropertyChanged("Size")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Raised from both setters of GetFile, once per assignment.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim handler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (handler) Is Nothing) Then
                handler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="urn:OPENcontrol")>  _
    Partial Public Class GetFileR
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' The five elements are written as retval, Size, Data, ErrClass, ErrNum, following Order 0
        ''' to 4, so Size precedes the Data it goes with.
        ''' </summary>
        Private retvalField As UShort
        
        Private SizeField As UInteger
        
        ''' <summary>
        ''' Data is a nullable String, as in PutFile, so a Nothing value is sent as a nil-marked
        ''' element rather than omitted.
        ''' </summary>
        Private DataField As String
        
        Private ErrClassField As UInteger
        
        Private ErrNumField As UInteger
        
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
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property Size() As UInteger
            Get
                Return Me.SizeField
            End Get
            Set
                Me.SizeField = value
                Me.RaisePropertyChanged("Size")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=2)>  _
        Public Property Data() As String
            Get
                Return Me.DataField
            End Get
            Set
                Me.DataField = value
                Me.RaisePropertyChanged("Data")
            End Set
        End Property
        
        '''<remarks/>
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
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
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
        ''' Null-guarded the same way as the request classes, so deserializing into an instance with
        ''' no listeners raises nothing.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim handler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (handler) Is Nothing) Then
                handler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="urn:OPENcontrol")>  _
    Partial Public Class PutBinaryFile
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Data is written as base64 text, where every 3 bytes become 4 characters. A 4-byte array,
        ''' for example, encodes to 8 characters ending in two padding signs, and Nothing is written
        ''' as a nil-marked element.
        ''' </summary>
        Private DataField() As Byte
        
        ''' <summary>
        ''' Unlike PutFile, this type has no Size element; the byte count is simply the array's
        ''' Length.
        ''' </summary>
        Private PathNameField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary", IsNullable:=true, Order:=0)>  _
        Public Property Data() As Byte()
            Get
                Return Me.DataField
            End Get
            Set
                ' Only the array reference is stored. Later edits to the caller's array therefore
                ' change what gets serialized, and such in-place edits raise no event.
                Me.DataField = value
                Me.RaisePropertyChanged("Data")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=1)>  _
        Public Property PathName() As String
            Get
                Return Me.PathNameField
            End Get
            Set
                Me.PathNameField = value
                Me.RaisePropertyChanged("PathName")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Called by both setters after each store, so listeners read the new value when notified.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim handler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (handler) Is Nothing) Then
                handler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="urn:OPENcontrol")>  _
    Partial Public Class PutBinaryFileR
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' The elements and their order match PutFileR exactly: retval, ErrClass, ErrNum.
        ''' </summary>
        Private retvalField As UShort
        
        Private ErrClassField As UInteger
        
        Private ErrNumField As UInteger
        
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
        
        '''<remarks/>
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
        ''' As in every class here, a missing handler simply means the notification is skipped.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim handler As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (handler) Is Nothing) Then
                handler(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
End Namespace
