Imports System.Xml.Serialization

Namespace OPENcontrol

    ''' <summary>
    ''' AnonymousType means no named schema type is emitted for this class. The namespace
    ''' urn:OPENcontrol must match the one the service uses, or the elements are not recognised.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")> _
    Public Class ReadHistoryAnomalyMsgR
        Implements System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' UInt16 maps to xs:unsignedShort. A reply value outside 0 to 65535, or one that is not
        ''' numeric, makes deserialization fail instead of being truncated.
        ''' </summary>
        Private retvalField As UInt16

        ''' <summary>
        ''' Holds the Data element, the second in the reply sequence; what the service sends inside
        ''' Data is read by the serialization rules of MSGANOMALY, not by anything in this class.
        ''' </summary>
        Private dataField As MSGANOMALY

        ''' <summary>
        ''' UInt32 maps to xs:unsignedInt, range 0 to 4294967295. A negative value in the reply
        ''' fails deserialization.
        ''' </summary>
        Private errClassField As UInt32

        ''' <summary>
        ''' This is the second of the two UInt32 error fields, written as element 3 right after
        ''' ErrClass. If a reply leaves it out, the field keeps its default of 0, which looks the
        ''' same as a reply that sends 0.
        ''' </summary>
        Private errNumField As UInt32

        ''' <summary>
        ''' Order fixes the element sequence that XmlSerializer writes and expects. Once any member
        ''' has an Order, every serialized member must have one, or building the serializer throws.
        ''' A new property therefore needs the next free number, here 4.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)> _
        Public Property retval() As UInt16
            Get
                ' Getters return the stored field directly and raise no event, so reading any
                ' property never notifies listeners.
                Return Me.retvalField
            End Get
            Set(value As UInt16)
                ' The field is stored before the event is raised, so a handler that reads retval
                ' inside the PropertyChanged callback already sees the new value.
                Me.retvalField = value
                ' The string must match the property name exactly, or bound listeners never see
                ' the change. The event fires on every set, even when the value is unchanged. It
                ' also fires while XmlSerializer fills the object during deserialization.
                Me.RaisePropertyChanged("retval")
            End Set
        End Property

        ''' <summary>
        ''' The element name defaults to the property name, so renaming Data here also renames the
        ''' XML element. It would then no longer match what the service sends unless ElementName is
        ''' set to the old name.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)> _
        Public Property Data() As MSGANOMALY
            Get
                Return Me.dataField
            End Get
            Set(value As MSGANOMALY)
                Me.dataField = value
                ' Only replacing the whole Data value goes through this setter. Changes made to
                ' members of whatever the getter returned bypass it, and this class raises no Data
                ' event for them.
                Me.RaisePropertyChanged("Data")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=2)> _
        Public Property ErrClass() As UInt32
            Get
                Return Me.errClassField
            End Get
            Set(value As UInt32)
                Me.errClassField = value
                ' ErrClass and ErrNum raise separate events, so a listener that needs both values
                ' should not assume ErrNum is set when ErrClass fires. When an in-order reply is
                ' deserialized, ErrClass is assigned first.
                Me.RaisePropertyChanged("ErrClass")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=3)> _
        Public Property ErrNum() As UInt32
            Get
                Return Me.errNumField
            End Get
            Set(value As UInt32)
                Me.errNumField = value
                Me.RaisePropertyChanged("ErrNum")
            End Set
        End Property

        ''' <summary>
        ''' Each setter raises this event with its own property name. A deserialized reply that
        ''' carries all four elements therefore produces four events, one per name, in element
        ''' order.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler _
            Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' This is Protected so a derived class can raise the event for its own properties under
        ''' the same name rule.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' With no subscribers RaiseEvent does nothing. Otherwise the handlers run
            ' synchronously on the thread that called the setter, before the setter returns.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub

    End Class

#Region "read current alarm/errors/anomalies (Inline + Procedure)"

    ''' <summary>
    ''' This request carries a single Process element. ReadCurrentEmergMsg and GetPTechSizes repeat
    ''' the same member layout, each as a separate class with its own copy of the event plumbing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")> _
    Public Class ReadCurrentErrorMsg
        Implements System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' Process is sent as xs:unsignedShort, so only 0 to 65535 can be expressed.
        ''' </summary>
        Private processField As UInt16

        ''' <summary>
        ''' A second property added to this request must take Order 1 so it is written after
        ''' Process.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)> _
        Public Property Process() As UInt16
            Get
                Return Me.processField
            End Get
            Set(value As UInt16)
                ' Assigning a value above 65535 from a wider integer, such as 70000 from an
                ' Integer, throws OverflowException at the conversion before this setter runs,
                ' under Visual Basic's default overflow checking.
                Me.processField = value
                Me.RaisePropertyChanged("Process")
            End Set
        End Property

        ''' <summary>
        ''' Implementing INotifyPropertyChanged lets data-bound views refresh when a message is
        ''' filled or edited.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler _
            Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' Every class here has its own private copy of this method and event, with no shared base.
        ''' Any change to how change notification works must be repeated in each class.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' This reply has the same four-element layout as ReadHistoryAnomalyMsgR; only the Data type
    ''' differs, MSGERROR here. The Order numbers and integer ranges of that class hold unchanged.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")> _
    Public Class ReadCurrentErrorMsgR
        Implements System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' A reply that omits retval leaves this at 0, because XmlSerializer sets only the members
        ''' whose elements it finds. Callers cannot tell a missing retval from one that was sent as
        ''' 0.
        ''' </summary>
        Private retvalField As UInt16

        ''' <summary>
        ''' This stays at its default until the reply's Data element is read or the setter is
        ''' called. Code that reads Data must handle the default when the reply carried no Data.
        ''' </summary>
        Private dataField As MSGERROR

        Private errClassField As UInt32

        Private errNumField As UInt32

        <System.Xml.Serialization.XmlElementAttribute(Order:=0)> _
        Public Property retval() As UInt16
            Get
                Return Me.retvalField
            End Get
            Set(value As UInt16)
                Me.retvalField = value
                Me.RaisePropertyChanged("retval")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=1)> _
        Public Property Data() As MSGERROR
            Get
                Return Me.dataField
            End Get
            Set(value As MSGERROR)
                Me.dataField = value
                Me.RaisePropertyChanged("Data")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=2)> _
        Public Property ErrClass() As UInt32
            Get
                Return Me.errClassField
            End Get
            Set(value As UInt32)
                Me.errClassField = value
                ' UInt32 lets ErrClass carry values up to 4294967295. Setting 4294967296 from a
                ' Long overflows at the conversion instead of wrapping to 0.
                Me.RaisePropertyChanged("ErrClass")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=3)> _
        Public Property ErrNum() As UInt32
            Get
                Return Me.errNumField
            End Get
            Set(value As UInt32)
                Me.errNumField = value
                Me.RaisePropertyChanged("ErrNum")
            End Set
        End Property

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler _
            Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub

    End Class

    ''' <summary>
    ''' This request has the same single Process layout as ReadCurrentErrorMsg. The two write
    ''' identical child content and differ only in the class name.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")> _
    Public Class ReadCurrentEmergMsg
        Implements System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' UInt16 is a value type and this class has no Specified companion for it, so Process is
        ''' always written. A request sent without setting it carries Process 0.
        ''' </summary>
        Private processField As UInt16

        <System.Xml.Serialization.XmlElementAttribute(Order:=0)> _
        Public Property Process() As UInt16
            Get
                Return Me.processField
            End Get
            Set(value As UInt16)
                Me.processField = value
                Me.RaisePropertyChanged("Process")
            End Set
        End Property

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler _
            Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub

    End Class

    ''' <summary>
    ''' This reply layout matches ReadCurrentErrorMsgR, with Data typed MSGEMERGENCY. retval,
    ''' ErrClass and ErrNum keep the same positions 0, 2 and 3.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")> _
    Public Class ReadCurrentEmergMsgR
        Implements System.ComponentModel.INotifyPropertyChanged

        Private retvalField As UInt16

        Private dataField As MSGEMERGENCY

        Private errClassField As UInt32

        Private errNumField As UInt32

        <System.Xml.Serialization.XmlElementAttribute(Order:=0)> _
        Public Property retval() As UInt16
            Get
                Return Me.retvalField
            End Get
            Set(value As UInt16)
                Me.retvalField = value
                Me.RaisePropertyChanged("retval")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=1)> _
        Public Property Data() As MSGEMERGENCY
            Get
                Return Me.dataField
            End Get
            Set(value As MSGEMERGENCY)
                Me.dataField = value
                ' Replacing the emergency payload raises the Data event once. Edits made inside
                ' the MSGEMERGENCY value raise nothing from this class.
                Me.RaisePropertyChanged("Data")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=2)> _
        Public Property ErrClass() As UInt32
            Get
                Return Me.errClassField
            End Get
            Set(value As UInt32)
                Me.errClassField = value
                Me.RaisePropertyChanged("ErrClass")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=3)> _
        Public Property ErrNum() As UInt32
            Get
                Return Me.errNumField
            End Get
            Set(value As UInt32)
                Me.errNumField = value
                Me.RaisePropertyChanged("ErrNum")
            End Set
        End Property

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler _
            Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub

    End Class

    ''' <summary>
    ''' No member affects the serialized output, so an instance can be sent as soon as it is
    ''' created, with nothing to set first.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")> _
    Public Class ReadCurrentAnomalyMsg
        Implements System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' This request has no properties, so it serializes as an empty element. Unlike the error
        ''' and emergency requests, it sends no Process value.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler _
            Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub

    End Class

    ''' <summary>
    ''' This class has the same members and types as ReadHistoryAnomalyMsgR, both carrying
    ''' MSGANOMALY as Data. They are still distinct types, so one cannot be assigned to a variable
    ''' of the other without copying its four properties across.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")> _
    Public Class ReadCurrentAnomalyMsgR
        Implements System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' As in the other replies, a missing retval element leaves 0 here.
        ''' </summary>
        Private retvalField As UInt16

        Private dataField As MSGANOMALY

        Private errClassField As UInt32

        Private errNumField As UInt32

        <System.Xml.Serialization.XmlElementAttribute(Order:=0)> _
        Public Property retval() As UInt16
            Get
                Return Me.retvalField
            End Get
            Set(value As UInt16)
                Me.retvalField = value
                Me.RaisePropertyChanged("retval")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=1)> _
        Public Property Data() As MSGANOMALY
            Get
                ' Returns whatever the reply's Data element filled in, or the default if the reply
                ' carried none.
                Return Me.dataField
            End Get
            Set(value As MSGANOMALY)
                Me.dataField = value
                Me.RaisePropertyChanged("Data")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=2)> _
        Public Property ErrClass() As UInt32
            Get
                Return Me.errClassField
            End Get
            Set(value As UInt32)
                Me.errClassField = value
                Me.RaisePropertyChanged("ErrClass")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=3)> _
        Public Property ErrNum() As UInt32
            Get
                Return Me.errNumField
            End Get
            Set(value As UInt32)
                Me.errNumField = value
                Me.RaisePropertyChanged("ErrNum")
            End Set
        End Property

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler _
            Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub

    End Class

#End Region

#Region "PTech WLD Save/Restore function support"

    ''' <summary>
    ''' This request carries one Process number, laid out like ReadCurrentErrorMsg and
    ''' ReadCurrentEmergMsg. The same 0 to 65535 limit and default of 0 apply.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")> _
    Public Class GetPTechSizes
        Implements System.ComponentModel.INotifyPropertyChanged

        Private processField As UInt16

        <System.Xml.Serialization.XmlElementAttribute(Order:=0)> _
        Public Property Process() As UInt16
            Get
                Return Me.processField
            End Get
            Set(value As UInt16)
                ' As in the other request classes, the value is stored before notification, so
                ' listeners read the updated Process.
                Me.processField = value
                Me.RaisePropertyChanged("Process")
            End Set
        End Property

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler _
            Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' Within this class it is raised only by the Process setter, always with the name Process.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub

    End Class

#End Region

End Namespace
