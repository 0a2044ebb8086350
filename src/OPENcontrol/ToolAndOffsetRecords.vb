' Defines the XML message bodies, in the urn:OPENcontrol namespace, for reading and writing
' numbered tool-table and offset-table records, plus replies that carry a return value and an
' error class and number. Requests carry a RecordNum, and also a RecordBuff when a record is
' written. Read replies bring a RecordBuff back, while write replies carry only the status fields.
' Each class keeps its values in private fields and sends every setter through
' RaisePropertyChanged, so listeners see each assignment, including those XmlSerializer makes
' while reading a message. No state is shared between the classes.
Imports CncLib.OPENcontrol

Namespace OPENcontrol

#Region " Response Datatypes"

''' <summary>
''' Status-only reply with three elements: retval, ErrClass, ErrNum. AnonymousType:=True keeps the
''' type unnamed in the schema, so it appears inline as an element's content rather than as a named
''' type.
''' </summary>
<Serializable(), System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"), System.Diagnostics.DebuggerStepThroughAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:OPENcontrol", AnonymousType:=True)> _
Public Class SetOriginTabRecordIIR
    Implements System.ComponentModel.INotifyPropertyChanged

    ''' <summary>
    ''' Holds 0 until assigned or read from XML, because XmlSerializer leaves the default in place
    ''' when an element is absent. UInt16 bounds it to 0 through 65535.
    ''' </summary>
    Private retvalField As System.UInt16

    Private errClassField As System.UInt32

    Private errNumField As System.UInt32

    ''' <summary>
    ''' Order fixes the element sequence on the wire. Once any member uses Order, XmlSerializer
    ''' requires it on every serialized member of the class, so a property added here needs Order:=3
    ''' or higher. The element name is the property name as written, so this one is lowercase
    ''' retval.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)> _
    Public Property retval() As System.UInt16
        Get
            Return Me.retvalField
        End Get
        Set(ByVal value As System.UInt16)
            Me.retvalField = value
            ' The string must match the property name exactly, or listeners that filter by name
            ' miss the change. There is no equality check, so the event fires even when the same
            ' value is assigned again.
            Me.RaisePropertyChanged("retval")
        End Set
    End Property

    ''' <summary>
    ''' UInt32, so a negative error class cannot be represented. An instance that was never filled
    ''' reports 0 here, the same as an explicit 0 in the XML.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=1)> _
    Public Property ErrClass() As System.UInt32
        Get
            Return Me.errClassField
        End Get
        Set(ByVal value As System.UInt32)
            Me.errClassField = value
            Me.RaisePropertyChanged("ErrClass")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=2)> _
    Public Property ErrNum() As System.UInt32
        Get
            Return Me.errNumField
        End Get
        Set(ByVal value As System.UInt32)
            Me.errNumField = value
            Me.RaisePropertyChanged("ErrNum")
        End Set
    End Property

    ''' <summary>
    ''' Handlers run synchronously, on whatever thread assigns the property, including the thread
    ''' running XmlSerializer.
    ''' </summary>
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' RaiseEvent does nothing when no handler is attached, so setters work on instances nobody
    ''' listens to. Protected lets a derived class raise the event for its own properties.
    ''' </summary>
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

''' <summary>
''' Tool-table read reply. The record sits between retval and the error fields, using element orders
''' 0 to 3. Inserting or reordering a property here means renumbering every Order after it.
''' </summary>
<Serializable(), System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"), System.Diagnostics.DebuggerStepThroughAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:OPENcontrol", AnonymousType:=True)> _
Public Class GetToolTabRecordIIR
    Implements System.ComponentModel.INotifyPropertyChanged

    Private retvalField As System.UInt16

    ''' <summary>
    ''' The setter raises RecordBuff only when the whole TOOLTABLEII value is assigned. Changes to
    ''' that value's own members are not reported by this class.
    ''' </summary>
    Private recordBuffField As TOOLTABLEII

    Private errClassField As System.UInt32

    Private errNumField As System.UInt32

    <System.Xml.Serialization.XmlElementAttribute(Order:=0)> _
    Public Property retval() As System.UInt16
        Get
            Return Me.retvalField
        End Get
        Set(ByVal value As System.UInt16)
            Me.retvalField = value
            Me.RaisePropertyChanged("retval")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=1)> _
    Public Property RecordBuff() As TOOLTABLEII
        Get
            Return Me.recordBuffField
        End Get
        Set(ByVal value As TOOLTABLEII)
            Me.recordBuffField = value
            ' Serialization writes the buffer wherever it falls in the Order sequence. With
            ' Order:=1 here, it comes directly after retval and before ErrClass.
            Me.RaisePropertyChanged("RecordBuff")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=2)> _
    Public Property ErrClass() As System.UInt32
        Get
            Return Me.errClassField
        End Get
        Set(ByVal value As System.UInt32)
            Me.errClassField = value
            Me.RaisePropertyChanged("ErrClass")
        End Set
    End Property

    ''' <summary>
    ''' The last element in sequence. When reading, a document that omits it leaves ErrNum at 0.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=3)> _
    Public Property ErrNum() As System.UInt32
        Get
            Return Me.errNumField
        End Get
        Set(ByVal value As System.UInt32)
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
''' Tool-table write reply. It has the same three status elements as SetOriginTabRecordIIR and
''' returns no record, because the written content was supplied by the caller.
''' </summary>
<Serializable(), System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"), System.Diagnostics.DebuggerStepThroughAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:OPENcontrol", AnonymousType:=True)> _
Public Class SetToolTabRecordIIR
    Implements System.ComponentModel.INotifyPropertyChanged

    Private retvalField As System.UInt16

    Private errClassField As System.UInt32

    Private errNumField As System.UInt32

    <System.Xml.Serialization.XmlElementAttribute(Order:=0)> _
    Public Property retval() As System.UInt16
        Get
            Return Me.retvalField
        End Get
        Set(ByVal value As System.UInt16)
            Me.retvalField = value
            Me.RaisePropertyChanged("retval")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=1)> _
    Public Property ErrClass() As System.UInt32
        Get
            Return Me.errClassField
        End Get
        Set(ByVal value As System.UInt32)
            Me.errClassField = value
            Me.RaisePropertyChanged("ErrClass")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=2)> _
    Public Property ErrNum() As System.UInt32
        Get
            Return Me.errNumField
        End Get
        Set(ByVal value As System.UInt32)
            Me.errNumField = value
            Me.RaisePropertyChanged("ErrNum")
        End Set
    End Property

    ''' <summary>
    ''' The event is declared per class, so a handler attached to one reply object hears nothing
    ''' from any other instance.
    ''' </summary>
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

