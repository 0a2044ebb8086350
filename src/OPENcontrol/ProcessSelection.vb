' Defines XML payloads in the urn:OPENcontrol namespace for choosing a process, an axis within a
' process and a part program, and for reading back the selected process. Each class whose name
' ends in R carries a UShort retval followed by the UInteger pair ErrClass and ErrNum, and
' GetSelectedProcessR adds ProcNum between them. Values flow through XmlSerializer, which writes
' and reads elements in the sequence fixed by each property's Order. Every setter stores the new
' value and then calls the class's own RaisePropertyChanged with the property name, so bound
' listeners are told of each assignment, including one that repeats the current value.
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
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="urn:OPENcontrol")>  _
    Partial Public Class SelectProcessR
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Backing store for retval; XmlSerializer goes through the property, so deserializing also
        ''' raises PropertyChanged for it.
        ''' </summary>
        Private retvalField As UShort
        
        ''' <summary>
        ''' Unsigned 32-bit value, so a negative number in incoming XML makes deserialization fail
        ''' rather than wrap.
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
                Me.retvalField = value
                ' The notification comes after the store so a handler reading retval sees the new
                ' value, not the old one.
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
                ' The name string must match the property name exactly, or listeners filtering by
                ' name miss the change; it is not checked by the compiler.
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
        ''' Declaring this event makes VB create the hidden PropertyChangedEvent delegate field that
        ''' RaisePropertyChanged reads.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Copying the delegate to a local first means a handler removed after the test below
            ' cannot leave a Nothing delegate to be invoked.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            ' Not applies to the whole Is test here, so the event fires only when at least one
            ' handler is attached and does nothing otherwise.
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="urn:OPENcontrol")>  _
    Partial Public Class GetSelectedProcess
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' The class has no data members, so it serializes to an empty element and nothing in it
        ''' ever calls RaisePropertyChanged.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                ' A new PropertyChangedEventArgs is built per call, carrying only the property
                ' name given by the setter.
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="urn:OPENcontrol")>  _
    Partial Public Class GetSelectedProcessR
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' The layout matches the other reply classes except for ProcNum, which takes Order 1 and
        ''' moves ErrClass and ErrNum to 2 and 3.
        ''' </summary>
        Private retvalField As UShort
        
        ''' <summary>
        ''' Process number returned by the reply, held as an unsigned 16-bit value with range 0 to
        ''' 65535.
        ''' </summary>
        Private procNumField As UShort
        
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
                ' As in the other classes, the event is raised even when the new value equals the
                ' stored one.
                Me.RaisePropertyChanged("retval")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property ProcNum() As UShort
            Get
                Return Me.procNumField
            End Get
            Set
                Me.procNumField = value
                ' Raised after the store, so a listener reading ProcNum during the event gets the
                ' value just set.
                Me.RaisePropertyChanged("ProcNum")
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
                ' Changing any Order value here changes the sequence of elements written, and
                ' incoming XML with the old sequence would then not match.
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
                ' ErrNum is written last among the four elements because of its Order of 3.
                Me.RaisePropertyChanged("ErrNum")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                ' Handlers run on the thread that performed the assignment, including during
                ' deserialization.
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="urn:OPENcontrol")>  _
    Partial Public Class SelectProcAxis
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' ProcNum is written first and AxisName second because of their Order values 0 and 1.
        ''' </summary>
        Private procNumField As UShort
        
        ''' <summary>
        ''' Stored as a single unsigned byte, so the axis is written as a number from 0 to 255, not
        ''' as text.
        ''' </summary>
        Private axisNameField As Byte
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property ProcNum() As UShort
            Get
                Return Me.procNumField
            End Get
            Set
                Me.procNumField = value
                ' The notification uses the literal name "ProcNum", matching the property so
                ' name-filtered listeners react.
                Me.RaisePropertyChanged("ProcNum")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property AxisName() As Byte
            Get
                Return Me.axisNameField
            End Get
            Set
                Me.axisNameField = value
                ' Raised after the byte is stored; out-of-range input fails during XML parsing
                ' before this setter is reached.
                Me.RaisePropertyChanged("AxisName")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                ' Same guarded call as in the other classes: with no subscribers the setter only
                ' stores the value.
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="urn:OPENcontrol")>  _
    Partial Public Class SelectProcAxisR
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Same three-member layout as SelectProcessR and SelectPartProgramR, with retval at Order
        ''' 0.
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
                ' Raised on every assignment, including the one XmlSerializer makes while reading
                ' a reply.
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
                ' ErrClass sits at Order 1, directly after retval, in the serialized element
                ' sequence.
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
                ' ErrNum sits at Order 2 and is the last element written for this class.
                Me.RaisePropertyChanged("ErrNum")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                ' Invoking the local copy keeps the call working even if the event's handler list
                ' changes during the call.
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="urn:OPENcontrol")>  _
    Partial Public Class SelectPartProgram
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Process number sent with the part program name; it is written first because of Order 0.
        ''' </summary>
        Private procNumField As UShort
        
        ''' <summary>
        ''' May hold Nothing; with IsNullable set on the property, Nothing is written as an element
        ''' marked xsi:nil rather than being left out.
        ''' </summary>
        Private pPNameField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property ProcNum() As UShort
            Get
                Return Me.procNumField
            End Get
            Set
                Me.procNumField = value
                ' Notification follows the store so listeners see the updated ProcNum.
                Me.RaisePropertyChanged("ProcNum")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=1)>  _
        Public Property PPName() As String
            Get
                Return Me.pPNameField
            End Get
            Set
                Me.pPNameField = value
                ' An empty string and Nothing differ on the wire: the first gives an empty
                ' element, the second a nil-marked element.
                Me.RaisePropertyChanged("PPName")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                ' No handler means no call, so setting PPName without subscribers has no side
                ' effect beyond storing it.
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="urn:OPENcontrol")>  _
    Partial Public Class SelectPartProgramR
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Same reply layout as the other R classes: retval, then ErrClass, then ErrNum.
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
                ' The literal name must stay "retval" in lower case to match the property as
                ' declared.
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
                ' Raised after the store, so ErrClass read inside a handler already has the new
                ' value.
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
                ' ErrNum at Order 2 is the final element for this reply.
                Me.RaisePropertyChanged("ErrNum")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                ' The guard and local copy follow the same pattern as every other
                ' RaisePropertyChanged in this namespace.
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="urn:OPENcontrol")>  _
    Partial Public Class SelectPartProgramFromDrive
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Same two-member layout as SelectPartProgram, with ProcNum at Order 0 and PPName at Order
        ''' 1.
        ''' </summary>
        Private procNumField As UShort
        
        ''' <summary>
        ''' Like the field in SelectPartProgram, Nothing here serializes as a nil-marked PPName
        ''' element.
        ''' </summary>
        Private pPNameField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property ProcNum() As UShort
            Get
                Return Me.procNumField
            End Get
            Set
                Me.procNumField = value
                ' Notification follows the store, as in the other setters.
                Me.RaisePropertyChanged("ProcNum")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=1)>  _
        Public Property PPName() As String
            Get
                Return Me.pPNameField
            End Get
            Set
                Me.pPNameField = value
                ' Raised for any assignment, including Nothing and a value equal to the current
                ' one.
                Me.RaisePropertyChanged("PPName")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                ' With no subscribers the setter only stores the value; otherwise each attached
                ' handler receives this instance and the property name.
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
End Namespace
