' Defines paired request and reply message bodies for the urn:OPENcontrol XML namespace. Each
' request type carries the parameters of one query: axis positions, two kinds of NC information,
' or tool names. Its companion type, whose name ends in R, carries the reply. Every class keeps
' its values in private fields behind properties whose setters store the field and then raise
' PropertyChanged with the property's own name. That notification fires whether the value comes
' from the XmlSerializer during reading or from code. No class shares state with another, and a
' request holds no reference to its reply, so requests and replies are paired only by name.
Option Strict On

Imports System.Xml.Serialization
Imports System.ServiceModel
Imports System.Xml
Imports CncLib.OPENcontrol
Namespace OPENcontrol
#Region "AxesPosition"

    ''' <summary>
    ''' Request for axis positions. AnonymousType:=True keeps the XML schema type unnamed, and
    ''' Namespace qualifies its elements with urn:OPENcontrol. DebuggerStepThrough makes the
    ''' debugger step over these trivial accessors. The element list above gives the XML schema
    ''' types each property maps to: unsignedShort to UShort and unsignedByte to Byte.
    ''' </summary>
    <System.Serializable(),
     System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.6.1590.0"),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code"),
     System.Xml.Serialization.XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class GetAxesPosition
        Implements System.ComponentModel.INotifyPropertyChanged
        '<ProcNum>unsignedShort</ProcNum>
        '<AxisName>unsignedByte</AxisName>
        '<Select>unsignedShort</Select>
        '<NumAxis>unsignedShort</NumAxis>

        Private procNumField As UShort
        ''' <summary>
        ''' Holds only 0 to 255, matching unsignedByte. Under Option Strict On, an Integer must be
        ''' converted explicitly, so CByte(300) throws OverflowException before the setter is
        ''' reached.
        ''' </summary>
        Private axisNameField As Byte
        Private selectField As UShort
        Private numAxisField As UShort

        ''' <summary>
        ''' The XmlSerializer requires every serialized member to carry an Order once any member
        ''' does. A new property added without Order makes serializer construction throw
        ''' InvalidOperationException, and Order values fix the sequence of child elements on
        ''' output.
        ''' </summary>
        <System.Xml.Serialization.XmlElement(Order:=0)>
        Public Property ProcNum() As UShort
            Get
                Return Me.procNumField
            End Get
            Set(value As UShort)
                Me.procNumField = value
                ' Listeners compare this string with property names, so renaming the property
                ' needs this literal changed too. A mismatch would leave bound views stale without
                ' any error.
                Me.RaisePropertyChanged("ProcNum")
            End Set
        End Property

        <System.Xml.Serialization.XmlElement(Order:=1)>
        Public Property AxisName() As Byte
            Get
                Return Me.axisNameField
            End Get
            Set(value As Byte)
                Me.axisNameField = value
                Me.RaisePropertyChanged("AxisName")
            End Set
        End Property

        ''' <summary>
        ''' Select is a Visual Basic keyword, so it is bracketed here. The XML element is still
        ''' named Select, because XmlElement with no name takes the member name.
        ''' </summary>
        <System.Xml.Serialization.XmlElement(Order:=2)>
        Public Property [Select]() As UShort
            Get
                Return Me.selectField
            End Get
            Set(value As UShort)
                Me.selectField = value
                Me.RaisePropertyChanged("Select")
            End Set
        End Property

        <System.Xml.Serialization.XmlElement(Order:=3)>
        Public Property NumAxis() As UShort
            Get
                Return Me.numAxisField
            End Get
            Set(value As UShort)
                Me.numAxisField = value
                Me.RaisePropertyChanged("NumAxis")
            End Set
        End Property

        ''' <summary>
        ''' RaiseEvent does nothing when no handler is attached, so setters can be called freely
        ''' before anything subscribes.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' Each class declares its own copy of this helper, so changing the notification behaviour
        ''' means editing every class in the file.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' Reply to GetAxesPosition. It starts with retval and ends with ErrClass and ErrNum, as every
    ''' reply type here does, with the axis count and the IntPos array in between.
    ''' </summary>
    <System.Serializable(),
     System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.6.1590.0"),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code"),
     System.Xml.Serialization.XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class GetAxesPositionR
        Implements System.ComponentModel.INotifyPropertyChanged
        ' <retval>unsignedShort</retval>
        ' <NumAxis>unsignedShort</NumAxis>
        ' <IntPos>

        Private retvalField As UShort
        Private numAxisField As UShort
        ''' <summary>
        ''' NumAxis and the length of this array are independent: setting one does not touch the
        ''' other. For example, NumAxis 3 with a two-item array is accepted as is, so readers should
        ''' size loops from the array, not the count.
        ''' </summary>
        Private intPosField() As GETINTDATA
        Private errClassField As UInteger
        Private errNumField As UInteger

        <System.Xml.Serialization.XmlElement(Order:=0)>
        Public Property retval() As UShort
            Get
                Return Me.retvalField
            End Get
            Set(value As UShort)
                Me.retvalField = value
                Me.RaisePropertyChanged("retval")
            End Set
        End Property

        <System.Xml.Serialization.XmlElement(Order:=1)>
        Public Property NumAxis() As UShort
            Get
                Return Me.numAxisField
            End Get
            Set(value As UShort)
                Me.numAxisField = value
                Me.RaisePropertyChanged("NumAxis")
            End Set
        End Property

        ''' <summary>
        ''' The array is written as an IntPos element with one child named item per entry. Because
        ''' IsNullable is True, an array of Nothing is written as an element marked xsi:nil="true"
        ''' rather than being left out.
        ''' </summary>
        <System.Xml.Serialization.XmlArray(IsNullable:=True, Order:=2),
         System.Xml.Serialization.XmlArrayItem("item", IsNullable:=False)>
        Public Property IntPos() As GETINTDATA()
            Get
                Return Me.intPosField
            End Get
            Set(value As GETINTDATA())
                ' Only the array reference is stored, so later changes to its items do not raise
                ' PropertyChanged. Assign a new array to notify listeners.
                Me.intPosField = value
                Me.RaisePropertyChanged("IntPos")
            End Set
        End Property

        ''' <summary>
        ''' ErrClass and ErrNum map to unsignedInt, so they come after the payload with Order 3 and
        ''' 4. Changing either Order would reorder the XML the peer expects.
        ''' </summary>
        <System.Xml.Serialization.XmlElement(Order:=3)>
        Public Property ErrClass() As UInteger
            Get
                Return Me.errClassField
            End Get
            Set(value As UInteger)
                Me.errClassField = value
                Me.RaisePropertyChanged("ErrClass")
            End Set
        End Property

        <System.Xml.Serialization.XmlElement(Order:=4)>
        Public Property ErrNum() As UInteger
            Get
                Return Me.errNumField
            End Get
            Set(value As UInteger)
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

#Region "NcInfo1-Type"
    ''' <summary>
    ''' Request for the first kind of NC information. Its only parameter is ProcNum, so its XML
    ''' sequence has a single element.
    ''' </summary>
    <System.Serializable(),
     System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.6.1590.0"),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code"),
     System.Xml.Serialization.XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class GetNcInfo1
        Implements System.ComponentModel.INotifyPropertyChanged

        Private procNumField As UShort

        <System.Xml.Serialization.XmlElement(Order:=0)>
        Public Property ProcNum() As UShort
            Get
                Return Me.procNumField
            End Get
            Set(value As UShort)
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
    ''' Reply to GetNcInfo1. Its payload is one GetInfo element of type GETINFO1DATA, placed between
    ''' retval and the error pair.
    ''' </summary>
    <System.Serializable(),
     System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.6.1590.0"),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code"),
     System.Xml.Serialization.XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class GetNcInfo1R
        Implements System.ComponentModel.INotifyPropertyChanged
        ' <retval>unsignedShort</retval>
        ' <GetInfo>GETINFO1DATA</GetInfo>
        ' <ErrClass>unsignedInt</ErrClass>
        '<ErrNum>unsignedInt</ErrNum>

        Private retvalField As UShort
        ''' <summary>
        ''' If an incoming reply lacks the GetInfo element, the deserializer never calls the setter.
        ''' The field then keeps its default, and no PropertyChanged is raised for it.
        ''' </summary>
        Private getInfoField As GETINFO1DATA
        Private errClassField As UInteger
        Private errNumField As UInteger

        <System.Xml.Serialization.XmlElement(Order:=0)>
        Public Property retval() As UShort
            Get
                Return Me.retvalField
            End Get
            Set(value As UShort)
                Me.retvalField = value
                Me.RaisePropertyChanged("retval")
            End Set
        End Property

        <System.Xml.Serialization.XmlElement(Order:=1)>
        Public Property GetInfo() As GETINFO1DATA
            Get
                Return Me.getInfoField
            End Get
            Set(value As GETINFO1DATA)
                Me.getInfoField = value
                Me.RaisePropertyChanged("GetInfo")
            End Set
        End Property

        <System.Xml.Serialization.XmlElement(Order:=2)>
        Public Property ErrClass() As UInteger
            Get
                Return Me.errClassField
            End Get
            Set(value As UInteger)
                Me.errClassField = value
                Me.RaisePropertyChanged("ErrClass")
            End Set
        End Property

        <System.Xml.Serialization.XmlElement(Order:=3)>
        Public Property ErrNum() As UInteger
            Get
                Return Me.errNumField
            End Get
            Set(value As UInteger)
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

