' Defines the XML-serializable data types for several tables (user, offset, tool and origin
' tables) and for the boot-phase enquiry and reboot messages in the urn:OPENcontrol namespace,
' plus the WCF message-contract classes that carry those messages. In every data class, each
' public property wraps a private field, and each setter stores the value and then raises
' PropertyChanged with the property's name, so UI bindings see every assignment. The Order values
' fix the XML element sequence for both writing and reading. Array properties are written as a
' parent element holding one "item" child per entry. The Request and Response classes are
' unwrapped, so their single field becomes the top element of the SOAP body.
Namespace OPENcontrol

' ---------------------------------------------------------------------------------------
' Klassen von Basis und Objekt-Tabellen

  <Serializable(), _
  System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"), _
  System.Diagnostics.DebuggerStepThroughAttribute(), _
  System.ComponentModel.DesignerCategoryAttribute("code"), _
  System.Xml.Serialization.XmlTypeAttribute(TypeName := "USER-TABLE-II", [Namespace]:="urn:OPENcontrol")> _
  Partial Public Class USERTABLEII
    Implements System.ComponentModel.INotifyPropertyChanged

    ''' <summary>
    ''' Holds the array reference exactly as it was assigned, with no copy. Editing its elements
    ''' through that reference changes this table but raises no PropertyChanged.
    ''' </summary>
    Private userValField() As Double

    '''<remarks/>
    <System.Xml.Serialization.XmlArrayAttribute(Order:=0, IsNullable:=True), _
    System.Xml.Serialization.XmlArrayItemAttribute("item", IsNullable:=False)> _
    Public Property UserVal() As Double()
      Get
        ' The getter hands back the stored array itself, so a caller that writes into an element
        ' changes this object directly.
        Return Me.userValField
      End Get
      Set(ByVal value() As Double)
        ' The field is stored before the event is raised, so a handler that reads UserVal already
        ' sees the new array. The event fires on every assignment, even when the same array is
        ' assigned again.
        Me.userValField = value
        Me.RaisePropertyChanged("UserVal")
      End Set
    End Property

    ''' <summary>
    ''' VB creates the backing delegate field for this event implicitly. Each handler receives the
    ''' sender and a single property name.
    ''' </summary>
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler _
      Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' RaiseEvent does nothing when no handler is attached, so the setters also run without
    ''' listeners, for example while the XmlSerializer fills a freshly created instance.
    ''' </summary>
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
      RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
  End Class

  '''<remarks/>
  <Serializable(), _
  System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"), _
  System.Diagnostics.DebuggerStepThroughAttribute(), _
  System.ComponentModel.DesignerCategoryAttribute("code"), _
  System.Xml.Serialization.XmlTypeAttribute(TypeName := "OFFSET-VAL-II", [Namespace]:="urn:OPENcontrol")> _
  Partial Public Class OFFSETVALII
    Implements System.ComponentModel.INotifyPropertyChanged

    ''' <summary>
    ''' The three Doubles are written as ValOrig, MaxChangeVal and ActChangeVal, in that order
    ''' (Order 0–2). An element that is missing on read leaves its field at 0.0. No relation between
    ''' the three values is enforced here.
    ''' </summary>
    Private valOrigField As Double
    Private maxChangeValField As Double
    Private actChangeValField As Double

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)> _
    Public Property ValOrig() As Double
      Get
        Return Me.valOrigField
      End Get
      Set(ByVal value As Double)
        Me.valOrigField = value
        ' The literal must match the property name exactly, because bindings compare it with the
        ' name they watch. Renaming the property requires changing this string as well.
        Me.RaisePropertyChanged("ValOrig")
      End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=1)> _
    Public Property MaxChangeVal() As Double
      Get
        Return Me.maxChangeValField
      End Get
      Set(ByVal value As Double)
        Me.maxChangeValField = value
        Me.RaisePropertyChanged("MaxChangeVal")
      End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=2)> _
    Public Property ActChangeVal() As Double
      Get
        Return Me.actChangeValField
      End Get
      Set(ByVal value As Double)
        Me.actChangeValField = value
        Me.RaisePropertyChanged("ActChangeVal")
      End Set
    End Property

    ''' <summary>
    ''' Declared separately in each class rather than inherited, so every class here carries its own
    ''' handler list.
    ''' </summary>
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler _
      Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
      RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
  End Class

  '''<remarks/>
  <Serializable(), _
  System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"), _
  System.Diagnostics.DebuggerStepThroughAttribute(), _
  System.ComponentModel.DesignerCategoryAttribute("code"), _
  System.Xml.Serialization.XmlTypeAttribute(TypeName := "OFFSET-TABLE-II", [Namespace]:="urn:OPENcontrol")> _
  Partial Public Class OFFSETTABLEII
    Implements System.ComponentModel.INotifyPropertyChanged

    ''' <summary>
    ''' Each of these two arrays holds OFFSETVALII entries, so one offset table nests two
    ''' independent item lists, each entry having its own three Double elements.
    ''' </summary>
    Private lenValField() As OFFSETVALII
    Private diaValField() As OFFSETVALII
    ''' <summary>
    ''' Orient, ExternType and ExternInd are single UShort elements (0–65535). Order 2–4 places them
    ''' after the DiaVal list and before the Duser list.
    ''' </summary>
    Private orientField As UShort
    Private externTypeField As UShort
    Private externIndField As UShort
    ''' <summary>
    ''' Duser holds Doubles, Suser holds signed 16-bit Shorts (-32768 to 32767) and Descr holds
    ''' UShorts. All three are serialized as item lists at Order 5–7.
    ''' </summary>
    Private duserField() As Double
    Private suserField() As Short
    Private descrField() As UShort

    '''<remarks/>
    <System.Xml.Serialization.XmlArrayAttribute(Order:=0, IsNullable:=True), _
    System.Xml.Serialization.XmlArrayItemAttribute("item", IsNullable:=False)> _
    Public Property LenVal() As OFFSETVALII()
      Get
        Return Me.lenValField
      End Get
      Set(ByVal value() As OFFSETVALII)
        ' Changing the number of entries means building a new array and assigning it here.
        ' In-place edits or ReDim Preserve on the returned reference skip the event.
        Me.lenValField = value
        Me.RaisePropertyChanged("LenVal")
      End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlArrayAttribute(Order:=1, IsNullable:=True), _
    System.Xml.Serialization.XmlArrayItemAttribute("item", IsNullable:=False)> _
    Public Property DiaVal() As OFFSETVALII()
      Get
        Return Me.diaValField
      End Get
      Set(ByVal value() As OFFSETVALII)
        Me.diaValField = value
        Me.RaisePropertyChanged("DiaVal")
      End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=2)> _
    Public Property Orient() As UShort
      Get
        Return Me.orientField
      End Get
      Set(ByVal value As UShort)
        Me.orientField = value
        Me.RaisePropertyChanged("Orient")
      End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=3)> _
    Public Property ExternType() As UShort
      Get
        Return Me.externTypeField
      End Get
      Set(ByVal value As UShort)
        Me.externTypeField = value
        Me.RaisePropertyChanged("ExternType")
      End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=4)> _
    Public Property ExternInd() As UShort
      Get
        Return Me.externIndField
      End Get
      Set(ByVal value As UShort)
        Me.externIndField = value
        Me.RaisePropertyChanged("ExternInd")
      End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlArrayAttribute(Order:=5, IsNullable:=True), _
    System.Xml.Serialization.XmlArrayItemAttribute("item", IsNullable:=False)> _
    Public Property Duser() As Double()
      Get
        Return Me.duserField
      End Get
      Set(ByVal value() As Double)
        Me.duserField = value
        Me.RaisePropertyChanged("Duser")
      End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlArrayAttribute(Order:=6, IsNullable:=True), _
    System.Xml.Serialization.XmlArrayItemAttribute("item", IsNullable:=False)> _
    Public Property Suser() As Short()
      Get
        Return Me.suserField
      End Get
      Set(ByVal value() As Short)
        Me.suserField = value
        Me.RaisePropertyChanged("Suser")
      End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlArrayAttribute(Order:=7, IsNullable:=True), _
    System.Xml.Serialization.XmlArrayItemAttribute("item", IsNullable:=False)> _
    Public Property Descr() As UShort()
      Get
        Return Me.descrField
      End Get
      Set(ByVal value() As UShort)
        Me.descrField = value
        Me.RaisePropertyChanged("Descr")
      End Set
    End Property

    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler _
      Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
      RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
  End Class

  '''<remarks/>
  <Serializable(), _
  System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"), _
  System.Diagnostics.DebuggerStepThroughAttribute(), _
  System.ComponentModel.DesignerCategoryAttribute("code"), _
  System.Xml.Serialization.XmlTypeAttribute(TypeName := "TOOL-TABLE-II", [Namespace]:="urn:OPENcontrol")> _
  Partial Public Class TOOLTABLEII
    Implements System.ComponentModel.INotifyPropertyChanged

    ''' <summary>
    ''' ToolName can be Nothing. Because its element is marked IsNullable, a Nothing value is
    ''' written as an element flagged nil instead of being left out.
    ''' </summary>
    Private toolNameField As String
    Private statusField As UShort
    Private lifeTypeField As UShort
    ''' <summary>
    ''' MaxLife and RemLife are independent Doubles. This class does not keep RemLife within MaxLife
    ''' or within any other range.
    ''' </summary>
    Private maxLifeField As Double
    Private remLifeField As Double
    ''' <summary>
    ''' OffsNum is stored exactly as given; nothing here checks it against an offset table or any
    ''' bound.
    ''' </summary>
    Private offsNumField As UShort
    Private externTypeField As UShort
    Private externIndField As UShort
    Private duserField() As Double
    Private suserField() As Short
    Private descrField() As UShort

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True, Order:=0)> _
    Public Property ToolName() As String
      Get
        Return Me.toolNameField
      End Get
      Set(ByVal value As String)
        ' Unlike the numeric setters, this one can receive Nothing, and it stores that value
        ' unchanged.
        Me.toolNameField = value
        Me.RaisePropertyChanged("ToolName")
      End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=1)> _
    Public Property Status() As UShort
      Get
        Return Me.statusField
      End Get
      Set(ByVal value As UShort)
        Me.statusField = value
        Me.RaisePropertyChanged("Status")
      End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=2)> _
    Public Property LifeType() As UShort
      Get
        Return Me.lifeTypeField
      End Get
      Set(ByVal value As UShort)
        Me.lifeTypeField = value
        Me.RaisePropertyChanged("LifeType")
      End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=3)> _
    Public Property MaxLife() As Double
      Get
        Return Me.maxLifeField
      End Get
      Set(ByVal value As Double)
        Me.maxLifeField = value
        Me.RaisePropertyChanged("MaxLife")
      End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=4)> _
    Public Property RemLife() As Double
      Get
        Return Me.remLifeField
      End Get
      Set(ByVal value As Double)
        Me.remLifeField = value
        Me.RaisePropertyChanged("RemLife")
      End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=5)> _
    Public Property OffsNum() As UShort
      Get
        Return Me.offsNumField
      End Get
      Set(ByVal value As UShort)
        Me.offsNumField = value
        Me.RaisePropertyChanged("OffsNum")
      End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=6)> _
    Public Property ExternType() As UShort
      Get
        Return Me.externTypeField
      End Get
      Set(ByVal value As UShort)
        Me.externTypeField = value
        Me.RaisePropertyChanged("ExternType")
      End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=7)> _
    Public Property ExternInd() As UShort
      Get
        Return Me.externIndField
      End Get
      Set(ByVal value As UShort)
        Me.externIndField = value
        Me.RaisePropertyChanged("ExternInd")
      End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlArrayAttribute(Order:=8, IsNullable:=True), _
    System.Xml.Serialization.XmlArrayItemAttribute("item", IsNullable:=False)> _
    Public Property Duser() As Double()
      Get
        Return Me.duserField
      End Get
      Set(ByVal value() As Double)
        ' These arrays have the same item-list shape as the matching arrays of OFFSETTABLEII, but
        ' here they come at Order 8–10, after the eight single elements at Order 0–7.
        Me.duserField = value
        Me.RaisePropertyChanged("Duser")
      End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlArrayAttribute(Order:=9, IsNullable:=True), _
    System.Xml.Serialization.XmlArrayItemAttribute("item", IsNullable:=False)> _
    Public Property Suser() As Short()
      Get
        Return Me.suserField
      End Get
      Set(ByVal value() As Short)
        Me.suserField = value
        Me.RaisePropertyChanged("Suser")
      End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlArrayAttribute(Order:=10, IsNullable:=True), _
    System.Xml.Serialization.XmlArrayItemAttribute("item", IsNullable:=False)> _
    Public Property Descr() As UShort()
      Get
        Return Me.descrField
      End Get
      Set(ByVal value() As UShort)
        Me.descrField = value
        Me.RaisePropertyChanged("Descr")
      End Set
    End Property

    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler _
      Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
      RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
  End Class

  '''<remarks/>
  <Serializable(), _
  System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"), _
  System.Diagnostics.DebuggerStepThroughAttribute(), _
  System.ComponentModel.DesignerCategoryAttribute("code"), _
  System.Xml.Serialization.XmlTypeAttribute(TypeName := "ORIGIN-TABLE-II", [Namespace]:="urn:OPENcontrol")> _
  Partial Public Class ORIGINTABLEII
    Implements System.ComponentModel.INotifyPropertyChanged

    ''' <summary>
    ''' Holds one Double per entry. The class fixes no count, so the number of item elements written
    ''' equals the length of whatever array was assigned.
    ''' </summary>
    Private axisValField() As Double
    Private externTypeField As UShort
    Private externIndField As UShort
    ''' <summary>
    ''' Descr is the last element (Order 3). A Nothing array is still written, as a nil-flagged
    ''' element, because the array is marked IsNullable.
    ''' </summary>
    Private descrField() As UShort

    '''<remarks/>
    <System.Xml.Serialization.XmlArrayAttribute(Order:=0, IsNullable:=True), _
    System.Xml.Serialization.XmlArrayItemAttribute("item", IsNullable:=False)> _
    Public Property AxisVal() As Double()
      Get
        Return Me.axisValField
      End Get
      Set(ByVal value() As Double)
        Me.axisValField = value
        Me.RaisePropertyChanged("AxisVal")
      End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=1)> _
    Public Property ExternType() As UShort
      Get
        Return Me.externTypeField
      End Get
      Set(ByVal value As UShort)
        Me.externTypeField = value
        Me.RaisePropertyChanged("ExternType")
      End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=2)> _
    Public Property ExternInd() As UShort
      Get
        Return Me.externIndField
      End Get
      Set(ByVal value As UShort)
        Me.externIndField = value
        Me.RaisePropertyChanged("ExternInd")
      End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlArrayAttribute(Order:=3, IsNullable:=True), _
    System.Xml.Serialization.XmlArrayItemAttribute("item", IsNullable:=False)> _
    Public Property Descr() As UShort()
      Get
        Return Me.descrField
      End Get
      Set(ByVal value() As UShort)
        Me.descrField = value
        Me.RaisePropertyChanged("Descr")
      End Set
    End Property

    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler _
      Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
      RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
  End Class

  '''<remarks/>
  <Serializable(), _
  System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"), _
  System.Diagnostics.DebuggerStepThroughAttribute(), _
  System.ComponentModel.DesignerCategoryAttribute("code"), _
  System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")> _
  Partial Public Class BootPhaseEnquiryR
    Implements System.ComponentModel.INotifyPropertyChanged

    ''' <summary>
    ''' In the enquiry reply the elements are read in the order retval, Phase, ErrClass, ErrNum. The
    ''' serializer expects that sequence, so reordering the Order values changes the expected XML.
    ''' </summary>
    Private retvalField As UShort

    Private phaseField As UShort

    ''' <summary>
    ''' ErrClass and ErrNum are UInteger (0 to 4294967295) and map to xs:unsignedInt, whereas retval
    ''' and Phase are UShort and map to xs:unsignedShort.
    ''' </summary>
    Private errClassField As UInteger

    Private errNumField As UInteger

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)> _
    Public Property retval() As UShort
      Get
        ' The XML element is named "retval" in lower case because the serializer takes the
        ' property name as it is written.
        Return Me.retvalField
      End Get
      Set(ByVal value As UShort)
        Me.retvalField = value
        Me.RaisePropertyChanged("retval")
      End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=1)> _
    Public Property Phase() As UShort
      Get
        Return Me.phaseField
      End Get
      Set(ByVal value As UShort)
        Me.phaseField = value
        Me.RaisePropertyChanged("Phase")
      End Set
    End Property

    '''<remarks/>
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

    '''<remarks/>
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

    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler _
      Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
      RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
  End Class


  <System.Diagnostics.DebuggerStepThrough(), _
  Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"), _
  Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced), _
  Global.System.ServiceModel.MessageContractAttribute(IsWrapped:=False)> _
  Partial Public Class BootPhaseEnquiryRequest

    '''<remarks/>
    <Global.System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="urn:OPENcontrol", Order:=0)> _
    Public BootPhaseEnquiry As BootPhaseEnquiry

    ''' <summary>
    ''' This parameterless constructor lets WCF create the message object before it assigns
    ''' BootPhaseEnquiry from the incoming body.
    ''' </summary>
    Public Sub New()
      MyBase.New()
    End Sub

    ''' <summary>
    ''' Stores the given object by reference without copying it. Nothing is accepted and leaves the
    ''' body member empty.
    ''' </summary>
    Public Sub New(ByVal BootPhaseEnquiry As BootPhaseEnquiry)
      MyBase.New()
      ' Me. is required here because VB names are case-insensitive, so the parameter hides the
      ' field of the same name.
      Me.BootPhaseEnquiry = BootPhaseEnquiry
    End Sub
  End Class

  <System.Diagnostics.DebuggerStepThrough(), _
  Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"), _
  Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced), _
  Global.System.ServiceModel.MessageContractAttribute(IsWrapped:=False)> _
  Partial Public Class BootPhaseEnquiryResponse

    '''<remarks/>
    <Global.System.ServiceModel.MessageBodyMemberAttribute(Name:="BootPhaseEnquiry-R", [Namespace]:="urn:OPENcontrol", Order:=0), _
     Global.System.Xml.Serialization.XmlElementAttribute("BootPhaseEnquiry-R")> _
    Public BootPhaseEnquiryR As BootPhaseEnquiryR

    ''' <summary>
    ''' On receive, the framework creates the object empty and then fills the field from the
    ''' BootPhaseEnquiry-R body element. That hyphenated name cannot be a VB identifier, so it is
    ''' given explicitly on the field for both the message contract and XmlSerializer.
    ''' </summary>
    Public Sub New()
      MyBase.New()
    End Sub

    ''' <summary>
    ''' Used on the sending side to build a response around an already filled BootPhaseEnquiryR; the
    ''' reference is kept as given.
    ''' </summary>
    Public Sub New(ByVal BootPhaseEnquiryR As BootPhaseEnquiryR)
      MyBase.New()
      Me.BootPhaseEnquiryR = BootPhaseEnquiryR
    End Sub
  End Class

  '''<remarks/>
  <Serializable(), _
  System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"), _
  System.Diagnostics.DebuggerStepThroughAttribute(), _
  System.ComponentModel.DesignerCategoryAttribute("code"), _
  System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")> _
  Partial Public Class BootReboot
    Implements System.ComponentModel.INotifyPropertyChanged

    ''' <summary>
    ''' BootReboot has no data members, so an instance serializes to an element with no children,
    ''' and the request carries nothing beyond that element.
    ''' </summary>
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler _
      Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
      RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
  End Class

  '''<remarks/>
  <Serializable(), _
  System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"), _
  System.Diagnostics.DebuggerStepThroughAttribute(), _
  System.ComponentModel.DesignerCategoryAttribute("code"), _
  System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")> _
  Partial Public Class BootRebootR
    Implements System.ComponentModel.INotifyPropertyChanged

    ''' <summary>
    ''' Has the same result fields as BootPhaseEnquiryR but without Phase, so ErrClass and ErrNum
    ''' move up to Order 1 and 2.
    ''' </summary>
    Private retvalField As UShort

    Private errClassField As UInteger

    Private errNumField As UInteger

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)> _
    Public Property retval() As UShort
      Get
        Return Me.retvalField
      End Get
      Set(ByVal value As UShort)
        ' As in the other reply classes, a value of 0 and an absent element read back the same
        ' way, because the field simply keeps its default.
        Me.retvalField = value
        Me.RaisePropertyChanged("retval")
      End Set
    End Property

    '''<remarks/>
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

    '''<remarks/>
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

    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler _
      Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
      RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
  End Class

  <System.Diagnostics.DebuggerStepThrough(), _
  Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"), _
  Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced), _
  Global.System.ServiceModel.MessageContractAttribute(IsWrapped:=False)> _
  Partial Public Class BootRebootRequest
    '''<remarks/>
    <Global.System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="urn:OPENcontrol", Order:=0)> _
    Public BootReboot As BootReboot

    ''' <summary>
    ''' Parameterless form needed for the framework to instantiate the request when reading a
    ''' message. BootReboot stays Nothing until assigned.
    ''' </summary>
    Public Sub New()
      MyBase.New()
    End Sub

    ''' <summary>
    ''' Because the contract is unwrapped, the BootReboot passed here becomes the top element of the
    ''' SOAP body when the request is sent.
    ''' </summary>
    Public Sub New(ByVal BootReboot As BootReboot)
      MyBase.New()
      ' Me. is required for the same reason as in BootPhaseEnquiryRequest: the parameter and the
      ' field share a name.
      Me.BootReboot = BootReboot
    End Sub
  End Class


End Namespace
