' Defines an abstract base for numerical-control connections that stores machine description data,
' window geometry, and connection and licence state. Subclasses override the empty lifecycle
' methods (Initialize, Connect, Disconnect, GetStaticData, CloseCnc) to talk to a specific
' controller. The static-data getters throw until bStaticDataReaded is true, and this class never
' sets it, so a subclass must fill the protected fields and raise the flag before they are read.
' The file also declares the exception type and an abstract exception-info base used with it.
Imports System.Drawing

Namespace CNC
    Public MustInherit Class CNC
        ''' <summary>
        ''' Gate for every static-data getter below. It stays False after construction, so reading
        ''' Matricola, Teste or the others throws until a subclass sets it.
        ''' </summary>
        Protected bStaticDataReaded As Boolean

#Region "Memory Class"
        ''' <summary>
        ''' The numbering starts at 1, so each following member is one higher: MemByte = 2, MemWord
        ''' = 3, up to MemDouble = 8. No member has the value 0.
        ''' </summary>
        Public Enum Memo
            MemBool = 1
            MemByte
            MemWord
            MemInt
            MemDWord
            MemDInt
            MemSingle
            MemDouble
        End Enum

        Public Const R As Boolean = False
        Public Const W As Boolean = True

#End Region
#Region "Cnc Public Property"
        ''' <summary>
        ''' There are no explicit values, so DEMO is 0 and OSAI_CNDEX is 4.
        ''' </summary>
        Public Enum NcType
            DEMO
            FANUC
            OSAI_OPEN
            SIEMENS
            OSAI_CNDEX
        End Enum

        Protected _CncWindowProcess As Process

        Protected _Type As NcType
        Protected _Descrizione As String, _Matricola As Integer
        ''' <summary>
        ''' In this declaration only _ManineMagazzino is an array. _Teste and _Magazzini are plain
        ''' Integers.
        ''' </summary>
        Protected _Teste, _Magazzini, _ManineMagazzino() As Integer
        Protected _MagazziniConAttrezzaggioAutomatico, _MaxUtensiliGestibili, _MaxIdUtensile As Integer
        Protected _ZoomSpeed As Integer

        Protected _ScreenSize As Size
        Protected _CncWindowSize As Size
        Protected _CncWindowPosition As Point

        Public ReadOnly Property Type As NcType
            Get
                Return _Type
            End Get
        End Property
        Public ReadOnly Property Descrizione As String
            Get
                Return _Descrizione
            End Get
        End Property
#End Region
#Region "Infos"
        ''' <summary>
        ''' Members are numbered from 0 (Descrizione) to 4 (ManineMagazzino).
        ''' </summary>
        Public Enum InfoType
            Descrizione
            Matricola
            Teste
            Magazzini
            ManineMagazzino
        End Enum
        Public ReadOnly Property Matricola As Integer
            Get
                If bStaticDataReaded = False Then Throw New System.Configuration.SettingsPropertyNotFoundException("Matricola not found")
                Return _Matricola
            End Get
        End Property
        Public ReadOnly Property Teste As Integer
            Get
                If bStaticDataReaded = False Then Throw New System.Configuration.SettingsPropertyNotFoundException("Teste not found")
                Return _Teste
            End Get
        End Property
        Public ReadOnly Property Magazzini As Integer
            Get
                If bStaticDataReaded = False Then Throw New System.Configuration.SettingsPropertyNotFoundException("Magazzini not found")
                Return _Magazzini
            End Get
        End Property
        ''' <summary>
        ''' Returns the stored array reference itself, so changes a caller makes to its elements
        ''' change the object's data.
        ''' </summary>
        Public ReadOnly Property ManineMagazzino As Integer()
            Get
                If bStaticDataReaded = False Then Throw New System.Configuration.SettingsPropertyNotFoundException("ManineMagazzino not found")
                Return _ManineMagazzino
            End Get
        End Property
        Public ReadOnly Property MagazziniConAttrezzaggioAutomatico As Integer
            Get
                If bStaticDataReaded = False Then Throw New System.Configuration.SettingsPropertyNotFoundException("MagazziniConAttrezzaggioAutomatico not found")
                Return _MagazziniConAttrezzaggioAutomatico
            End Get
        End Property
        Public ReadOnly Property MaxUtensiliGestibili As Integer
            Get
                If bStaticDataReaded = False Then Throw New System.Configuration.SettingsPropertyNotFoundException("MaxUtensiliGestibili not found")
                Return _MaxUtensiliGestibili
            End Get
        End Property
        Public ReadOnly Property MaxIdUtensile As Integer
            Get
                If bStaticDataReaded = False Then Throw New System.Configuration.SettingsPropertyNotFoundException("MaxIdUtensile not found")
                Return _MaxIdUtensile
            End Get
        End Property
        Public ReadOnly Property ZoomSpeed As Integer
            Get
                If bStaticDataReaded = False Then Throw New System.Configuration.SettingsPropertyNotFoundException("ZoomSpeed not found")
                Return _ZoomSpeed
            End Get
        End Property
        Public Property ScreenSize As Size
            Get
                Return _ScreenSize
            End Get
            Set(value As Size)
                _ScreenSize = value
            End Set
        End Property
        Public Property CncWindowSize As Size
            Get
                Return _CncWindowSize
            End Get
            Set(value As Size)
                _CncWindowSize = value
            End Set
        End Property
        Public Property CncWindowPosition As Point
            Get
                Return _CncWindowPosition
            End Get
            Set(value As Point)
                _CncWindowPosition = value
            End Set
        End Property
        Protected _bConnected As Boolean
        ''' <summary>
        ''' The setter is private, so subclasses change the state through the protected _bConnected
        ''' field. CncException is the base path that clears it.
        ''' </summary>
        Public Property Connected As Boolean
            Get
                Return _bConnected
            End Get
            Private Set(value As Boolean)
                _bConnected = value
            End Set
        End Property

        Protected _Licenza As Integer
        Public Overridable Property Licenza As Integer
            Get
                Return _Licenza
            End Get
            Set(value As Integer)
                _Licenza = value
            End Set
        End Property

        Protected _LicenzaScaduta As Boolean
        Public Overridable Property LicenzaScaduta As Boolean
            Get
                Return _LicenzaScaduta
            End Get
            Set(value As Boolean)
                _LicenzaScaduta = value
            End Set
        End Property


