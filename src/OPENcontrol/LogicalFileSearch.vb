' Defines XML-serializable request and reply messages in the urn:OPENcontrol namespace for
' changing a path's attributes and for a first/next/close file search. Each reply class, named
' with a trailing R, ends with the same three elements: an unsigned short retval, then ErrClass
' and ErrNum. The search messages connect through one UInteger Finder value. The FindFirst reply
' returns it, and the FindNext and FindClose requests send a value of the same type. Every class
' stores state only in private backing fields. Every property setter writes its field and then
' raises PropertyChanged, so XmlSerializer and UI bindings both work through the same setters.
Option Strict On
Option Explicit On


Namespace OPENcontrol
    
    ''' <summary>
    ''' AnonymousType means the class gets no named schema type of its own and maps to an inline
    ''' element type in urn:OPENcontrol. Moving it to another namespace changes the XML that peers
    ''' must accept.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="urn:OPENcontrol")>  _
    Public Class LogFSChangeFileAttrib
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Starts as Nothing. Because the property is marked IsNullable, a Nothing path is written
        ''' as an empty element flagged xsi:nil instead of being left out.
        ''' </summary>
        Private pathNameField As String
        
        ''' <summary>
        ''' Unsigned 32-bit, default 0. If the Add element is missing on deserialization, the value
        ''' stays 0 because XmlSerializer does not touch members it finds no element for.
        ''' </summary>
        Private addField As UInteger
        
        Private removeField As UInteger
        
        ''' <summary>
        ''' Order values 0 to 2 fix the element sequence PathName, Add, Remove. Once any member
        ''' carries Order, XmlSerializer requires it on every element member, so a new property
        ''' needs its own unused Order number.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=0)>  _
        Public Property PathName() As String
            Get
                Return Me.pathNameField
            End Get
            Set
                ' The field is stored before the event fires, so a handler that reads PathName
                ' sees the new value. There is no equality check, so assigning the same string
                ' again still raises PropertyChanged.
                Me.pathNameField = value
                Me.RaisePropertyChanged("PathName")
            End Set
        End Property
        
        ''' <summary>
        ''' UInteger maps to xs:unsignedInt. Text that is negative or above 4294967295 makes
        ''' deserialization throw instead of wrapping around.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property Add() As UInteger
            Get
                Return Me.addField
            End Get
            Set
                Me.addField = value
                Me.RaisePropertyChanged("Add")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property Remove() As UInteger
            Get
                Return Me.removeField
            End Get
            Set
                Me.removeField = value
                Me.RaisePropertyChanged("Remove")
            End Set
        End Property
        
        ''' <summary>
        ''' With no subscribers, RaiseEvent is a no-op, so setters cost little when nothing is
        ''' bound.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Protected so that derived types can raise notifications. The string must match the
        ''' property name exactly, e.g. "Add", because listeners compare names as plain text.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply paired by name with LogFSChangeFileAttrib. It carries only a result code and two error
    ''' numbers, with no echo of the path.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="urn:OPENcontrol")>  _
    Public Class LogFSChangeFileAttribR
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' UShort limits retval to 0..65535. A larger value in the XML fails deserialization.
        ''' </summary>
        Private retvalField As UShort
        
        Private errClassField As UInteger
        
        Private errNumField As UInteger
        
        ''' <summary>
        ''' The element name comes from the property name, so the lowercase retval appears in the
        ''' XML as written. Renaming the property to match the other casing would change the wire
        ''' format.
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
        ''' ErrClass and ErrNum default to 0 when their elements are absent, so 0 also means "not
        ''' supplied".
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
        
        ''' <summary>
        ''' Order 2 keeps ErrNum after ErrClass. Swapping the Order values reverses them in the
        ''' output.
        ''' </summary>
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
    ''' Search-start request holding a single element, the name to search for.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="urn:OPENcontrol")>  _
    Public Class LogFSFindFirst
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private fileNameField As String
        
        ''' <summary>
        ''' IsNullable makes a Nothing FileName go out as an xsi:nil element, so the element is
        ''' always present in the request.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=0)>  _
        Public Property FileName() As String
            Get
                Return Me.fileNameField
            End Get
            Set
                Me.fileNameField = value
                Me.RaisePropertyChanged("FileName")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply to LogFSFindFirst. It has five ordered elements: retval, FindData, Finder, ErrClass,
    ''' ErrNum. Finder sits between the data and the error numbers, so readers must not assume the
    ''' error fields come directly after retval.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="urn:OPENcontrol")>  _
    Public Class LogFSFindFirstR
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private retvalField As UShort
        
        ''' <summary>
        ''' Holds a FILEFINDDATA instance, serialized as a nested FindData element using that type's
        ''' own XML mapping.
        ''' </summary>
        Private findDataField As FILEFINDDATA
        
        Private finderField As UInteger
        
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
        Public Property FindData() As FILEFINDDATA
            Get
                Return Me.findDataField
            End Get
            Set
                ' The value is stored as passed and raises "FindData". Changing members inside the
                ' held FILEFINDDATA afterwards does not raise an event from this class.
                Me.findDataField = value
                Me.RaisePropertyChanged("FindData")
            End Set
        End Property
        
        ''' <summary>
        ''' Same UInteger type as Finder in LogFSFindNext and LogFSFindClose, so the value can be
        ''' copied into those requests without conversion.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property Finder() As UInteger
            Get
                Return Me.finderField
            End Get
            Set
                Me.finderField = value
                Me.RaisePropertyChanged("Finder")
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
    ''' Continuation request that carries only a Finder. Unlike LogFSFindFirst, it sends no file
    ''' name.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="urn:OPENcontrol")>  _
    Public Class LogFSFindNext
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Default 0 until set. Sending an unset request therefore sends Finder 0.
        ''' </summary>
        Private finderField As UInteger
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Finder() As UInteger
            Get
                Return Me.finderField
            End Get
            Set
                Me.finderField = value
                Me.RaisePropertyChanged("Finder")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="urn:OPENcontrol")>  _
    Public Class LogFSFindNextR
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' The reply layout matches LogFSFindFirstR except that Order 2 holds a Boolean Found
        ''' instead of a Finder.
        ''' </summary>
        Private retvalField As UShort
        
        Private findDataField As FILEFINDDATA
        
        ''' <summary>
        ''' Defaults to False, so a reply missing its Found element reads as False.
        ''' </summary>
        Private foundField As Boolean
        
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
        Public Property FindData() As FILEFINDDATA
            Get
                Return Me.findDataField
            End Get
            Set
                Me.findDataField = value
                Me.RaisePropertyChanged("FindData")
            End Set
        End Property
        
        ''' <summary>
        ''' Boolean maps to xs:boolean, which accepts true, false, 1 and 0 on input. XmlSerializer
        ''' always writes the words true or false.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property Found() As Boolean
            Get
                Return Me.foundField
            End Get
            Set
                Me.foundField = value
                Me.RaisePropertyChanged("Found")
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
    ''' Request that carries only the Finder, with the same shape as LogFSFindNext but a separate
    ''' element type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="urn:OPENcontrol")>  _
    Public Class LogFSFindClose
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Default 0 until assigned, as in the other request classes.
        ''' </summary>
        Private finderField As UInteger
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Finder() As UInteger
            Get
                Return Me.finderField
            End Get
            Set
                Me.finderField = value
                Me.RaisePropertyChanged("Finder")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply with only retval, ErrClass and ErrNum, the same three elements that end every reply
    ''' class here.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="urn:OPENcontrol")>  _
    Public Class LogFSFindCloseR
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' UShort like the other retval fields, so one 0..65535 range applies to every reply.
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
        
        ''' <summary>
        ''' ErrNum is the last element at Order 2. Any new property would need Order 3 or higher to
        ''' keep the existing sequence.
        ''' </summary>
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
        ''' Each class declares its own PropertyChanged with no shared base type, so a change to
        ''' notification behaviour must be made in every class.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' A new PropertyChangedEventArgs is created on every call, even when the event has no
        ''' subscribers.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
