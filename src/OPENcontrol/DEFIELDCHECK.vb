' Holds the DE-FIELD-CHECK part of a DE-FIELD: a conv byte followed by a nested DEFIELDCONTROL,
' serialized as elements in that order, with each setter raising PropertyChanged after it stores
' the value.
Imports System
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace OPENcontrol
''' <remarks/>
<System.Serializable(), _
System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"), _
System.Diagnostics.DebuggerStepThroughAttribute(), _
System.ComponentModel.DesignerCategoryAttribute("code"), _
System.Xml.Serialization.XmlTypeAttribute([Namespace]:="urn:OPENcontrol", TypeName:="DE-FIELD-CHECK")> _
Public Class DEFIELDCHECK
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged


    Private convField As Byte

    ''' <summary>
    ''' Stays Nothing until assigned, because no default DEFIELDCONTROL is created here.
    ''' </summary>
    Private valueField As DEFIELDCONTROL

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)> _
    Public Property conv() As Byte
        Get
            Return Me.convField
        End Get
        Set(ByVal value As Byte)
            Me.convField = value
            Me.RaisePropertyChanged("conv")
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=1)> _
    Public Property value() As DEFIELDCONTROL
        Get
            Return Me.valueField
        End Get
        Set(ByVal value As DEFIELDCONTROL)
            ' Inside this setter, value names the Set parameter rather than the property, so the
            ' incoming object is stored and the getter is not called.
            Me.valueField = value
            Me.RaisePropertyChanged("value")
        End Set
    End Property

    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

End Namespace
