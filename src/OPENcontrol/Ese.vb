Option Strict Off
Option Explicit On

Imports System
Imports System.Diagnostics
Imports System.Xml.Serialization

Namespace OPENcontrol
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="urn:OPENcontrol")>  _
    Public Class Ese
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private procNumField As UShort
        
        Private blockNumField As UInteger
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property ProcNum() As UShort
            Get
                Return Me.procNumField
            End Get
            Set
                Me.procNumField = value
                Me.RaisePropertyChanged("ProcNum")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property BlockNum() As UInteger
            Get
                Return Me.blockNumField
            End Get
            Set
                Me.blockNumField = value
                Me.RaisePropertyChanged("BlockNum")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.6.1590.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="urn:OPENcontrol")>  _
    Public Class EseR
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private retvalField As UShort
        
        Private errClassField As UInteger
        
        Private errNumField As UInteger
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property retval() As UShort
            Get
                Return Me.retvalField
            End Get
            Set
                Me.retvalField = value
                Me.RaisePropertyChanged("retval")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property ErrClass() As UInteger
            Get
                Return Me.errClassField
            End Get
            Set
                Me.errClassField = value
                Me.RaisePropertyChanged("ErrClass")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property ErrNum() As UInteger
            Get
                Return Me.errNumField
            End Get
            Set
                Me.errNumField = value
                Me.RaisePropertyChanged("ErrNum")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            Dim propertyChanged As System.ComponentModel.PropertyChangedEventHandler = Me.PropertyChangedEvent
            If (Not (propertyChanged) Is Nothing) Then
                propertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
            End If
        End Sub
    End Class
    
End Namespace
