Imports CndexLinkDotNet
Imports System.ComponentModel
Imports System.Xml.Serialization


Namespace OPENcontrol
#Region "Messages"

    ''' <summary>
    ''' Reply to a reset-table request. The Order values below fix the element sequence as retval,
    ''' ErrClass, ErrNum. Once any element has an Order, XmlSerializer requires one on every
    ''' element, so a new property needs one too.
    ''' </summary>
    <Serializable()>
    <CodeDom.Compiler.GeneratedCode("System.Xml", "4.6.1590.0")>
    <DebuggerStepThrough()>
    <DesignerCategory("code")>
    <XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class ResetSingleTableIIR
        Implements INotifyPropertyChanged

        ''' <summary>
        ''' These fields are unsigned. XmlSerializer fails on a negative number or one too large for
        ''' the type (above 65535 here, above 4294967295 for the UInteger fields) rather than
        ''' wrapping it.
        ''' </summary>
        Private retvalField As UShort
        ''' <summary>
        ''' A reply read from XML that lacks an ErrClass or ErrNum element leaves that field at the
        ''' UInteger default of 0. A newly constructed instance starts with the same value.
        ''' </summary>
        Private errClassField As UInteger
        Private errNumField As UInteger

        ''' <summary>
        ''' Each message class declares its own event and its own raiser. There is no shared base
        ''' class, so a change to notification behaviour has to be made in every class.
        ''' </summary>
        Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' No ElementName is given, so the element name is exactly the property name. XML names are
        ''' case-sensitive, so renaming retval to Retval would change the element on the wire and
        ''' the other end would no longer match it.
        ''' </summary>
        <XmlElement(Order:=0)>
        Public Property retval() As UShort
            Get
                Return retvalField
            End Get
            Set(value As UShort)
                retvalField = value
                ' This is raised on every assignment, even when the value is unchanged. It is also
                ' raised while XmlSerializer fills the object through this setter.
                RaisePropertyChanged("retval")
            End Set
        End Property

        ''' <summary>
        ''' XmlSerializer writes elements in ascending Order, whatever order the properties have in
        ''' the source.
        ''' </summary>
        <XmlElement(Order:=1)>
        Public Property ErrClass() As UInteger
            Get
                Return errClassField
            End Get
            Set(value As UInteger)
                errClassField = value
                ' ErrClass and ErrNum are set independently. Nothing in this class checks them
                ' against retval or against each other.
                RaisePropertyChanged("ErrClass")
            End Set
        End Property

        <XmlElement(Order:=2)>
        Public Property ErrNum() As UInteger
            Get
                Return errNumField
            End Get
            Set(value As UInteger)
                errNumField = value
                RaisePropertyChanged("ErrNum")
            End Set
        End Property

        ''' <summary>
        ''' The name passed must match the property name exactly, including the lower-case "retval",
        ''' or bound listeners miss the change. With no subscribers, RaiseEvent does nothing.
        ''' </summary>
        Protected Sub RaisePropertyChanged(propertyName As String)
            ' RaiseEvent is synchronous, so every handler runs inside the setter that called this
            ' method before that setter returns.
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' Request to lock one table, which is identified only by TableNum.
    ''' </summary>
    <Serializable()>
    <CodeDom.Compiler.GeneratedCode("System.Xml", "4.6.1590.0")>
    <DebuggerStepThrough()>
    <DesignerCategory("code")>
    <XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class LockTableII
        Implements INotifyPropertyChanged

        ''' <summary>
        ''' TableNum covers 0 to 65535. Converting a value such as 70000 with CUShort throws
        ''' OverflowException before the setter is reached.
        ''' </summary>
        Private tableNumField As UShort

        Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' TableNum is a value type, so XmlSerializer always writes it. A request whose TableNum
        ''' was never set goes out with the value 0.
        ''' </summary>
        <XmlElement(Order:=0)>
        Public Property TableNum() As UShort
            Get
                Return tableNumField
            End Get
            Set(value As UShort)
                tableNumField = value
                RaisePropertyChanged("TableNum")
            End Set
        End Property

        ''' <summary>
        ''' The method is Protected, so only this class or a subclass can raise PropertyChanged.
        ''' Outside code cannot fire the event for a property that has not been assigned.
        ''' </summary>
        Protected Sub RaisePropertyChanged(propertyName As String)
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' Reply to LockTableII. It has the same element layout and order as ResetSingleTableIIR.
    ''' </summary>
    <Serializable()>
    <CodeDom.Compiler.GeneratedCode("System.Xml", "4.6.1590.0")>
    <DebuggerStepThrough()>
    <DesignerCategory("code")>
    <XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class LockTableIIR
        Implements INotifyPropertyChanged

        ''' <summary>
        ''' These fields have the same names and types as those in ResetSingleTableIIR. The two
        ''' replies are still distinct types, and INotifyPropertyChanged is the only interface they
        ''' share.
        ''' </summary>
        Private retvalField As UShort
        Private errClassField As UInteger
        Private errNumField As UInteger

        Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' For a reply with retval 1, ErrClass 0 and ErrNum 0, the elements are written as retval,
        ''' ErrClass, ErrNum, because Order 0 to 2 fixes that sequence.
        ''' </summary>
        <XmlElement(Order:=0)>
        Public Property retval() As UShort
            Get
                Return retvalField
            End Get
            Set(value As UShort)
                retvalField = value
                RaisePropertyChanged("retval")
            End Set
        End Property

        <XmlElement(Order:=1)>
        Public Property ErrClass() As UInteger
            Get
                Return errClassField
            End Get
            Set(value As UInteger)
                errClassField = value
                RaisePropertyChanged("ErrClass")
            End Set
        End Property

        <XmlElement(Order:=2)>
        Public Property ErrNum() As UInteger
            Get
                Return errNumField
            End Get
            Set(value As UInteger)
                errNumField = value
                RaisePropertyChanged("ErrNum")
            End Set
        End Property

        Protected Sub RaisePropertyChanged(propertyName As String)
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' Request to unlock one table. It has the same shape as LockTableII.
    ''' </summary>
    <Serializable()>
    <CodeDom.Compiler.GeneratedCode("System.Xml", "4.6.1590.0")>
    <DebuggerStepThrough()>
    <DesignerCategory("code")>
    <XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class UnLockTableII
        Implements INotifyPropertyChanged

        ''' <summary>
        ''' TableNum has the same UShort range as LockTableII.TableNum, so any table number that can
        ''' be sent in a lock request can also be sent here.
        ''' </summary>
        Private tableNumField As UShort

        Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

        <XmlElement(Order:=0)>
        Public Property TableNum() As UShort
            Get
                Return tableNumField
            End Get
            Set(value As UShort)
                tableNumField = value
                RaisePropertyChanged("TableNum")
            End Set
        End Property

        Protected Sub RaisePropertyChanged(propertyName As String)
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' Reply to UnLockTableII. It has the same element layout as the other table replies.
    ''' </summary>
    <Serializable()>
    <CodeDom.Compiler.GeneratedCode("System.Xml", "4.6.1590.0")>
    <DebuggerStepThrough()>
    <DesignerCategory("code")>
    <XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class UnLockTableIIR
        Implements INotifyPropertyChanged

        ''' <summary>
        ''' The field layout matches LockTableIIR field for field. A missing element in the incoming
        ''' XML leaves the matching field at 0.
        ''' </summary>
        Private retvalField As UShort
        Private errClassField As UInteger
        Private errNumField As UInteger

        Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

        <XmlElement(Order:=0)>
        Public Property retval() As UShort
            Get
                Return retvalField
            End Get
            Set(value As UShort)
                retvalField = value
                RaisePropertyChanged("retval")
            End Set
        End Property

        <XmlElement(Order:=1)>
        Public Property ErrClass() As UInteger
            Get
                Return errClassField
            End Get
            Set(value As UInteger)
                errClassField = value
                RaisePropertyChanged("ErrClass")
            End Set
        End Property

        <XmlElement(Order:=2)>
        Public Property ErrNum() As UInteger
            Get
                Return errNumField
            End Get
            Set(value As UInteger)
                errNumField = value
                RaisePropertyChanged("ErrNum")
            End Set
        End Property

        Protected Sub RaisePropertyChanged(propertyName As String)
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' Request for one origin-table record, selected by RecordNum.
    ''' </summary>
    <Serializable()>
    <CodeDom.Compiler.GeneratedCode("System.Xml", "4.6.1590.0")>
    <DebuggerStepThrough()>
    <DesignerCategory("code")>
    <XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class GetOriginTabRecordII
        Implements INotifyPropertyChanged

        ''' <summary>
        ''' RecordNum is a UInteger, which is wider than the UShort TableNum of the lock requests.
        ''' Record numbers from 0 to 4294967295 can be expressed.
        ''' </summary>
        Private recordNumField As UInteger

        Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

        <XmlElement(Order:=0)>
        Public Property RecordNum() As UInteger
            Get
                Return recordNumField
            End Get
            Set(value As UInteger)
                recordNumField = value
                RaisePropertyChanged("RecordNum")
            End Set
        End Property

        Protected Sub RaisePropertyChanged(propertyName As String)
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' Reply carrying the requested record. RecordBuff sits at Order 1 between retval and ErrClass,
    ''' so ErrClass and ErrNum are at Order 2 and 3 here rather than 1 and 2 as in the other
    ''' replies.
    ''' </summary>
    <Serializable()>
    <CodeDom.Compiler.GeneratedCode("System.Xml", "4.6.1590.0")>
    <DebuggerStepThrough()>
    <DesignerCategory("code")>
    <XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class GetOriginTabRecordIIR
        Implements INotifyPropertyChanged

        Private retvalField As UShort
        ''' <summary>
        ''' XmlSerializer writes this as a nested RecordBuff element built from the public members
        ''' of ORIGINTABLEII. That type has to be serializable by XmlSerializer for the reply to be
        ''' read or written at all.
        ''' </summary>
        Private recordBuffField As ORIGINTABLEII
        Private errClassField As UInteger
        Private errNumField As UInteger

        Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

        <XmlElement(Order:=0)>
        Public Property retval() As UShort
            Get
                Return retvalField
            End Get
            Set(value As UShort)
                retvalField = value
                RaisePropertyChanged("retval")
            End Set
        End Property

        <XmlElement(Order:=1)>
        Public Property RecordBuff() As ORIGINTABLEII
            Get
                Return recordBuffField
            End Get
            Set(value As ORIGINTABLEII)
                ' The event fires only when a whole record is assigned through this setter.
                ' Changing members inside the record does not pass through here and raises nothing
                ' on this reply.
                recordBuffField = value
                RaisePropertyChanged("RecordBuff")
            End Set
        End Property

        <XmlElement(Order:=2)>
        Public Property ErrClass() As UInteger
            Get
                Return errClassField
            End Get
            Set(value As UInteger)
                errClassField = value
                RaisePropertyChanged("ErrClass")
            End Set
        End Property

        <XmlElement(Order:=3)>
        Public Property ErrNum() As UInteger
            Get
                Return errNumField
            End Get
            Set(value As UInteger)
                errNumField = value
                RaisePropertyChanged("ErrNum")
            End Set
        End Property

        Protected Sub RaisePropertyChanged(propertyName As String)
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' Write request for one origin-table record. RecordNum is serialized first, then the record
    ''' contents in RecordBuff.
    ''' </summary>
    <Serializable()>
    <CodeDom.Compiler.GeneratedCode("System.Xml", "4.6.1590.0")>
    <DebuggerStepThrough()>
    <DesignerCategory("code")>
    <XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class SetOriginTabRecordII
        Implements INotifyPropertyChanged

        ''' <summary>
        ''' RecordNum has the same UInteger width as GetOriginTabRecordII.RecordNum, so a record
        ''' number used for a read can be sent back unchanged in a write.
        ''' </summary>
        Private recordNumField As UInteger
        ''' <summary>
        ''' RecordBuff has the same type as GetOriginTabRecordIIR.RecordBuff. A record read through
        ''' that reply can be assigned here directly to write it back.
        ''' </summary>
        Private recordBuffField As ORIGINTABLEII

        Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' The request carries only RecordNum and RecordBuff, written in that order. It has no
        ''' error fields.
        ''' </summary>
        <XmlElement(Order:=0)>
        Public Property RecordNum() As UInteger
            Get
                Return recordNumField
            End Get
            Set(value As UInteger)
                recordNumField = value
                RaisePropertyChanged("RecordNum")
            End Set
        End Property

        <XmlElement(Order:=1)>
        Public Property RecordBuff() As ORIGINTABLEII
            Get
                Return recordBuffField
            End Get
            Set(value As ORIGINTABLEII)
                recordBuffField = value
                RaisePropertyChanged("RecordBuff")
            End Set
        End Property

        Protected Sub RaisePropertyChanged(propertyName As String)
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

#End Region


End Namespace
