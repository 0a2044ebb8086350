' Defines the XML-serializable request and reply payloads, in the urn:OPENcontrol namespace, for
' reading stored history records of several kinds. Each request class carries a read mode and a
' record number, and the log request adds a leading NoHistory integer. Each reply class carries a
' UShort retval, a typed Data record and a pair of UInteger error fields. The XmlElementAttribute
' Order values fix the sequence in which XmlSerializer writes and expects the elements. Every
' setter stores its value and then raises PropertyChanged through the class's own helper, so the
' classes share no state and each instance notifies only its own listeners.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace OPENcontrol
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="urn:OPENcontrol")>  _
    Partial Public Class ReadHistoryEmergMsg
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Holds the read mode, which stays 0 until assigned; the code passes it through without
        ''' checking it against any set of allowed values.
        ''' </summary>
        Private readModeField As Integer
        
        ''' <summary>
        ''' Unsigned, so a record number can only fall between 0 and 4,294,967,295, and a negative
        ''' index cannot be expressed in the message.
        ''' </summary>
        Private recNumField As UInteger
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property ReadMode() As Integer
            Get
                Return Me.readModeField
            End Get
            Set
                Me.readModeField = value
                ' The event is raised only after the field is stored, so a handler that reads
                ' ReadMode sees the new value; it fires on every assignment, even when the value
                ' has not changed.
                Me.RaisePropertyChanged("ReadMode")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property RecNum() As UInteger
            Get
                Return Me.recNumField
            End Get
            Set
                Me.recNumField = value
                ' With no ElementName given, XmlSerializer uses the property name as the element
                ' name, so renaming RecNum changes the XML this class reads and writes.
                Me.RaisePropertyChanged("RecNum")
            End Set
        End Property
        
        ''' <summary>
        ''' Visual Basic creates a hidden PropertyChangedEvent field for this event, and
        ''' RaisePropertyChanged reads that field directly.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Copies the delegate into a local first, so that a handler removed on another thread
            ' between the Nothing check and the call cannot leave a null reference to invoke.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                ' Handlers receive the property name as a plain string, so it must match the
                ' property's declared name exactly or bound listeners will ignore the
                ' notification.
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="urn:OPENcontrol")>  _
    Partial Public Class ReadHistoryEmergMsgR
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Holds the reply's return value; as a UShort it ranges from 0 to 65535 and reads as 0
        ''' until assigned or deserialized.
        ''' </summary>
        Private retvalField As UShort
        
        ''' <summary>
        ''' Holds the emergency history record returned by the read; its Order of 1 places it
        ''' directly after retval in the XML.
        ''' </summary>
        Private dataField As MSGEMERGENCY
        
        ''' <summary>
        ''' Together with ErrNum, this gives the error class and number of the reply; both are
        ''' unsigned and default to 0.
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
                ' The notification name is lowercase "retval" to match the property, which also
                ' makes the XML element name lowercase, unlike the other elements.
                Me.RaisePropertyChanged("retval")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property Data() As MSGEMERGENCY
            Get
                Return Me.dataField
            End Get
            Set
                Me.dataField = value
                ' Raised on each assignment of the whole record; changes made inside the record
                ' object itself do not pass through here and raise nothing on this class.
                Me.RaisePropertyChanged("Data")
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
                Me.RaisePropertyChanged("ErrNum")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Has the same body as the helper in every class here; each class keeps its own copy
        ''' because each declares its own PropertyChanged event.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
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
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="urn:OPENcontrol")>  _
    Partial Public Class ReadHistoryErrorMsg
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Has the same layout and element order as ReadHistoryEmergMsg: ReadMode is element 0 and
        ''' RecNum is element 1.
        ''' </summary>
        Private readModeField As Integer
        
        Private recNumField As UInteger
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property ReadMode() As Integer
            Get
                Return Me.readModeField
            End Get
            Set
                Me.readModeField = value
                ' As in the other requests, the field is assigned first and the notification
                ' follows, so listeners never see a stale value.
                Me.RaisePropertyChanged("ReadMode")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property RecNum() As UInteger
            Get
                Return Me.recNumField
            End Get
            Set
                Me.recNumField = value
                Me.RaisePropertyChanged("RecNum")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' The local copy keeps the check and the invocation working on a single delegate
            ' instance.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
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
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="urn:OPENcontrol")>  _
    Partial Public Class ReadHistoryErrorMsgR
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private retvalField As UShort
        
        ''' <summary>
        ''' Holds the error history record; apart from this type, the reply matches the emergency
        ''' reply field for field.
        ''' </summary>
        Private dataField As MSGERROR
        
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
                ' Keep this string in step with the property name if either changes, because
                ' nothing checks that they match.
                Me.RaisePropertyChanged("retval")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property Data() As MSGERROR
            Get
                Return Me.dataField
            End Get
            Set
                Me.dataField = value
                Me.RaisePropertyChanged("Data")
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
                ' ErrClass is element 2, between Data and ErrNum; moving it would change the
                ' expected element sequence.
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
                ' ErrNum is the last element, at Order 3, in every reply class here.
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
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="urn:OPENcontrol")>  _
    Partial Public Class ReadHistoryLogMsg
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Only the log request carries this field, and it takes Order 0, which shifts the rest:
        ''' ReadMode becomes element 1 and RecNum element 2, where they are 0 and 1 in the other
        ''' requests.
        ''' </summary>
        Private noHistoryField As Integer
        
        Private readModeField As Integer
        
        Private recNumField As UInteger
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property NoHistory() As Integer
            Get
                Return Me.noHistoryField
            End Get
            Set
                Me.noHistoryField = value
                ' Fires the event even when the value is unchanged, the same as every other setter
                ' in these classes.
                Me.RaisePropertyChanged("NoHistory")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property ReadMode() As Integer
            Get
                Return Me.readModeField
            End Get
            Set
                Me.readModeField = value
                ' Uses Order 1 here rather than 0, so the serialized ReadMode follows NoHistory.
                Me.RaisePropertyChanged("ReadMode")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property RecNum() As UInteger
            Get
                Return Me.recNumField
            End Get
            Set
                Me.recNumField = value
                ' The record number keeps the same UInteger range as in the other requests; only
                ' its position in the element order differs.
                Me.RaisePropertyChanged("RecNum")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                ' Passes Me as the sender, so a handler shared across several instances can tell
                ' which message changed.
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="urn:OPENcontrol")>  _
    Partial Public Class ReadHistoryLogMsgR
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private retvalField As UShort
        
        ''' <summary>
        ''' Holds the log history record returned in reply to a ReadHistoryLogMsg request.
        ''' </summary>
        Private dataField As MSGLOGS
        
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
                ' The lowercase name again matches both the property and the serialized element
                ' name.
                Me.RaisePropertyChanged("retval")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property Data() As MSGLOGS
            Get
                Return Me.dataField
            End Get
            Set
                Me.dataField = value
                ' Replacing the record raises "Data", but nothing here copies the record, so the
                ' caller and this object share whatever object is assigned.
                Me.RaisePropertyChanged("Data")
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
                ' Reports the error number; alongside ErrClass it makes up the reply's error pair.
                Me.RaisePropertyChanged("ErrNum")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Uses the same local-copy guard as every other helper, for the same race between
            ' checking and invoking the handler.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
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
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="urn:OPENcontrol")>  _
    Partial Public Class ReadHistoryAnomalyMsg
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' The anomaly request uses the two-field layout of the emergency and error requests, with
        ''' ReadMode at Order 0 and RecNum at Order 1.
        ''' </summary>
        Private readModeField As Integer
        
        Private recNumField As UInteger
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property ReadMode() As Integer
            Get
                Return Me.readModeField
            End Get
            Set
                Me.readModeField = value
                ' Notifies listeners under the exact property name "ReadMode" after the new value
                ' is stored.
                Me.RaisePropertyChanged("ReadMode")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property RecNum() As UInteger
            Get
                Return Me.recNumField
            End Get
            Set
                Me.recNumField = value
                ' The value passes straight through, with no range check; any UInteger is accepted
                ' and serialized as given.
                Me.RaisePropertyChanged("RecNum")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Reads the compiler-generated backing field of the PropertyChanged event declared on
            ' this class.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
End Namespace