#Region "NcInfo2-Type"
    ''' <summary>
    ''' Request for the second kind of NC information. It has the same shape as GetNcInfo1 but is a
    ''' separate type, so the two requests cannot be confused at compile time.
    ''' </summary>
    <System.Serializable(),
     System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.6.1590.0"),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code"),
     System.Xml.Serialization.XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class GetNcInfo2
        Implements System.ComponentModel.INotifyPropertyChanged

        Private procNumField As UShort

        <System.Xml.Serialization.XmlElement(Order:=0)>
        Public Property ProcNum() As UShort
            Get
                Return Me.procNumField
            End Get
            Set(value As UShort)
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
    ''' Reply to GetNcInfo2. It matches GetNcInfo1R member for member except that GetInfo is a
    ''' GETINFO2DATA.
    ''' </summary>
    <System.Serializable(),
     System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.6.1590.0"),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code"),
     System.Xml.Serialization.XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class GetNcInfo2R
        Implements System.ComponentModel.INotifyPropertyChanged

        Private retvalField As UShort
        ''' <summary>
        ''' Only this payload type differs from GetNcInfo1R. The Order numbers of the members around
        ''' it must stay 0 to 3 in the same sequence.
        ''' </summary>
        Private getInfoField As GETINFO2DATA
        Private errClassField As UInteger
        Private errNumField As UInteger

        <System.Xml.Serialization.XmlElement(Order:=0)>
        Public Property retval() As UShort
            Get
                Return Me.retvalField
            End Get
            Set(value As UShort)
                Me.retvalField = value
                Me.RaisePropertyChanged("retval")
            End Set
        End Property

        <System.Xml.Serialization.XmlElement(Order:=1)>
        Public Property GetInfo() As GETINFO2DATA
            Get
                Return Me.getInfoField
            End Get
            Set(value As GETINFO2DATA)
                Me.getInfoField = value
                Me.RaisePropertyChanged("GetInfo")
            End Set
        End Property

        <System.Xml.Serialization.XmlElement(Order:=2)>
        Public Property ErrClass() As UInteger
            Get
                Return Me.errClassField
            End Get
            Set(value As UInteger)
                Me.errClassField = value
                Me.RaisePropertyChanged("ErrClass")
            End Set
        End Property

        <System.Xml.Serialization.XmlElement(Order:=3)>
        Public Property ErrNum() As UInteger
            Get
                Return Me.errNumField
            End Get
            Set(value As UInteger)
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

#Region "Tools"
    ''' <summary>
    ''' Request for tool names. As with the NC information requests, ProcNum is its only parameter.
    ''' </summary>
    <System.Serializable(),
     System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.6.1590.0"),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code"),
     System.Xml.Serialization.XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class GetToolNames
        Implements System.ComponentModel.INotifyPropertyChanged

        Private procNumField As UShort

        <System.Xml.Serialization.XmlElement(Order:=0)>
        Public Property ProcNum() As UShort
            Get
                Return Me.procNumField
            End Get
            Set(value As UShort)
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
    ''' Reply to GetToolNames. It carries two strings, Tool and ProgTool, between retval and the
    ''' error pair.
    ''' </summary>
    <System.Serializable(),
     System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.6.1590.0"),
     System.Diagnostics.DebuggerStepThrough(),
     System.ComponentModel.DesignerCategory("code"),
     System.Xml.Serialization.XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")>
    Public Class GetToolNamesR
        Implements System.ComponentModel.INotifyPropertyChanged

        Private retvalField As UShort
        Private toolField As String
        Private progToolField As String
        Private errClassField As UInteger
        Private errNumField As UInteger

        <System.Xml.Serialization.XmlElement(Order:=0)>
        Public Property retval() As UShort
            Get
                Return Me.retvalField
            End Get
            Set(value As UShort)
                Me.retvalField = value
                Me.RaisePropertyChanged("retval")
            End Set
        End Property

        ''' <summary>
        ''' With IsNullable True, a Tool of Nothing is written as an element marked xsi:nil="true"
        ''' instead of being omitted. An incoming nil element is read back as Nothing, so callers
        ''' should test for Nothing before using the string.
        ''' </summary>
        <System.Xml.Serialization.XmlElement(IsNullable:=True, Order:=1)>
        Public Property Tool() As String
            Get
                Return Me.toolField
            End Get
            Set(value As String)
                Me.toolField = value
                Me.RaisePropertyChanged("Tool")
            End Set
        End Property

        ''' <summary>
        ''' Follows the same nil rule as Tool. The two strings are stored independently, and no
        ''' relation between them is checked.
        ''' </summary>
        <System.Xml.Serialization.XmlElement(IsNullable:=True, Order:=2)>
        Public Property ProgTool() As String
            Get
                Return Me.progToolField
            End Get
            Set(value As String)
                Me.progToolField = value
                Me.RaisePropertyChanged("ProgTool")
            End Set
        End Property

        <System.Xml.Serialization.XmlElement(Order:=3)>
        Public Property ErrClass() As UInteger
            Get
                Return Me.errClassField
            End Get
            Set(value As UInteger)
                Me.errClassField = value
                Me.RaisePropertyChanged("ErrClass")
            End Set
        End Property

        ''' <summary>
        ''' Order 4 keeps ErrNum last, after ErrClass, which matches the layout of the other reply
        ''' types.
        ''' </summary>
        <System.Xml.Serialization.XmlElement(Order:=4)>
        Public Property ErrNum() As UInteger
            Get
                Return Me.errNumField
            End Get
            Set(value As UInteger)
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

End Namespace
