' Defines XML-serializable data classes, bound to the urn:OPENcontrol namespace, that come in
' request and reply pairs. Each reply type has the same name with an R suffix and carries a UShort
' retval plus UInteger ErrClass and ErrNum. The classes hold no logic beyond storage. Each
' property setter writes its backing field and then raises PropertyChanged with the property's own
' name, so listeners see every assignment, including those XmlSerializer makes while reading a
' document. ChannelID is UInteger in every class that has it, and VariableID is UShort in both
' classes that have it, so values read from a reply can be assigned to a later request without
' conversion.
Imports System.Xml.Serialization

Namespace OPENcontrol

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")> _
Partial Public Class MonOpenChannel
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged

    ''' <summary>
    ''' A new instance starts at False. XmlSerializer only calls setters for elements present in the
    ''' input, so the field stays False when the element is absent.
    ''' </summary>
    Private synchronizedField As Boolean


    ''' <summary>
    ''' Order:=0 makes this the first child element. XmlSerializer requires that once any member of
    ''' a class sets Order, every serialized member does, so a property added to any of these
    ''' classes needs its own Order value.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)> _
    Public Property Synchronized() As Boolean
        Get
            Return Me.synchronizedField
        End Get
        Set(ByVal value As Boolean)
            Me.synchronizedField = value
            ' The event is raised after the field is written, so handlers reading Synchronized see
            ' the new value. There is no equality check, so assigning the current value raises the
            ' event again.
            Me.RaisePropertyChanged("Synchronized")
        End Set
    End Property


    ''' <summary>
    ''' Each class declares its own event and raiser because the classes inherit only from Object
    ''' and share no base implementation.
    ''' </summary>
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        ' RaiseEvent does nothing when no handler is attached, so setters work on instances nobody
        ' listens to. The name passed in must match the property name exactly, since binding code
        ' matches on that string.
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub

End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")> _
Partial Public Class MonOpenChannelR
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged

    ''' <summary>
    ''' All four reply fields start at zero. Because they are value types with no presence flag, a
    ''' missing element cannot be told apart from an explicit 0 after deserialization.
    ''' </summary>
    Private retvalField As UShort

    Private channelIDField As UInteger

    Private errClassField As UInteger

    Private errNumField As UInteger

    ''' <summary>
    ''' No ElementName is given, so the element takes the property's name, lowercase retval.
    ''' Renaming the property changes the XML element name, and the string raised in the setter must
    ''' change with it.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)> _
    Public Property retval() As UShort
        Get
            Return Me.retvalField
        End Get
        Set(ByVal value As UShort)
            Me.retvalField = value
            Me.RaisePropertyChanged("retval")
        End Set
    End Property

    ''' <summary>
    ''' ChannelID is element 1, between retval and the error fields, so serialized output always
    ''' writes it second.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=1)> _
    Public Property ChannelID() As UInteger
        Get
            Return Me.channelIDField
        End Get
        Set(ByVal value As UInteger)
            Me.channelIDField = value
            Me.RaisePropertyChanged("ChannelID")
        End Set
    End Property

    ''' <summary>
    ''' ErrClass and ErrNum each hold 0 through 4,294,967,295. Converting a negative value such as
    ''' -1 with CUInt throws OverflowException under Visual Basic's default overflow checks.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=2)> _
    Public Property ErrClass() As UInteger
        Get
            Return Me.errClassField
        End Get
        Set(ByVal value As UInteger)
            Me.errClassField = value
            Me.RaisePropertyChanged("ErrClass")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=3)> _
    Public Property ErrNum() As UInteger
        Get
            Return Me.errNumField
        End Get
        Set(ByVal value As UInteger)
            Me.errNumField = value
            Me.RaisePropertyChanged("ErrNum")
        End Set
    End Property


    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' Protected rather than Private, so a derived class can raise the event for its own
    ''' properties.
    ''' </summary>
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub

End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")> _
Partial Public Class MonCloseChannel
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged

    ''' <summary>
    ''' The request carries only the channel identifier. Serializing a new instance therefore writes
    ''' a single ChannelID element holding 0.
    ''' </summary>
    Private channelIDField As UInteger


    <System.Xml.Serialization.XmlElementAttribute(Order:=0)> _
    Public Property ChannelID() As UInteger
        Get
            Return Me.channelIDField
        End Get
        Set(ByVal value As UInteger)
            Me.channelIDField = value
            Me.RaisePropertyChanged("ChannelID")
        End Set
    End Property


    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub

