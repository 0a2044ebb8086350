' Declares an XML-serializable type that reports property changes, bound to the urn:OPENcontrol
' namespace as an anonymous type, with no data members of its own, so it serializes with no child
' elements.
Imports System
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace OPENcontrol
''' <remarks/>
<System.Serializable(), _
System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"), _
System.Diagnostics.DebuggerStepThroughAttribute(), _
System.ComponentModel.DesignerCategoryAttribute("code"), _
System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="urn:OPENcontrol")> _
Public Class BootPhaseEnquiry
   Inherits Object
   Implements System.ComponentModel.INotifyPropertyChanged

   Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

   Protected Sub RaisePropertyChanged(ByVal propertyName As String)
      ' RaiseEvent does nothing when no handler is attached, so calling this without subscribers
      ' has no effect.
      RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
   End Sub
End Class

End Namespace
