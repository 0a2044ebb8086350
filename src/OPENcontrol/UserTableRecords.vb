' Defines XML-serializable data classes in the urn:OPENcontrol namespace. Between them they carry
' a record number, a USERTABLEII record buffer, a local directory string or a TABLETYPEII value,
' and the classes ending in R carry a UShort retval plus ErrClass and ErrNum codes. Each class
' keeps its values in private backing fields and exposes them through properties whose setters
' write the field and then call RaisePropertyChanged with the property name, so bound listeners
' see each assignment. The XmlElement Order values fix the element sequence that XmlSerializer
' writes and expects when reading. The classes share no state with one another.
Option Strict On
Imports System.ComponentModel
Imports System.ServiceModel

Namespace OPENcontrol
	''' <summary>
	''' AnonymousType:=True keeps the serializer from emitting this class as a named schema type.
	''' Serializable allows binary serialization of the backing fields, and DebuggerStepThrough
	''' makes the debugger step over these accessors.
	''' </summary>
	<Serializable(), _
	 CodeDom.Compiler.GeneratedCode("System.Xml", "4.6.1590.0"), _
	 DebuggerStepThrough(), _
	 DesignerCategory("code"), _
	 Xml.Serialization.XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")> _
	Public Class SetOffsetTabRecordIIR
		Inherits Object
		Implements INotifyPropertyChanged

		''' <summary>
		''' Holds 0 until set, so a deserialized object lacking a retval element reports 0.
		''' </summary>
		Private retvalField As UShort

		Private errClassField As UInteger

		Private errNumField As UInteger

		''' <summary>
		''' VB generates a hidden PropertyChangedEvent delegate field for this event, and
		''' RaisePropertyChanged reads that field directly.
		''' </summary>
		Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

		<Xml.Serialization.XmlElement(Order:=0)> _
		Public Property retval() As UShort
			Get
				Return Me.retvalField
			End Get
			Set
				' The field is written before the event fires, so a handler that reads retval
				' during the notification already gets the new value.
				Me.retvalField = value
				' The event fires on every assignment, even when the new value equals the old one.
				' The string must match the property name exactly, or data-binding listeners will
				' not match the notification to the property.
				Me.RaisePropertyChanged("retval")
			End Set
		End Property

		<Xml.Serialization.XmlElement(Order:=1)> _
		Public Property ErrClass() As UInteger
			Get
				Return Me.errClassField
			End Get
			Set
				Me.errClassField = value
				Me.RaisePropertyChanged("ErrClass")
			End Set
		End Property

		<Xml.Serialization.XmlElement(Order:=2)> _
		Public Property ErrNum() As UInteger
			Get
				Return Me.errNumField
			End Get
			Set
				Me.errNumField = value
				Me.RaisePropertyChanged("ErrNum")
			End Set
		End Property

		''' <summary>
		''' The current delegate is copied into a local variable first, so if the last handler
		''' unsubscribes between the Nothing check and the call, the invocation still uses a
		''' non-null snapshot. With no subscribers, the method does nothing.
		''' </summary>
		Protected Sub RaisePropertyChanged(ByVal propertyName As String)
			Dim handler As PropertyChangedEventHandler = Me.PropertyChangedEvent
			If handler IsNot Nothing Then
				handler(Me, New PropertyChangedEventArgs(propertyName))
			End If
		End Sub
	End Class

	<Serializable(), _
	 CodeDom.Compiler.GeneratedCode("System.Xml", "4.6.1590.0"), _
	 DebuggerStepThrough(), _
	 DesignerCategory("code"), _
	 Xml.Serialization.XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")> _
	Public Class GetUserTabRecordII
		Inherits Object
		Implements INotifyPropertyChanged

		''' <summary>
		''' A UInteger, so the number cannot be negative; the default is 0 until assigned.
		''' </summary>
		Private recordNumField As UInteger

		Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

		<Xml.Serialization.XmlElement(Order:=0)> _
		Public Property RecordNum() As UInteger
			Get
				Return Me.recordNumField
			End Get
			Set
				Me.recordNumField = value
				Me.RaisePropertyChanged("RecordNum")
			End Set
		End Property

		Protected Sub RaisePropertyChanged(ByVal propertyName As String)
			Dim handler As PropertyChangedEventHandler = Me.PropertyChangedEvent
			If handler IsNot Nothing Then
				handler(Me, New PropertyChangedEventArgs(propertyName))
			End If
		End Sub
	End Class

	<Serializable(), _
	 CodeDom.Compiler.GeneratedCode("System.Xml", "4.6.1590.0"), _
	 DebuggerStepThrough(), _
	 DesignerCategory("code"), _
	 Xml.Serialization.XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")> _
	Public Class GetUserTabRecordIIR
		Inherits Object
		Implements INotifyPropertyChanged

		Private retvalField As UShort

		''' <summary>
		''' Left at the type's default until a setter or the deserializer assigns it.
		''' </summary>
		Private recordBuffField As USERTABLEII

		Private errClassField As UInteger

		Private errNumField As UInteger

		Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

		<Xml.Serialization.XmlElement(Order:=0)> _
		Public Property retval() As UShort
			Get
				Return Me.retvalField
			End Get
			Set
				Me.retvalField = value
				Me.RaisePropertyChanged("retval")
			End Set
		End Property

		''' <summary>
		''' Order 1 places the RecordBuff element between retval (0) and ErrClass (2). Renumbering
		''' any of these changes the XML layout and breaks reading of documents in the old order.
		''' </summary>
		<Xml.Serialization.XmlElement(Order:=1)> _
		Public Property RecordBuff() As USERTABLEII
			Get
				Return Me.recordBuffField
			End Get
			Set
				' The incoming buffer is stored as given, with no validation or copying in this
				' setter.
				Me.recordBuffField = value
				Me.RaisePropertyChanged("RecordBuff")
			End Set
		End Property

		<Xml.Serialization.XmlElement(Order:=2)> _
		Public Property ErrClass() As UInteger
			Get
				Return Me.errClassField
			End Get
			Set
				Me.errClassField = value
				Me.RaisePropertyChanged("ErrClass")
			End Set
		End Property

		''' <summary>
		''' ErrNum comes last at Order 3, after the buffer, unlike the three-field status classes
		''' where it sits at Order 2.
		''' </summary>
		<Xml.Serialization.XmlElement(Order:=3)> _
		Public Property ErrNum() As UInteger
			Get
				Return Me.errNumField
			End Get
			Set
				Me.errNumField = value
				Me.RaisePropertyChanged("ErrNum")
			End Set
		End Property

		Protected Sub RaisePropertyChanged(ByVal propertyName As String)
			Dim handler As PropertyChangedEventHandler = Me.PropertyChangedEvent
			If handler IsNot Nothing Then
				handler(Me, New PropertyChangedEventArgs(propertyName))
			End If
		End Sub
	End Class

	<Serializable(), _
	 CodeDom.Compiler.GeneratedCode("System.Xml", "4.6.1590.0"), _
	 DebuggerStepThrough(), _
	 DesignerCategory("code"), _
	 Xml.Serialization.XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")> _
	Public Class SetUserTabRecordII
		Inherits Object
		Implements INotifyPropertyChanged

		Private recordNumField As UInteger

		Private recordBuffField As USERTABLEII

		Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

		''' <summary>
		''' RecordNum must precede RecordBuff in the XML, matching Order 0 and 1 here.
		''' </summary>
		<Xml.Serialization.XmlElement(Order:=0)> _
		Public Property RecordNum() As UInteger
			Get
				Return Me.recordNumField
			End Get
			Set
				Me.recordNumField = value
				Me.RaisePropertyChanged("RecordNum")
			End Set
		End Property

		<Xml.Serialization.XmlElement(Order:=1)> _
		Public Property RecordBuff() As USERTABLEII
			Get
				Return Me.recordBuffField
			End Get
			Set
				' As in the other setters, the notification follows the assignment, so listeners
				' observe the stored buffer.
				Me.recordBuffField = value
				Me.RaisePropertyChanged("RecordBuff")
			End Set
		End Property

		Protected Sub RaisePropertyChanged(ByVal propertyName As String)
			Dim handler As PropertyChangedEventHandler = Me.PropertyChangedEvent
			If handler IsNot Nothing Then
				handler(Me, New PropertyChangedEventArgs(propertyName))
			End If
		End Sub
	End Class

	<Serializable(), _
	 CodeDom.Compiler.GeneratedCode("System.Xml", "4.6.1590.0"), _
	 DebuggerStepThrough(), _
	 DesignerCategory("code"), _
	 Xml.Serialization.XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")> _
	Public Class SetUserTabRecordIIR
		Inherits Object
		Implements INotifyPropertyChanged

		''' <summary>
		''' Same three-field layout as SetOffsetTabRecordIIR and SaveTablesR: retval at Order 0,
		''' ErrClass at 1, ErrNum at 2.
		''' </summary>
		Private retvalField As UShort

		Private errClassField As UInteger

		Private errNumField As UInteger

		Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

		<Xml.Serialization.XmlElement(Order:=0)> _
		Public Property retval() As UShort
			Get
				Return Me.retvalField
			End Get
			Set
				Me.retvalField = value
				Me.RaisePropertyChanged("retval")
			End Set
		End Property

		<Xml.Serialization.XmlElement(Order:=1)> _
		Public Property ErrClass() As UInteger
			Get
				Return Me.errClassField
			End Get
			Set
				Me.errClassField = value
				Me.RaisePropertyChanged("ErrClass")
			End Set
		End Property

		<Xml.Serialization.XmlElement(Order:=2)> _
		Public Property ErrNum() As UInteger
			Get
				Return Me.errNumField
			End Get
			Set
				Me.errNumField = value
				Me.RaisePropertyChanged("ErrNum")
			End Set
		End Property

		Protected Sub RaisePropertyChanged(ByVal propertyName As String)
			Dim handler As PropertyChangedEventHandler = Me.PropertyChangedEvent
			If handler IsNot Nothing Then
				handler(Me, New PropertyChangedEventArgs(propertyName))
			End If
		End Sub
	End Class

	<Serializable(), _
	 CodeDom.Compiler.GeneratedCode("System.Xml", "4.6.1590.0"), _
	 DebuggerStepThrough(), _
	 DesignerCategory("code"), _
	 Xml.Serialization.XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")> _
	Public Class SaveTables
		Inherits Object
		Implements INotifyPropertyChanged

		''' <summary>
		''' May be Nothing; the IsNullable setting on its property decides how that case is written
		''' to XML.
		''' </summary>
		Private localDirField As String

		Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

		''' <summary>
		''' IsNullable:=True makes Nothing serialize as an element marked xsi:nil="true" instead of
		''' omitting it. On reading, such an element gives back Nothing.
		''' </summary>
		<Xml.Serialization.XmlElement(IsNullable:=True, Order:=0)> _
		Public Property LocalDir() As String
			Get
				Return Me.localDirField
			End Get
			Set
				Me.localDirField = value
				Me.RaisePropertyChanged("LocalDir")
			End Set
		End Property

		Protected Sub RaisePropertyChanged(ByVal propertyName As String)
			Dim handler As PropertyChangedEventHandler = Me.PropertyChangedEvent
			If handler IsNot Nothing Then
				handler(Me, New PropertyChangedEventArgs(propertyName))
			End If
		End Sub
	End Class

	<Serializable(), _
	 CodeDom.Compiler.GeneratedCode("System.Xml", "4.6.1590.0"), _
	 DebuggerStepThrough(), _
	 DesignerCategory("code"), _
	 Xml.Serialization.XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")> _
	Public Class SaveTablesR
		Inherits Object
		Implements INotifyPropertyChanged

		''' <summary>
		''' Defaults to 0, and the deserializer leaves it at that value if the element is absent.
		''' </summary>
		Private retvalField As UShort

		Private errClassField As UInteger

		Private errNumField As UInteger

		Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

		<Xml.Serialization.XmlElement(Order:=0)> _
		Public Property retval() As UShort
			Get
				Return Me.retvalField
			End Get
			Set
				Me.retvalField = value
				Me.RaisePropertyChanged("retval")
			End Set
		End Property

		<Xml.Serialization.XmlElement(Order:=1)> _
		Public Property ErrClass() As UInteger
			Get
				Return Me.errClassField
			End Get
			Set
				Me.errClassField = value
				Me.RaisePropertyChanged("ErrClass")
			End Set
		End Property

		<Xml.Serialization.XmlElement(Order:=2)> _
		Public Property ErrNum() As UInteger
			Get
				Return Me.errNumField
			End Get
			Set
				Me.errNumField = value
				Me.RaisePropertyChanged("ErrNum")
			End Set
		End Property

		''' <summary>
		''' Identical to the helper in every other class here. It is Protected, so derived classes
		''' can raise notifications for their own properties.
		''' </summary>
		Protected Sub RaisePropertyChanged(ByVal propertyName As String)
			Dim handler As PropertyChangedEventHandler = Me.PropertyChangedEvent
			If handler IsNot Nothing Then
				handler(Me, New PropertyChangedEventArgs(propertyName))
			End If
		End Sub
	End Class

	<Serializable(), _
	 CodeDom.Compiler.GeneratedCode("System.Xml", "4.6.1590.0"), _
	 DebuggerStepThrough(), _
	 DesignerCategory("code"), _
	 Xml.Serialization.XmlType(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")> _
	Public Class RestoreSingleTable
		Inherits Object
		Implements INotifyPropertyChanged

		Private localDirField As String

		''' <summary>
		''' Holds the TABLETYPEII default until assigned; it is written as the second element after
		''' LocalDir.
		''' </summary>
		Private tableTypeField As TABLETYPEII

		Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

		''' <summary>
		''' Like SaveTables.LocalDir, a Nothing directory is written as a nil element rather than
		''' dropped.
		''' </summary>
		<Xml.Serialization.XmlElement(IsNullable:=True, Order:=0)> _
		Public Property LocalDir() As String
			Get
				Return Me.localDirField
			End Get
			Set
				Me.localDirField = value
				Me.RaisePropertyChanged("LocalDir")
			End Set
		End Property

		''' <summary>
		''' Order 1 puts TableType after LocalDir, so both classes that carry LocalDir write it as
		''' their first element.
		''' </summary>
		<Xml.Serialization.XmlElement(Order:=1)> _
		Public Property TableType() As TABLETYPEII
			Get
				Return Me.tableTypeField
			End Get
			Set
				' The notification name "TableType" matches this property's name as required by
				' binding listeners.
				Me.tableTypeField = value
				Me.RaisePropertyChanged("TableType")
			End Set
		End Property

		''' <summary>
		''' Uses the same snapshot-then-invoke pattern, so a change in subscribers during the call
		''' does not affect this notification.
		''' </summary>
		Protected Sub RaisePropertyChanged(ByVal propertyName As String)
			Dim handler As PropertyChangedEventHandler = Me.PropertyChangedEvent
			If handler IsNot Nothing Then
				handler(Me, New PropertyChangedEventArgs(propertyName))
			End If
		End Sub
	End Class
End Namespace