End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")> _
Partial Public Class MonCloseChannelR
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged

    ''' <summary>
    ''' This reply has the same shape as MonOpenChannelR without ChannelID, so ErrClass and ErrNum
    ''' move to Order 1 and 2. Their element positions differ between the two reply types.
    ''' </summary>
    Private retvalField As UShort

    Private errClassField As UInteger

    Private errNumField As UInteger

    <System.Xml.Serialization.XmlElementAttribute(Order:=0)> _
    Public Property retval() As UShort
        Get
            Return Me.retvalField
        End Get
        Set(ByVal value As UShort)
            Me.retvalField = value
            Me.RaisePropertyChanged("retval")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=1)> _
    Public Property ErrClass() As UInteger
        Get
            Return Me.errClassField
        End Get
        Set(ByVal value As UInteger)
            Me.errClassField = value
            Me.RaisePropertyChanged("ErrClass")
        End Set
    End Property

    ''' <summary>
    ''' A listener that shows retval, ErrClass and ErrNum together gets three separate notifications
    ''' when all three are filled in, one per setter.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=2)> _
    Public Property ErrNum() As UInteger
        Get
            Return Me.errNumField
        End Get
        Set(ByVal value As UInteger)
            Me.errNumField = value
            Me.RaisePropertyChanged("ErrNum")
        End Set
    End Property


    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub

End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")> _
Partial Public Class MonAddVariable
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged

    Private channelIDField As UInteger

    ''' <summary>
    ''' Backing field for VarDescr. The setter stores the assigned value as given and does no
    ''' validation, and a new instance holds the default value of MONVARDESCR.
    ''' </summary>
    Private varDescrField As MONVARDESCR

    <System.Xml.Serialization.XmlElementAttribute(Order:=0)> _
    Public Property ChannelID() As UInteger
        Get
            Return Me.channelIDField
        End Get
        Set(ByVal value As UInteger)
            Me.channelIDField = value
            Me.RaisePropertyChanged("ChannelID")
        End Set
    End Property

    ''' <summary>
    ''' Order:=1 puts VarDescr after ChannelID. The element's content is whatever XmlSerializer
    ''' produces for MONVARDESCR under the name VarDescr.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=1)> _
    Public Property VarDescr() As MONVARDESCR
        Get
            Return Me.varDescrField
        End Get
        Set(ByVal value As MONVARDESCR)
            Me.varDescrField = value
            Me.RaisePropertyChanged("VarDescr")
        End Set
    End Property


    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub

End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")> _
Partial Public Class MonAddVariableR
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged

    ''' <summary>
    ''' VariableID is UShort while channel identifiers are UInteger, so a variable identifier ranges
    ''' only from 0 through 65535.
    ''' </summary>
    Private retvalField As UShort

    Private variableIDField As UShort

    Private errClassField As UInteger

    Private errNumField As UInteger

    <System.Xml.Serialization.XmlElementAttribute(Order:=0)> _
    Public Property retval() As UShort
        Get
            Return Me.retvalField
        End Get
        Set(ByVal value As UShort)
            Me.retvalField = value
            Me.RaisePropertyChanged("retval")
        End Set
    End Property

    ''' <summary>
    ''' VariableID is element 1, ahead of ErrClass and ErrNum, so the error fields sit at Order 2
    ''' and 3 here, as in MonOpenChannelR.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=1)> _
    Public Property VariableID() As UShort
        Get
            Return Me.variableIDField
        End Get
        Set(ByVal value As UShort)
            Me.variableIDField = value
            Me.RaisePropertyChanged("VariableID")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=2)> _
    Public Property ErrClass() As UInteger
        Get
            Return Me.errClassField
        End Get
        Set(ByVal value As UInteger)
            Me.errClassField = value
            Me.RaisePropertyChanged("ErrClass")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=3)> _
    Public Property ErrNum() As UInteger
        Get
            Return Me.errNumField
        End Get
        Set(ByVal value As UInteger)
            Me.errNumField = value
            Me.RaisePropertyChanged("ErrNum")
        End Set
    End Property


    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub

End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")> _
Partial Public Class MonDeleteVariable
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged

    ''' <summary>
    ''' This request names one variable by both identifiers, using the same UInteger and UShort
    ''' types as MonAddVariable and MonAddVariableR.
    ''' </summary>
    Private channelIDField As UInteger

    Private variableIDField As UShort

    <System.Xml.Serialization.XmlElementAttribute(Order:=0)> _
    Public Property ChannelID() As UInteger
        Get
            Return Me.channelIDField
        End Get
        Set(ByVal value As UInteger)
            Me.channelIDField = value
            Me.RaisePropertyChanged("ChannelID")
        End Set
    End Property

    ''' <summary>
    ''' Assigning a wider integer here needs narrowing. For example, CUShort(70000) throws
    ''' OverflowException under default checks because 70000 exceeds 65535.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=1)> _
    Public Property VariableID() As UShort
        Get
            Return Me.variableIDField
        End Get
        Set(ByVal value As UShort)
            Me.variableIDField = value
            Me.RaisePropertyChanged("VariableID")
        End Set
    End Property


    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub

End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")> _
Partial Public Class MonDeleteVariableR
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged

    ''' <summary>
    ''' The reply fields match MonCloseChannelR in type and order: retval at 0, ErrClass at 1 and
    ''' ErrNum at 2.
    ''' </summary>
    Private retvalField As UShort

    Private errClassField As UInteger

    Private errNumField As UInteger

    <System.Xml.Serialization.XmlElementAttribute(Order:=0)> _
    Public Property retval() As UShort
        Get
            Return Me.retvalField
        End Get
        Set(ByVal value As UShort)
            Me.retvalField = value
            Me.RaisePropertyChanged("retval")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=1)> _
    Public Property ErrClass() As UInteger
        Get
            Return Me.errClassField
        End Get
        Set(ByVal value As UInteger)
            Me.errClassField = value
            Me.RaisePropertyChanged("ErrClass")
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(Order:=2)> _
    Public Property ErrNum() As UInteger
        Get
            Return Me.errNumField
        End Get
        Set(ByVal value As UInteger)
            Me.errNumField = value
            Me.RaisePropertyChanged("ErrNum")
        End Set
    End Property


    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' Each instance raises only its own event, so a listener must subscribe to every reply object
    ''' it wants to track.
    ''' </summary>
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub

End Class

End Namespace
