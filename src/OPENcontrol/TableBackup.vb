Imports System.Xml.Serialization

Namespace OPENcontrol

  ''' <summary>
  ''' Carries three numeric results (retval, ErrClass and ErrNum) that XmlSerializer writes and
  ''' reads as child elements in the urn:OPENcontrol namespace. AnonymousType:=True means a
  ''' generated schema describes this type inline under its element rather than as a named type.
  ''' </summary>
  <Serializable()> _
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"), _
  System.Diagnostics.DebuggerStepThroughAttribute(), _
  System.ComponentModel.DesignerCategoryAttribute("code"), _
  System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")> _
  Public Class RestoreSingleTableR
    Implements System.ComponentModel.INotifyPropertyChanged

    ''' <summary>
    ''' Stays 0 when the retval element is missing from incoming XML, because the serializer calls a
    ''' setter only for elements it actually finds.
    ''' </summary>
    Private retvalField As UShort

    ''' <summary>
    ''' UInteger covers 0 to 4294967295; a negative or larger number in the XML makes
    ''' deserialization throw rather than wrap around.
    ''' </summary>
    Private errClassField As UInteger

    Private errNumField As UInteger

    ''' <summary>
    ''' Order values 0, 1 and 2 fix the sequence of elements on output and the sequence expected on
    ''' input. Once any member carries an Order, XmlSerializer requires every serialized member of
    ''' the class to carry one, so a new property here needs the next number, 3.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)> _
    Public Property retval() As UShort
      Get
        Return Me.retvalField
      End Get
      Set(ByVal value As UShort)
        ' The field is stored before the event fires, so a handler that reads retval inside its
        ' callback already sees the new value.
        Me.retvalField = value
        ' Raised on every set, even when the value did not change. The string must match the
        ' property name exactly, including the lowercase "retval", or bound listeners will not
        ' refresh.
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

    ''' <summary>
    ''' Implementing INotifyPropertyChanged lets UI bindings or other observers react to each setter
    ''' in this class.
    ''' </summary>
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' Shared by all setters in the class. RaiseEvent does nothing when no handler is subscribed,
    ''' so an object used only for serialization pays just for the event-args allocation. Because it
    ''' is Protected, a subclass can raise the event for its own properties.
    ''' </summary>
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
      RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub

  End Class

  ''' <summary>
  ''' Holds a directory string and a TABLETYPEII value, serialized in that order into the same
  ''' element namespace as the other types here.
  ''' </summary>
  <Serializable()> _
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"), _
  System.Diagnostics.DebuggerStepThroughAttribute(), _
  System.ComponentModel.DesignerCategoryAttribute("code"), _
  System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")> _
  Public Class SaveSingleTable
    Implements System.ComponentModel.INotifyPropertyChanged

    ''' <summary>
    ''' A null value is allowed here and keeps its own XML form, as set by the attribute on
    ''' LocalDir.
    ''' </summary>
    Private localDirField As String

    Private tableTypeField As TABLETYPEII

    ''' <summary>
    ''' With IsNullable:=True, a Nothing LocalDir is written as an element marked xsi:nil="true"
    ''' instead of being left out. An incoming nil element sets the property back to Nothing.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True, Order:=0)> _
    Public Property LocalDir() As String
      Get
        Return Me.localDirField
      End Get
      Set(ByVal value As String)
        Me.localDirField = value
        Me.RaisePropertyChanged("LocalDir")
      End Set
    End Property

    ''' <summary>
    ''' TableType has no IsNullable setting. Its value is written as element number 1 in whatever
    ''' XML form the TABLETYPEII type itself declares.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=1)> _
    Public Property TableType() As TABLETYPEII
      Get
        Return Me.tableTypeField
      End Get
      Set(ByVal value As TABLETYPEII)
        Me.tableTypeField = value
        Me.RaisePropertyChanged("TableType")
      End Set
    End Property

    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
      RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub

  End Class

  ''' <summary>
  ''' Has the same three-field layout as RestoreSingleTableR, with identical types, element order
  ''' and change-notification names, so code that inspects one result can treat the other the same
  ''' way.
  ''' </summary>
  <Serializable()> _
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"), _
  System.Diagnostics.DebuggerStepThroughAttribute(), _
  System.ComponentModel.DesignerCategoryAttribute("code"), _
  System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")> _
  Public Class SaveSingleTableR
    Implements System.ComponentModel.INotifyPropertyChanged

    ''' <summary>
    ''' UShort limits retval to 0 to 65535; an XML value outside that range makes deserialization
    ''' throw.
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

    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
      RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub

  End Class

  ''' <summary>
  ''' Carries only a file name. Even with one member, the Order:=0 attribute matters, because any
  ''' member added later must also be given an Order.
  ''' </summary>
  <Serializable()> _
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"), _
  System.Diagnostics.DebuggerStepThroughAttribute(), _
  System.ComponentModel.DesignerCategoryAttribute("code"), _
  System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")> _
  Public Class SaveBackupMemory
    Implements System.ComponentModel.INotifyPropertyChanged

    ''' <summary>
    ''' A Nothing reference here is still emitted as a nil element, so the FileName element is
    ''' always present in the output, even when no name was set.
    ''' </summary>
    Private fileNameField As String

    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True, Order:=0)> _
    Public Property FileName() As String
      Get
        Return Me.fileNameField
      End Get
      Set(ByVal value As String)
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
  ''' A third type with the retval, ErrClass and ErrNum triple. Its setters raise the same names as
  ''' the other two result types, so one handler keyed on those strings can serve all three.
  ''' </summary>
  <Serializable()> _
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"), _
  System.Diagnostics.DebuggerStepThroughAttribute(), _
  System.ComponentModel.DesignerCategoryAttribute("code"), _
  System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")> _
  Public Class SaveBackupMemoryR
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
  ''' Combines a nullable file name with a 32-bit unsigned mask. The mask comes second in the
  ''' element sequence, after FileName.
  ''' </summary>
  <Serializable()> _
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"), _
  System.Diagnostics.DebuggerStepThroughAttribute(), _
  System.ComponentModel.DesignerCategoryAttribute("code"), _
  System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")> _
  Public Class RestoreBackupMemory
    Implements System.ComponentModel.INotifyPropertyChanged

    Private fileNameField As String

    ''' <summary>
    ''' The serializer writes this as a plain decimal number, so a bit pattern goes out as its
    ''' integer value. For example, with bits 0 and 2 set it is sent as 5.
    ''' </summary>
    Private restoreMaskField As UInteger

    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True, Order:=0)> _
    Public Property FileName() As String
      Get
        Return Me.fileNameField
      End Get
      Set(ByVal value As String)
        Me.fileNameField = value
        Me.RaisePropertyChanged("FileName")
      End Set
    End Property

    ''' <summary>
    ''' Unlike FileName, this is a value type with no nil form, so the RestoreMask element is always
    ''' written, as 0 when the mask was never set.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=1)> _
    Public Property RestoreMask() As UInteger
      Get
        Return Me.restoreMaskField
      End Get
      Set(ByVal value As UInteger)
        Me.restoreMaskField = value
        Me.RaisePropertyChanged("RestoreMask")
      End Set
    End Property

    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
      RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub

  End Class

  ''' <summary>
  ''' The same result triple again. If the element order or the property-name strings change in one
  ''' result type, keep this one in step with the others so shared handling still lines up.
  ''' </summary>
  <Serializable()> _
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"), _
  System.Diagnostics.DebuggerStepThroughAttribute(), _
  System.ComponentModel.DesignerCategoryAttribute("code"), _
  System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")> _
  Public Class RestoreBackupMemoryR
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
  ''' Two UShort values, ProcNum then Cmd, serialized in that order in the urn:OPENcontrol
  ''' namespace.
  ''' </summary>
  <Serializable()> _
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"), _
  System.Diagnostics.DebuggerStepThroughAttribute(), _
  System.ComponentModel.DesignerCategoryAttribute("code"), _
  System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")> _
  Public Class Cycle
    Implements System.ComponentModel.INotifyPropertyChanged

    ''' <summary>
    ''' Defaults to 0 both on construction and when the ProcNum element is absent from parsed XML.
    ''' </summary>
    Private procNumField As UShort

    Private cmdField As UShort

    ''' <summary>
    ''' Both members of Cycle are value types without IsNullable, so both are always written, each
    ''' defaulting to 0 if never assigned.
    ''' </summary>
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
    ''' Cmd must follow ProcNum in incoming XML. With Order specified, elements that arrive out of
    ''' sequence are not bound to their properties.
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

End Namespace