#End Region
#Region "Cnc"
        ''' <summary>
        ''' Sets a default window of 800x600 at the origin. ScreenSize keeps its default empty Size
        ''' until someone assigns it.
        ''' </summary>
        Sub New()
            CncWindowPosition = New Point(0, 0)
            CncWindowSize = New Size(800, 600)
        End Sub
        Public Overridable Sub Initialize()

        End Sub
        ''' <summary>
        ''' szStatus is ByRef so an override can hand status text back to the caller. The base
        ''' implementation leaves it unchanged.
        ''' </summary>
        Public Overridable Sub Connect(Optional ByRef szStatus As String = "")
        End Sub

        Public Overridable Sub Disconnect(Optional ByRef szStatus As String = "")
        End Sub
        ''' <summary>
        ''' The base reaction to a controller error only marks the object as disconnected. Overrides
        ''' that need this should call MyBase.
        ''' </summary>
        Public Overridable Sub CncException(Optional ByRef szStatus As String = "")
            _bConnected = False
        End Sub

        ''' <summary>
        ''' The body is empty, so the base returns the default TimeSpan, which is zero.
        ''' </summary>
        Public Overridable Function GetDataMaintenance() As TimeSpan

        End Function
        ''' <summary>
        ''' An override is expected to fill the protected static fields here and set
        ''' bStaticDataReaded, so that the guarded getters stop throwing.
        ''' </summary>
        Public Overridable Sub GetStaticData()


        End Sub

        Public Overridable Sub CloseCnc()


        End Sub
#End Region
    End Class
End Namespace

Namespace CNC
    Public Class NcException
        Inherits ApplicationException

        ''' <summary>
        ''' With no arguments, the message is "NC Exception".
        ''' </summary>
        Public Sub New()
            MyBase.New("NC Exception")
        End Sub

        Public Sub New(ByVal new_message As String)
            MyBase.New(new_message)
        End Sub

        Public Sub New(ByVal new_message As String, ByVal inner_exception As Exception)
            MyBase.New(new_message, inner_exception)
        End Sub

        ''' <summary>
        ''' Serialization constructor. It lets the exception be rebuilt when it is deserialized.
        ''' </summary>
        Public Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
        End Sub
    End Class

    Public MustInherit Class CExceptionInfo

        ''' <summary>
        ''' The constructor is protected, so only subclasses can create instances.
        ''' </summary>
        Protected Sub New()
        End Sub

        ''' <summary>
        ''' The base returns an empty string. Subclasses supply their own description text.
        ''' </summary>
        Public Overrides Function ToString() As String
            Return ""
        End Function

    End Class
End Namespace