''' <summary>
''' Offset-table counterpart of the tool-table read reply. The layout is identical apart from
''' RecordBuff being typed OFFSETTABLEII, so code handling both must branch on the class, not on
''' element names.
''' </summary>
<Serializable(), System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"), System.Diagnostics.DebuggerStepThroughAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:OPENcontrol", AnonymousType:=True)> _
Public Class GetOffsetTabRecordIIR
    Implements System.ComponentModel.INotifyPropertyChanged

    Private retvalField As System.UInt16

    ''' <summary>
    ''' As with the tool reply, only reassigning the whole OFFSETTABLEII value raises a
    ''' notification.
    ''' </summary>
    Private recordBuffField As OFFSETTABLEII

    Private errClassField As System.UInt32

    Private errNumField As System.UInt32

    <System.Xml.Serialization.XmlElementAttribute(Order:=0)> _
    Public Property retval() As System.UInt16
        Get
            Return Me.retvalField
        End Get
        Set(ByVal value As System.UInt16)
            Me.retvalField = value
            Me.RaisePropertyChanged("retval")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=1)> _
    Public Property RecordBuff() As OFFSETTABLEII
        Get
            Return Me.recordBuffField
        End Get
        Set(ByVal value As OFFSETTABLEII)
            Me.recordBuffField = value
            ' The name passed here matches the property, not the backing field, and the two differ
            ' only by the Field suffix and case.
            Me.RaisePropertyChanged("RecordBuff")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=2)> _
    Public Property ErrClass() As System.UInt32
        Get
            Return Me.errClassField
        End Get
        Set(ByVal value As System.UInt32)
            Me.errClassField = value
            Me.RaisePropertyChanged("ErrClass")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=3)> _
    Public Property ErrNum() As System.UInt32
        Get
            Return Me.errNumField
        End Get
        Set(ByVal value As System.UInt32)
            Me.errNumField = value
            Me.RaisePropertyChanged("ErrNum")
        End Set
    End Property

    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

#End Region

#Region "Request Datatypes"

''' <summary>
''' Write request. RecordNum goes first and RecordBuff second. A value type such as UInt32 is always
''' serialized, so a request built without setting RecordNum still sends 0.
''' </summary>
<Serializable(), System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"), System.Diagnostics.DebuggerStepThroughAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:OPENcontrol", AnonymousType:=True)> _
Public Class SetToolTabRecordII
    Implements System.ComponentModel.INotifyPropertyChanged

    ''' <summary>
    ''' UInt32, covering 0 through 4294967295. Nothing in this class checks the number against any
    ''' table size, so range checks must happen wherever the request is handled.
    ''' </summary>
    Private recordNumField As System.UInt32

    Private recordBuffField As TOOLTABLEII

    <System.Xml.Serialization.XmlElementAttribute(Order:=0)> _
    Public Property RecordNum() As System.UInt32
        Get
            Return Me.recordNumField
        End Get
        Set(ByVal value As System.UInt32)
            Me.recordNumField = value
            Me.RaisePropertyChanged("RecordNum")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=1)> _
    Public Property RecordBuff() As TOOLTABLEII
        Get
            Return Me.recordBuffField
        End Get
        Set(ByVal value As TOOLTABLEII)
            Me.recordBuffField = value
            ' Assigning RecordBuff does not change RecordNum. Callers must set both before
            ' serializing, and the order of the two assignments does not matter.
            Me.RaisePropertyChanged("RecordBuff")
        End Set
    End Property

    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

''' <summary>
''' Read request with a single element, RecordNum. No record content travels in this direction.
''' </summary>
<Serializable(), System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"), System.Diagnostics.DebuggerStepThroughAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:OPENcontrol", AnonymousType:=True)> _
Public Class GetToolTabRecordII
    Implements System.ComponentModel.INotifyPropertyChanged

    Private recordNumField As System.UInt32

    <System.Xml.Serialization.XmlElementAttribute(Order:=0)> _
    Public Property RecordNum() As System.UInt32
        Get
            Return Me.recordNumField
        End Get
        Set(ByVal value As System.UInt32)
            Me.recordNumField = value
            ' Raised on every assignment, so setting RecordNum to 5 twice produces two
            ' notifications.
            Me.RaisePropertyChanged("RecordNum")
        End Set
    End Property

    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

