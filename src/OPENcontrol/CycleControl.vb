' Defines XML-serializable data classes for elements in the urn:OPENcontrol namespace, and each
' class raises PropertyChanged whenever a setter runs. Two shapes repeat: SyncroCycle, Reset, Hold
' and SetFeedManOver carry a ProcNum plus command-specific values, while CycleR, SyncroCycleR,
' ResetR and HoldR each carry the same retval, ErrClass and ErrNum trio. No class calls another or
' shares state. XmlSerializer fills or reads the properties in their declared Order, and binding
' code can observe each change through the PropertyChanged event.
Namespace OPENcontrol

    ''' <summary>
    ''' AnonymousType:=True means the class is not written to a schema as a named type.
    ''' DebuggerStepThrough makes the debugger step over these accessors, so put breakpoints inside
    ''' the setters if needed.
    ''' </summary>
    <System.SerializableAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")> _
    Public Class CycleR
        Implements System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' Holds zero until set. Because it is a value type with no Specified companion,
        ''' XmlSerializer still writes it, so an unset instance serializes as
        ''' &lt;retval&gt;0&lt;/retval&gt;. When reading, a missing element leaves it at zero.
        ''' </summary>
        Private retvalField As UShort

        Private errClassField As UInteger

        Private errNumField As UInteger

        ''' <summary>
        ''' XmlSerializer requires that once one member uses Order, every serialized public member
        ''' does. A new property without an Order value makes serializer construction throw.
        ''' Elements are written in Order sequence, and reading expects that same sequence.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)> _
        Public Property retval() As UShort
            Get
                Return Me.retvalField
            End Get
            Set(ByVal value As UShort)
                Me.retvalField = value
                ' Raised on every assignment, even when the new value equals the old one, so
                ' listeners can see repeated notifications. The string must match the property
                ' name exactly, or bindings keyed on "retval" stop updating.
                Me.RaisePropertyChanged("retval")
            End Set
        End Property

        ''' <summary>
        ''' UInteger accepts 0 to 4294967295. Text such as "-1" or a value above that range makes
        ''' deserialization fail rather than wrap.
        ''' </summary>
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

        ''' <summary>
        ''' Declared without a custom backing, so handlers attached by binding code are held by this
        ''' instance for as long as they stay subscribed.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' RaiseEvent does nothing when no handler is attached, so setters are fine to call
            ' during deserialization before any subscriber exists.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' Has one element, ProcNum. Being UShort, it limits values to 0 through 65535 both when
    ''' assigning and when reading XML.
    ''' </summary>
    <System.SerializableAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")> _
    Public Class SyncroCycle
        Implements System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' Stays zero unless assigned. An instance sent without setting ProcNum serializes as
        ''' &lt;ProcNum&gt;0&lt;/ProcNum&gt; rather than omitting the element.
        ''' </summary>
        Private procNumField As UShort

        <System.Xml.Serialization.XmlElementAttribute(Order:=0)> _
        Public Property ProcNum() As UShort
            Get
                Return Me.procNumField
            End Get
            Set(ByVal value As UShort)
                Me.procNumField = value
                ' The name passed here is the raise-site contract for listeners. Renaming the
                ' property without updating this literal leaves notifications pointing at a name
                ' that no longer exists.
                Me.RaisePropertyChanged("ProcNum")
            End Set
        End Property

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' Same three elements, types and order as CycleR. Code handling one can copy retval, ErrClass
    ''' and ErrNum across one to one, but the two classes share no base type.
    ''' </summary>
    <System.SerializableAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")> _
    Public Class SyncroCycleR
        Implements System.ComponentModel.INotifyPropertyChanged

        Private retvalField As UShort

        Private errClassField As UInteger

        Private errNumField As UInteger

        ''' <summary>
        ''' The XML element name defaults to the property name, so it is the lowercase
        ''' &lt;retval&gt;. XML names are case-sensitive, so renaming the property changes the
        ''' format that is read and written.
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
        ''' Always emitted third, after ErrClass. A document that lists ErrNum before ErrClass does
        ''' not match the declared order.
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

    ''' <summary>
    ''' Reset has the same single-element layout as SyncroCycle: only ProcNum, at Order 0.
    ''' </summary>
    <System.SerializableAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")> _
    Public Class Reset
        Implements System.ComponentModel.INotifyPropertyChanged

        Private procNumField As UShort

        <System.Xml.Serialization.XmlElementAttribute(Order:=0)> _
        Public Property ProcNum() As UShort
            Get
                Return Me.procNumField
            End Get
            Set(ByVal value As UShort)
                Me.procNumField = value
                Me.RaisePropertyChanged("ProcNum")
            End Set
        End Property

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' ResetR repeats the retval, ErrClass and ErrNum layout. Its PropertyChanged literals use the
    ''' same casing as the other classes with those fields, so shared handlers can switch on one set
    ''' of names.
    ''' </summary>
    <System.SerializableAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")> _
    Public Class ResetR
        Implements System.ComponentModel.INotifyPropertyChanged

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

        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' Hold adds a second UShort element, Cmd, after ProcNum. For example, ProcNum 1 and Cmd 2
    ''' serialize as &lt;ProcNum&gt;1&lt;/ProcNum&gt; followed by &lt;Cmd&gt;2&lt;/Cmd&gt;.
    ''' </summary>
    <System.SerializableAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")> _
    Public Class Hold
        Implements System.ComponentModel.INotifyPropertyChanged

        Private procNumField As UShort

        Private cmdField As UShort

        <System.Xml.Serialization.XmlElementAttribute(Order:=0)> _
        Public Property ProcNum() As UShort
            Get
                Return Me.procNumField
            End Get
            Set(ByVal value As UShort)
                Me.procNumField = value
                Me.RaisePropertyChanged("ProcNum")
            End Set
        End Property

        ''' <summary>
        ''' Order 1 keeps Cmd after ProcNum. Giving it Order 0 would make two members claim the same
        ''' position and change the element sequence.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)> _
        Public Property Cmd() As UShort
            Get
                Return Me.cmdField
            End Get
            Set(ByVal value As UShort)
                Me.cmdField = value
                Me.RaisePropertyChanged("Cmd")
            End Set
        End Property

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' HoldR carries the same trio as the other classes with retval, ErrClass and ErrNum, with
    ''' identical types, so retval stays within 0 to 65535 and the two error fields within the
    ''' UInteger range.
    ''' </summary>
    <System.SerializableAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")> _
    Public Class HoldR
        Implements System.ComponentModel.INotifyPropertyChanged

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

        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' SetFeedManOver carries three UShort elements in the order ProcNum, FeedManOver, Direction.
    ''' Each is always written, even when zero, and each raises its own PropertyChanged when set.
    ''' </summary>
    <System.SerializableAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")> _
    Public Class SetFeedManOver
        Implements System.ComponentModel.INotifyPropertyChanged

        Private procNumField As UShort

        Private feedManOverField As UShort

        Private directionField As UShort

        <System.Xml.Serialization.XmlElementAttribute(Order:=0)> _
        Public Property ProcNum() As UShort
            Get
                Return Me.procNumField
            End Get
            Set(ByVal value As UShort)
                Me.procNumField = value
                Me.RaisePropertyChanged("ProcNum")
            End Set
        End Property

        ''' <summary>
        ''' Any value from 0 to 65535 is accepted here. The setter stores whatever it receives
        ''' without checking, so any limit on meaningful values must be enforced by the caller.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)> _
        Public Property FeedManOver() As UShort
            Get
                Return Me.feedManOverField
            End Get
            Set(ByVal value As UShort)
                Me.feedManOverField = value
                Me.RaisePropertyChanged("FeedManOver")
            End Set
        End Property

        ''' <summary>
        ''' Order 2 places Direction last. When all three values are set in one pass, listeners
        ''' receive three separate notifications, in the order the caller assigns them.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)> _
        Public Property Direction() As UShort
            Get
                Return Me.directionField
            End Get
            Set(ByVal value As UShort)
                Me.directionField = value
                Me.RaisePropertyChanged("Direction")
            End Set
        End Property

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' Protected rather than private, so a derived class can raise notifications for its own
        ''' properties through the same event.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

End Namespace
