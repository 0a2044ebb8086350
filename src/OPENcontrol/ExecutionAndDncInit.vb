' Declares XML-serializable data classes in the urn:OPENcontrol namespace. Four of them, EseEx,
' Exe, AxesRef and DncInit, start with a ProcNum field followed by their own fields. The four
' whose names end in R share one layout: retval, ErrClass and ErrNum. Each property setter stores
' the value and then raises PropertyChanged, so bound views and listeners see every assignment.
' The classes share no state and need no call order, apart from handlers being attached before a
' setter runs if they are to be notified. XmlElement Order values fix the sequence in which the
' elements are written and expected.
Imports System.Xml.Serialization

Namespace OPENcontrol

#Region "Basic"

    ''' <summary>
    ''' Holds seven values in fixed element order: ProcNum, Mode, Mask, BlockNum, LineNum, BrkVal
    ''' and Label. AnonymousType:=true with the urn:OPENcontrol namespace places the XML type in
    ''' that namespace without a separate named schema type. DebuggerStepThrough makes the debugger
    ''' step over these accessors rather than into them. Serializable lets runtime serializers copy
    ''' the private fields directly.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="urn:OPENcontrol")>  _
    Public Class EseEx
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' UInt16 allows 0 to 65535, and XmlSerializer writes it as xs:unsignedShort. Element text
        ''' outside that range, or text that is not a number, makes deserialization throw instead of
        ''' clamping.
        ''' </summary>
        Private procNumField As System.UInt16

        ''' <summary>
        ''' Typed as RCMTOMODE rather than a plain integer. How it appears in XML therefore follows
        ''' that type's own serialization rules, unlike Exe.Mode, which is a UInt16.
        ''' </summary>
        Private modeField As RCMTOMODE

        ''' <summary>
        ''' UInt32 spans 0 to 4294967295 and serializes as xs:unsignedInt. The same range applies to
        ''' BlockNum, LineNum and BrkVal below.
        ''' </summary>
        Private maskField As System.UInt32

        Private blockNumField As System.UInt32

        Private lineNumField As System.UInt32

        Private brkValField As System.UInt32

        Private labelField As String

        ''' <summary>
        ''' Once any serialized member of a class carries an Order, XmlSerializer requires every
        ''' serialized member of that class to carry one. A new property added without Order makes
        ''' creating the serializer fail. The numbers 0 through 6 here set the output sequence.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property ProcNum() As System.UInt16
            Get
                Return Me.procNumField
            End Get
            Set(ByVal value As System.UInt16)
                ' The field is updated before the event fires, so a handler that reads ProcNum
                ' during the callback already sees the new value.
                Me.procNumField = value
                ' The event is raised unconditionally, so assigning the value a property already
                ' holds still notifies. Deserialization, which goes through these setters, also
                ' raises one event per element read.
                Me.RaisePropertyChanged("ProcNum")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=1)> _
        Public Property Mode() As RCMTOMODE
            Get
                Return Me.modeField
            End Get
            Set(ByVal value As RCMTOMODE)
                Me.modeField = value
                Me.RaisePropertyChanged("Mode")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property Mask() As System.UInt32
            Get
                Return Me.maskField
            End Get
            Set(ByVal value As System.UInt32)
                Me.maskField = value
                Me.RaisePropertyChanged("Mask")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property BlockNum() As System.UInt32
            Get
                Return Me.blockNumField
            End Get
            Set(ByVal value As System.UInt32)
                Me.blockNumField = value
                Me.RaisePropertyChanged("BlockNum")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property LineNum() As System.UInt32
            Get
                Return Me.lineNumField
            End Get
            Set(ByVal value As System.UInt32)
                Me.lineNumField = value
                Me.RaisePropertyChanged("LineNum")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
        Public Property BrkVal() As System.UInt32
            Get
                Return Me.brkValField
            End Get
            Set(ByVal value As System.UInt32)
                Me.brkValField = value
                Me.RaisePropertyChanged("BrkVal")
            End Set
        End Property

        ''' <summary>
        ''' IsNullable:=true makes a Nothing Label serialize as an empty element marked
        ''' xsi:nil="true" instead of being omitted. On reading, that nil marker gives back Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=6)>  _
        Public Property Label() As String
            Get
                Return Me.labelField
            End Get
            Set(ByVal value As String)
                Me.labelField = value
                Me.RaisePropertyChanged("Label")
            End Set
        End Property

        ''' <summary>
        ''' VB creates the hidden backing field PropertyChangedEvent for this event.
        ''' RaisePropertyChanged reads that field directly.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler _
            Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' Each property passes its own name as a literal string. Renaming a property without
        ''' changing that string leaves bindings listening for the old name, and they stop updating.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Copying the delegate into a local means that if the last handler is removed between
            ' the test and the call, the call still uses the captured list and does not hit
            ' Nothing.
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            ' With no subscribers the field is Nothing and the method does nothing. Setters
            ' therefore work without any listener attached.
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class

    ''' <summary>
    ''' Carries retval, ErrClass and ErrNum in that order. With no ElementName given, element names
    ''' come from the property names, so the first element is spelled exactly "retval" in lowercase,
    ''' unlike the other two.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="urn:OPENcontrol")>  _
    Public Class EseExR
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' UInt16 with a range of 0 to 65535. Reading a negative number or a larger value from XML
        ''' throws rather than wrapping around.
        ''' </summary>
        Private retvalField As System.UInt16

        ''' <summary>
        ''' UInt32, written as xs:unsignedInt. ErrNum below has the same type and range.
        ''' </summary>
        Private errClassField As System.UInt32

        Private errNumField As System.UInt32

        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property retval() As System.UInt16
            Get
                Return Me.retvalField
            End Get
            Set(ByVal value As System.UInt16)
                Me.retvalField = value
                ' The string passed here is lowercase "retval" to match the property name exactly.
                ' Listeners comparing against "Retval" would never match.
                Me.RaisePropertyChanged("retval")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property ErrClass() As System.UInt32
            Get
                Return Me.errClassField
            End Get
            Set(ByVal value As System.UInt32)
                Me.errClassField = value
                Me.RaisePropertyChanged("ErrClass")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property ErrNum() As System.UInt32
            Get
                Return Me.errNumField
            End Get
            Set(ByVal value As System.UInt32)
                Me.errNumField = value
                Me.RaisePropertyChanged("ErrNum")
            End Set
        End Property

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler _
            Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class

    ''' <summary>
    ''' Three UInt16 values: ProcNum, Func and Mode, in element order 0, 1 and 2. All three are
    ''' non-nullable value types, so each is always written, and a missing element on reading leaves
    ''' the field at 0.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="urn:OPENcontrol")>  _
    Public Class Exe
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        Private procNumField As System.UInt16

        Private funcField As System.UInt16

        ''' <summary>
        ''' This Mode is a UInt16, while EseEx.Mode is an RCMTOMODE. Both produce an element named
        ''' "Mode", but the text each accepts on reading differs.
        ''' </summary>
        Private modeField As System.UInt16

        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property ProcNum() As System.UInt16
            Get
                Return Me.procNumField
            End Get
            Set(ByVal value As System.UInt16)
                Me.procNumField = value
                Me.RaisePropertyChanged("ProcNum")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property Func() As System.UInt16
            Get
                Return Me.funcField
            End Get
            Set(ByVal value As System.UInt16)
                Me.funcField = value
                Me.RaisePropertyChanged("Func")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property Mode() As System.UInt16
            Get
                Return Me.modeField
            End Get
            Set(ByVal value As System.UInt16)
                Me.modeField = value
                ' As in the other setters, notification follows the store and fires even when the
                ' value is unchanged.
                Me.RaisePropertyChanged("Mode")
            End Set
        End Property

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler _
            Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class

    ''' <summary>
    ''' Same three fields, types and element order as EseExR. Code handling one of these R classes
    ''' can read the fields the same way as the others, though the classes share no base type or
    ''' interface.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="urn:OPENcontrol")>  _
    Public Class ExeR
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        Private retvalField As System.UInt16

        Private errClassField As System.UInt32

        Private errNumField As System.UInt32

        ''' <summary>
        ''' Order 0 makes retval the first child element, ahead of ErrClass and ErrNum.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property retval() As System.UInt16
            Get
                Return Me.retvalField
            End Get
            Set(ByVal value As System.UInt16)
                Me.retvalField = value
                Me.RaisePropertyChanged("retval")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property ErrClass() As System.UInt32
            Get
                Return Me.errClassField
            End Get
            Set(ByVal value As System.UInt32)
                Me.errClassField = value
                Me.RaisePropertyChanged("ErrClass")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property ErrNum() As System.UInt32
            Get
                Return Me.errNumField
            End Get
            Set(ByVal value As System.UInt32)
                Me.errNumField = value
                Me.RaisePropertyChanged("ErrNum")
            End Set
        End Property

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler _
            Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class

    ''' <summary>
    ''' Holds ProcNum, NumAx and AxisName. The shown code keeps NumAx and the AxisName string
    ''' independent and never checks one against the other.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="urn:OPENcontrol")>  _
    Public Class AxesRef
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        Private procNumField As System.UInt16

        ''' <summary>
        ''' UInt16 count field. Zero is accepted as-is, and values above 65535 in incoming XML fail
        ''' deserialization.
        ''' </summary>
        Private numAxField As System.UInt16

        Private axisNameField As String

        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property ProcNum() As System.UInt16
            Get
                Return Me.procNumField
            End Get
            Set(ByVal value As System.UInt16)
                Me.procNumField = value
                Me.RaisePropertyChanged("ProcNum")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property NumAx() As System.UInt16
            Get
                Return Me.numAxField
            End Get
            Set(ByVal value As System.UInt16)
                Me.numAxField = value
                Me.RaisePropertyChanged("NumAx")
            End Set
        End Property

        ''' <summary>
        ''' IsNullable:=true writes a Nothing AxisName as an xsi:nil element rather than omitting
        ''' it, and reading that element yields Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=2)>  _
        Public Property AxisName() As String
            Get
                Return Me.axisNameField
            End Get
            Set(ByVal value As String)
                Me.axisNameField = value
                Me.RaisePropertyChanged("AxisName")
            End Set
        End Property

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler _
            Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class

    ''' <summary>
    ''' Identical layout to the other R classes: retval, ErrClass and ErrNum as elements 0, 1 and 2
    ''' in urn:OPENcontrol.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="urn:OPENcontrol")>  _
    Public Class AxesRefR
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        Private retvalField As System.UInt16

        Private errClassField As System.UInt32

        Private errNumField As System.UInt32

        ''' <summary>
        ''' Lowercase element name "retval", taken from the property name because no ElementName is
        ''' given.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property retval() As System.UInt16
            Get
                Return Me.retvalField
            End Get
            Set(ByVal value As System.UInt16)
                Me.retvalField = value
                Me.RaisePropertyChanged("retval")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property ErrClass() As System.UInt32
            Get
                Return Me.errClassField
            End Get
            Set(ByVal value As System.UInt32)
                Me.errClassField = value
                Me.RaisePropertyChanged("ErrClass")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property ErrNum() As System.UInt32
            Get
                Return Me.errNumField
            End Get
            Set(ByVal value As System.UInt32)
                Me.errNumField = value
                Me.RaisePropertyChanged("ErrNum")
            End Set
        End Property

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler _
            Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class

    ''' <summary>
    ''' Holds ProcNum and PathName in that element order. ProcNum is always written because it is a
    ''' value type, while PathName may be Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="urn:OPENcontrol")>  _
    Public Class DncInit
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        Private procNumField As System.UInt16

        ''' <summary>
        ''' Private backing store. The setter is the only path that raises PropertyChanged, so
        ''' writes made directly to this field notify no one.
        ''' </summary>
        Private pathNameField As String

        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property ProcNum() As System.UInt16
            Get
                Return Me.procNumField
            End Get
            Set(ByVal value As System.UInt16)
                Me.procNumField = value
                Me.RaisePropertyChanged("ProcNum")
            End Set
        End Property

        ''' <summary>
        ''' IsNullable:=true: a Nothing PathName is written with xsi:nil="true", and on reading, nil
        ''' gives back Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=1)>  _
        Public Property PathName() As String
            Get
                Return Me.pathNameField
            End Get
            Set(ByVal value As String)
                Me.pathNameField = value
                Me.RaisePropertyChanged("PathName")
            End Set
        End Property

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler _
            Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class

    ''' <summary>
    ''' Same retval, ErrClass and ErrNum layout and order as EseExR, ExeR and AxesRefR.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="urn:OPENcontrol")>  _
    Public Class DncInitR
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' UInt16 with a range of 0 to 65535. It is always written because a value type cannot be
        ''' Nothing.
        ''' </summary>
        Private retvalField As System.UInt16

        Private errClassField As System.UInt32

        Private errNumField As System.UInt32

        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property retval() As System.UInt16
            Get
                Return Me.retvalField
            End Get
            Set(ByVal value As System.UInt16)
                Me.retvalField = value
                Me.RaisePropertyChanged("retval")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property ErrClass() As System.UInt32
            Get
                Return Me.errClassField
            End Get
            Set(ByVal value As System.UInt32)
                Me.errClassField = value
                Me.RaisePropertyChanged("ErrClass")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property ErrNum() As System.UInt32
            Get
                Return Me.errNumField
            End Get
            Set(ByVal value As System.UInt32)
                Me.errNumField = value
                ' Raised after the store, so handlers read the updated ErrNum.
                Me.RaisePropertyChanged("ErrNum")
            End Set
        End Property

        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler _
            Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' Same pattern as every other class here: the delegate is copied locally, checked for
        ''' Nothing, and then invoked with the given property name.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class

#End Region

End Namespace