''' <summary>
''' Offset-table write request. It mirrors SetToolTabRecordII element for element, except that
''' RecordBuff holds an OFFSETTABLEII.
''' </summary>
<Serializable(), System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"), System.Diagnostics.DebuggerStepThroughAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:OPENcontrol", AnonymousType:=True)> _
Public Class SetOffsetTabRecordII
    Implements System.ComponentModel.INotifyPropertyChanged

    Private recordNumField As System.UInt32

    Private recordBuffField As OFFSETTABLEII

    <System.Xml.Serialization.XmlElementAttribute(Order:=0)> _
    Public Property RecordNum() As System.UInt32
        Get
            Return Me.recordNumField
        End Get
        Set(ByVal value As System.UInt32)
            Me.recordNumField = value
            ' The property name string must be kept in step with the property if it is ever
            ' renamed. Renaming the property also renames the XML element, so both ends of the
            ' exchange are affected.
            Me.RaisePropertyChanged("RecordNum")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=1)> _
    Public Property RecordBuff() As OFFSETTABLEII
        Get
            Return Me.recordBuffField
        End Get
        Set(ByVal value As OFFSETTABLEII)
            Me.recordBuffField = value
            Me.RaisePropertyChanged("RecordBuff")
        End Set
    End Property

    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

''' <summary>
''' Offset-table read request. Its shape matches GetToolTabRecordII, and only the class name tells
''' the two apart when serialized, because each is an anonymous type.
''' </summary>
<Serializable(), System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"), System.Diagnostics.DebuggerStepThroughAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), System.Xml.Serialization.XmlTypeAttribute(Namespace:="urn:OPENcontrol", AnonymousType:=True)> _
Public Class GetOffsetTabRecordII
    Implements System.ComponentModel.INotifyPropertyChanged

    Private recordNumField As System.UInt32

    <System.Xml.Serialization.XmlElementAttribute(Order:=0)> _
    Public Property RecordNum() As System.UInt32
        Get
            Return Me.recordNumField
        End Get
        Set(ByVal value As System.UInt32)
            Me.recordNumField = value
            ' As in every class here, notifications are raised after the field is stored, so a
            ' handler that reads RecordNum sees the new value.
            Me.RaisePropertyChanged("RecordNum")
        End Set
    End Property

    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        ' The event arguments carry only the property name. Handlers must read the current value
        ' back from the sender.
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

#End Region

End Namespace
