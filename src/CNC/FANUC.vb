' Drives a FANUC CNC through the Focas1 library as a CncLib.CNC.CNC subclass. Connect allocates
' the library handles kept in nLibHandle, one per path on a multi-path Ethernet control, and over
' Ethernet it sets the series flags through F_GetCncSeries, so it must run before any other call.
' PMC memory goes through F_RW_Boolean and the array forms of F_RW_Byte, F_RW_Word, F_RW_DWord and
' F_RW_Integer, which all use handle 1; the array forms split data into chunks of F_MAX_ITEM, and
' the scalar overloads wrap one value in a one-element array. Macro methods and the get* readers
' choose their handle from GetActivePath, which is itself built from PMC bits. Most failed library
' calls are turned into a thrown NcException by F_CheckRetError_Cnc or F_CheckRetError_Pmc.
Imports System.Runtime.InteropServices
Imports CncLib.General
Imports CncLib.Config

Namespace CNC
Public Class FANUC
    Inherits CncLib.CNC.CNC
    'access controller on ethernet with Focas1

#Region "Enum"
    ''' <summary>
    ''' Chooses the branch in Connect: cnc_allclibhndl3 with address and port for Ethernet, or
    ''' cnc_allclibhndl2 on an HSSB node for Hssb. The constructor also uses this enum to pick
    ''' CncScreen_ProcessName.
    ''' </summary>
    Public Enum ConnectionType
        Ethernet
        Hssb
    End Enum
    ''' <summary>
    ''' The values are passed unchanged as type_a of the PMC range structures. Their numbers, G = 0
    ''' through Z = 13 and CM = 100, must stay equal to the matching *_PARAM constants below.
    ''' Reordering or renumbering members would change which PMC area each read or write addresses.
    ''' </summary>
    Public Enum MemType
        G
        F
        Y
        X
        A
        R
        T
        K
        C
        D
        M
        N
        E
        Z
        CM = 100
    End Enum
#End Region
#Region "Costant and variable"
    ''' <summary>
    ''' These codes go into type_d of the PMC range structures: 0 for byte, 1 for word and 2 for
    ''' double word transfers. The matching address spans of 1, 2 and 4 PMC addresses per item are
    ''' written as literals in F_RW_Byte, F_RW_Word and F_RW_DWord, so the codes and the literals
    ''' must agree.
    ''' </summary>
    Const N_BYTE_TYPE = 0
    Const N_WORD_TYPE = 1
    Const N_DWORD_TYPE = 2
    ''' <summary>
    ''' These constants mirror MemType, but two of them are also used as plain numbers. CM_PARAM
    ''' (100) is the upper bound for the zoom speed in GetStaticData and the block size in
    ''' F_Clear_ToolOffsets. E_PARAM (12) is the fixed term of the buffer length in
    ''' F_RW_PCodeMacro_Short. Changing either value changes those computations.
    ''' </summary>
    Public Const G_PARAM = 0
    Public Const F_PARAM = 1
    Public Const Y_PARAM = 2
    Public Const X_PARAM = 3
    Public Const A_PARAM = 4
    Public Const R_PARAM = 5
    Public Const T_PARAM = 6
    Public Const K_PARAM = 7
    Public Const C_PARAM = 8
    Public Const D_PARAM = 9
    Public Const M_PARAM = 10
    Public Const N_PARAM = 11
    Public Const E_PARAM = 12
    Public Const Z_PARAM = 13
    Public Const CM_PARAM = 100

    ''' <summary>
    ''' This is the maximum number of items per PMC transfer. Arrays are split into chunks of 8, and
    ''' every write structure's data array is sized to 8 elements whatever the chunk holds.
    ''' </summary>
    Private Const F_MAX_ITEM = 8
    ''' <summary>
    ''' Macro transfers are split into chunks of 5 because IODBMR1 and IODBPR1 are filled through
    ''' exactly five slots, data1 to data5.
    ''' </summary>
    Private Const F_MAX_MACRO = 5

    ''' <summary>
    ''' _connectionType selects the handle allocation branch in Connect. _szIp and _nPortIp are read
    ''' only on the Ethernet branch and in the description text.
    ''' </summary>
    Private _connectionType As ConnectionType
    Private _szIp As String
    Private _nPortIp As Integer
    Private _CncScreen_connectionType As ConnectionType
    ''' <summary>
    ''' cnc_getpath fills these two fields in Connect, on the Ethernet branch only. A _nMaxPath
    ''' above 1 sets _bMultiProcess and grows nLibHandle.
    ''' </summary>
    Private _nPathActive As Integer
    Private _nMaxPath As Integer
    Private _bMultiProcess As Boolean

    'Focas1
    Friend focas As Focas1
    ''' <summary>
    ''' Library handles are indexed by path number. Index 1 is the handle every PMC, parameter and
    ''' offset method uses; Connect does not fill index 0. On multi-path controls Connect grows the
    ''' array up to index _nMaxPath, and Disconnect frees indexes 1 to UBound.
    ''' </summary>
    Friend nLibHandle(1) As Integer
    Private CncScreen_ProcessName As String

    'Serie
    Private _Is16Series As Boolean
    ''' <summary>
    ''' Is16Series and Is30Series are always complementary. The constructor leaves Is30Series True,
    ''' and F_GetCncSeries sets exactly one of the two from the series number it reads.
    ''' </summary>
    Public ReadOnly Property Is16Series() As Boolean
        Get
            Return _Is16Series
        End Get
    End Property
    Private _Is30Series As Boolean
    Public ReadOnly Property Is30Series() As Boolean
        Get
            Return _Is30Series
        End Get
    End Property

    'licenza
    Public Overrides Property Licenza() As Integer
        Get
            ' The getter reads the double word at PMC D7222 (addresses D7222 to D7225) through the
            ' scalar F_RW_DWord overload. It then reinterprets the unsigned value as an Integer
            ' through Conversions.UnsignedToInteger; the setter applies
            ' Conversions.IntegerToUnsigned before writing.
            Dim nValue As UInt32
            F_RW_DWord(False, MemType.D, 7222, nValue)
            Return Conversions.UnsignedToInteger(nValue)
        End Get
        Set(ByVal value As Integer)
            Dim nValue As UInt32 = Conversions.IntegerToUnsigned(value)
            F_RW_DWord(True, MemType.D, 7222, nValue)
        End Set
    End Property
    ''' <summary>
    ''' This property maps to bit 5 of PMC byte D7217. The setter goes through F_RW_Boolean's
    ''' read-modify-write, so the other seven bits of that byte are written back exactly as they
    ''' were read.
    ''' </summary>
    Public Overrides Property LicenzaScaduta() As Boolean
        Get
            Dim bValue As Boolean
            F_RW_Boolean(False, MemType.D, 7217, 5, bValue)
            Return bValue
        End Get
        Set(ByVal value As Boolean)
            F_RW_Boolean(True, MemType.D, 7217, 5, value)
        End Set
    End Property
#End Region
#Region "costruttore Destruttore"
    ''' <summary>
    ''' The arguments are ByRef with defaults, so callers can pass literals. No library handle is
    ''' allocated here; the constructor only stores the settings, creates the Focas1 object and
    ''' builds _Descrizione and CncScreen_ProcessName, and the handles are allocated in Connect.
    ''' </summary>
    Public Sub New(ByRef connectionType As ConnectionType, _
                   Optional ByRef szIp As String = "192.168.1.1", _
                   Optional ByRef nPortIp As Integer = 8193, _
                   Optional ByRef CncScreenHssb As ConnectionType = ConnectionType.Ethernet)
        MyBase.New()
        ' _Is16Series still holds its default False at this point, so Is30Series starts True.
        ' Connect's HSSB branch does not call F_GetCncSeries, so it leaves these flags unchanged.
        _Is30Series = Not _Is16Series

        _Type = CncLib.CNC.CNC.NcType.FANUC

        ' If creating the Focas1 instance throws, the message is shown in a message box and
        ' construction continues with focas left as Nothing.
        Try
            focas = New Focas1()
        Catch e As Exception
            MsgBox(e.Message, MsgBoxStyle.OkOnly)
        End Try

        _connectionType = connectionType
        _szIp = szIp
        _nPortIp = nPortIp
        _CncScreen_connectionType = CncScreenHssb

        _Descrizione = "NC FANUC" & vbCrLf
        Select Case _connectionType
            Case FANUC.ConnectionType.Ethernet
                _Descrizione += _
                        "Connection type: Ethernet" & vbCrLf & _
                        "Ip address: " & _szIp & vbCrLf & _
                        "Port: " & _nPortIp
            ' The HSSB text shows General.Hssb_node as it is at construction time. Connect later
            ' sets that shared node number to 0 before allocating the handle.
            Case FANUC.ConnectionType.Hssb
                _Descrizione += _
                        "Connection type: HSSB" & vbCrLf & _
                        "Hssb node: " & General.Hssb_node.ToString
            Case Else
                _Descrizione += _
                       "Connection type: " & _connectionType.ToString & " !!!"
        End Select

        ' Both declared ConnectionType members are mapped here: 'CNCScrnE' for Ethernet and
        ' 'CNCScrn' for Hssb.
        Select Case _CncScreen_connectionType
            Case FANUC.ConnectionType.Ethernet
                CncScreen_ProcessName = "CNCScrnE"
            Case FANUC.ConnectionType.Hssb
                CncScreen_ProcessName = "CNCScrn"
        End Select
    End Sub

#End Region
#Region "Connect Disconnect"
    ''' <summary>
    ''' Before each step szStatus is overwritten with a 'TRY' text, and with an 'ERR' text on
    ''' failure, so after an exception it names the step that failed. Each failure frees the handle
    ''' that step used, clears _bConnected and throws NcException.
    ''' </summary>
    Public Overrides Sub Connect(Optional ByRef szStatus As String = "")
        Dim nStato As Integer
        Dim i As Integer
        Select Case _connectionType
            Case ConnectionType.Ethernet
                szStatus = "TRY cnc_allclibhndl3 Connect CNC.FANUC " & _
                            " Ip=" & _szIp & " Port=" & _nPortIp
                ' The third argument, 5, is the timeout in seconds passed to cnc_allclibhndl3. The
                ' handle returned is stored in slot 1, which all PMC, parameter and offset methods
                ' use afterwards.
                nStato = Focas1.cnc_allclibhndl3(_szIp, _nPortIp, 5, nLibHandle(1))
                If F_CheckRetError_Cnc(nStato, "cnc_allclibhndl3 Connect CNC.FANUC") Then
                    szStatus = "ERR cnc_allclibhndl3 Connect CNC.FANUC " & _
                                " Return=" & CStr(nStato)

                    Focas1.cnc_freelibhndl(nLibHandle(1))
                    _bConnected = False
                    Throw New NcException("ERR cnc_allclibhndl3 Connect CNC.FANUC")
                End If

                'Get Series
                szStatus = "TRY F_GetCncSeries Connect CNC.FANUC"
                Try
                    ' Series detection has to follow the first handle directly, because
                    ' F_GetCncSeries reads through nLibHandle(1) and the get* readers depend on
                    ' the flags it sets. Its NcException is rethrown unchanged after the handle
                    ' has been freed.
                    F_GetCncSeries()
                Catch ex As NcException
                    szStatus = "ERR F_GetCncSeries Connect CNC.FANUC"

                    Focas1.cnc_freelibhndl(nLibHandle(1))
                    _bConnected = False
                    Throw
                End Try

                'Get max path
                szStatus = "TRY cnc_getpath Connect CNC.FANUC"
                ' cnc_getpath fills _nPathActive and _nMaxPath by reference. A control with a
                ' single path skips the multi-handle setup and counts as connected with handle 1
                ' alone.
                nStato = Focas1.cnc_getpath(nLibHandle(1), _nPathActive, _nMaxPath)
                If F_CheckRetError_Cnc(nStato, "cnc_getpath Connect CNC.FANUC") Then
                    szStatus = "ERR cnc_getpath Connect CNC.FANUC " & _
                                " Return=" & CStr(nStato)

                    Focas1.cnc_freelibhndl(nLibHandle(1))
                    _bConnected = False
                    Throw New NcException("ERR cnc_getpath Connect CNC.FANUC")
                End If

                ' On a multi-path control, handle 1 is bound to path 1. Then one extra handle per
                ' path, from 2 to _nMaxPath, is opened and bound with cnc_setpath, so that
                ' nLibHandle(GetActivePath()) reaches the right path. Example: _nMaxPath = 3 gives
                ' nLibHandle(0 To 3), with slots 1, 2 and 3 bound to paths 1, 2 and 3.
                If _nMaxPath > 1 Then
                    _bMultiProcess = True

                    'set path 1
                    nStato = Focas1.cnc_setpath(nLibHandle(1), 1)
                    If F_CheckRetError_Cnc(nStato, "cnc_setpath Connect CNC.FANUC") Then
                        szStatus = "ERR cnc_setpath Connect CNC.FANUC " & _
                                    " Return=" & CStr(nStato)

                        Focas1.cnc_freelibhndl(nLibHandle(1))
                        _bConnected = False
                        Throw New NcException("ERR cnc_setpath Connect CNC.FANUC")
                    End If

                    'set redim array
                    ReDim Preserve nLibHandle(_nMaxPath)

                    'start to path 2
                    For i = 2 To _nMaxPath
                        szStatus = "TRY cnc_allclibhndl3 Connect CNC.FANUC to Path " & i & _
                                    " Ip=" & _szIp & " Port=" & _nPortIp
                        nStato = Focas1.cnc_allclibhndl3(_szIp, _nPortIp, 5, nLibHandle(i))
                        If F_CheckRetError_Cnc(nStato, "cnc_allclibhndl3 Connect CNC.FANUC to Path " & i) Then
                            szStatus = "ERR cnc_allclibhndl3 Connect CNC.FANUC to Path " & i & _
                            " Return=" & CStr(nStato)

                            Focas1.cnc_freelibhndl(nLibHandle(i))
                            _bConnected = False
                            Throw New NcException("ERR cnc_allclibhndl3 Connect CNC.FANUC to Path " & i)
                        End If

                        nStato = Focas1.cnc_setpath(nLibHandle(i), i)
                        If F_CheckRetError_Cnc(nStato, "cnc_setpath Connect CNC.FANUCto Path " & i) Then
                            szStatus = "ERR cnc_setpath Connect CNC.FANUC to Path " & i & _
                            " Return=" & CStr(nStato)

                            Focas1.cnc_freelibhndl(nLibHandle(i))
                            _bConnected = False
                            Throw New NcException("ERR cnc_setpath Connect CNC.FANUC to Path " & i)
                        End If

                        ' _bConnected is set after each path succeeds, so it ends True only when
                        ' the loop completes. A throw from a later path sets it back to False.
                        _bConnected = True
                    Next
                Else
                    _bConnected = True
                End If
            Case ConnectionType.Hssb
                ' The HSSB branch always uses node 0 and overwrites General.Hssb_node with it. It
                ' opens a single handle and does no series or path detection.
                General.Hssb_node = 0
                szStatus = "TRY cnc_allclibhndl2 Connect CNC.FANUC"
                nStato = Focas1.cnc_allclibhndl2(General.Hssb_node, nLibHandle(1))
                If F_CheckRetError_Cnc(nStato, "cnc_allclibhndl2 Connect CNC.FANUC") Then
                    szStatus = "ERR cnc_allclibhndl2 Connect CNC.FANUC " & _
                                " Return=" & CStr(nStato)

                    Focas1.cnc_freelibhndl(nLibHandle(1))
                    _bConnected = False
                    Throw New NcException("ERR cnc_allclibhndl2 Connect CNC.FANUC")
                Else
                    _bConnected = True
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Frees every handle from slot 1 to the array's upper bound, including the extra path handles
    ''' opened by Connect. _bConnected ends False whatever cnc_freelibhndl returns.
    ''' </summary>
    Public Overrides Sub Disconnect(Optional ByRef szStatus As String = "")
        Dim i As Integer
        Dim nStato As Integer
        For i = 1 To UBound(nLibHandle)

            nStato = Focas1.cnc_freelibhndl(nLibHandle(i))
            If nStato <> 0 Then
                _bConnected = False
            Else
                _bConnected = False
            End If
        Next
    End Sub
#End Region
#Region "Get Info"
    ''' <summary>
    ''' Reads system info on handle 1, parses cnc_type with Val and sets the series flags: a result
    ''' of 30 or more selects the 30 series, anything lower selects the 16 series. Example: a
    ''' cnc_type of '31' gives 31 and Is30Series True, while text Val cannot read as a number gives
    ''' 0 and Is16Series True. The parsed number is also the return value.
    ''' </summary>
    Public Function F_GetCncSeries() As Integer
        Dim nRet As Integer
        Dim szSeries As String
        Dim od As New Focas1.ODBSYS

        nRet = Focas1.cnc_sysinfo(nLibHandle(1), od)
        If F_CheckRetError_Cnc(nRet, "cnc_sysinfo F_GetCncSeries CNC.FANUC") Then
            Throw New NcException("ERR cnc_sysinfo F_GetCncSeries CNC.FANUC")
        End If

        szSeries = New String(od.cnc_type)
        F_GetCncSeries = Val(szSeries)
        If F_GetCncSeries >= 30 Then
            _Is16Series = False
            _Is30Series = True
        Else
            _Is16Series = True
            _Is30Series = False
        End If
    End Function

    ''' <summary>
    ''' Runs its reads only while bStaticDataReaded is False, and sets the flag only after every
    ''' step has succeeded. An NcException from any step is passed to CncException and leaves the
    ''' flag False, so the next call starts over. Each scalar F_RW_Word here reads two PMC
    ''' addresses, for instance D4018 and D4019 for _Matricola.
    ''' </summary>
    Public Overrides Sub GetStaticData()
        Dim nRet As Integer
        Dim nWord As UInt16
        Dim cZoomSpeed As Byte

        Dim nAttrezzaggioAutomatico As UInt32 = 0

        If bStaticDataReaded = False Then
            Try
                'matricola
                F_RW_Word(False, MemType.D, 4018, nWord)
                _Matricola = nWord

                'teste
                F_RW_Word(False, MemType.D, 4032, nWord)
                _Teste = nWord

                'magazzini
                F_RW_Word(False, MemType.D, 4036, nWord)
                _Magazzini = nWord
                ' The array is sized from the _Magazzini value just read. With _Magazzini = 0 the
                ' bounds are 0 To -1, an empty array, and both fill loops below do nothing.
                ReDim _ManineMagazzino(0 To _Magazzini - 1)

                ' Where the per-magazine values live depends on Settings.h.MemoryMapping. For any
                ' mapping not listed, _ManineMagazzino keeps the default values it got from the
                ' ReDim.
                Select Case Settings.h.MemoryMapping
                    Case Settings.MemoryMapping.ElsManager
                        'manine degli utensili
                        Dim ManineMagazzino_S16(7) As UInt16
                        Dim ManineMagazzino_L(11) As Byte
                        F_RW_Word(False, MemType.D, 4038, ManineMagazzino_S16)
                        F_RW_Byte(False, MemType.D, 6780, ManineMagazzino_L)
                        For i As Integer = 0 To _Magazzini - 1
                            If i < 8 Then
                                _ManineMagazzino(i) = ManineMagazzino_S16(i)
                            Else
                                _ManineMagazzino(i) = ManineMagazzino_L(i - 8)
                            End If
                        Next i
                    Case Settings.MemoryMapping.Default, Settings.MemoryMapping.ToolManager, Settings.MemoryMapping.ToolTable
                        ' The other mappings keep all entries as 20 consecutive bytes from D3040,
                        ' read in three chunks of 8, 8 and 4 bytes. Entry i is byte i.
                        Dim ManineMagazzino_L(19) As Byte
                        F_RW_Byte(False, MemType.D, 3040, ManineMagazzino_L)
                        For i As Integer = 0 To _Magazzini - 1
                            _ManineMagazzino(i) = ManineMagazzino_L(i)
                        Next i
                End Select


                'maga con attrezzaggio automatico
                F_RW_DWord(False, MemType.D, 8819, nAttrezzaggioAutomatico)
                ' The double word at D8819 to D8822 goes through Conversions.UnsignedToInteger, in
                ' the same way as in Licenza.
                _MagazziniConAttrezzaggioAutomatico = Conversions.UnsignedToInteger(nAttrezzaggioAutomatico)

                'limiti numero utensile
                Dim od As New Focas1.ODBTLINF
                ' cnc_rdtofsinfo runs twice on handle 1, and only the second call's return is
                ' checked. Its use_no becomes both _MaxUtensiliGestibili and _MaxIdUtensile.
                Focas1.cnc_rdtofsinfo(nLibHandle(1), od)
                nRet = Focas1.cnc_rdtofsinfo(nLibHandle(1), od)
                If F_CheckRetError_Cnc(nRet, "cnc_rdtofsinfo GetStaticData CNC.FANUC") Then
                    Throw New NcException("ERR cnc_rdtofsinfo GetStaticData CNC.FANUC")
                End If
                _MaxUtensiliGestibili = od.use_no
                _MaxIdUtensile = od.use_no

                'velocita canc manuale
                Select Case Settings.h.MemoryMapping
                    ' The zoom speed byte is D6792 under ElsManager and D3330 for the listed other
                    ' mappings. With any other mapping, cZoomSpeed stays 0 and is replaced by 1
                    ' below.
                    Case Settings.MemoryMapping.ElsManager
                        F_RW_Byte(False, MemType.D, 6792, cZoomSpeed)
                    Case Settings.MemoryMapping.Default, Settings.MemoryMapping.ToolManager, Settings.MemoryMapping.ToolTable
                        F_RW_Byte(False, MemType.D, 3330, cZoomSpeed)
                End Select
                ' The accepted range is 1 to 100, with CM_PARAM serving as the bound, and anything
                ' else becomes 1. Example: 40 stays 40, while 0 or 150 both become 1.
                If cZoomSpeed > 0 And cZoomSpeed <= CM_PARAM Then
                    _ZoomSpeed = cZoomSpeed
                Else
                    _ZoomSpeed = 1
                End If

                bStaticDataReaded = True
            Catch e As NcException
                CncException(e.Message)
            End Try

        End If

    End Sub

    ''' <summary>
    ''' Builds the path number as 1 plus a binary value from four PMC bits: G63.0 adds 1, G62.7 adds
    ''' 2, G408.1 adds 4 and G408.2 adds 8, giving a range of 1 to 16. Example: with G63.0 and
    ''' G408.1 set, the result is 1 + 1 + 4 = 6. Each bit is read through handle 1, and the macro
    ''' methods and get* readers use the result as an index into nLibHandle.
    ''' </summary>
    Public Function GetActivePath() As Integer
        Dim bPathBit As Boolean

        'path
        GetActivePath = 1
        F_RW_Boolean(False, MemType.G, 63, 0, bPathBit)
        If bPathBit Then
            GetActivePath += 1
        End If

        F_RW_Boolean(False, MemType.G, 62, 7, bPathBit)
        If bPathBit Then
            GetActivePath += 2
        End If
        F_RW_Boolean(False, MemType.G, 408, 1, bPathBit)
        If bPathBit Then
            GetActivePath += 4
        End If
        F_RW_Boolean(False, MemType.G, 408, 2, bPathBit)
        If bPathBit Then
            GetActivePath += 8
        End If
    End Function

#End Region
#Region "RW variables"
    'boolean
    Public Function F_RW_Boolean(ByVal bWrite As Boolean, ByVal MemType As MemType, ByVal MemIndex As Integer, ByVal MemBit As Integer, _
                                 ByRef Value As Boolean) As Boolean
        ' Works on one PMC byte at MemIndex and its bit MemBit, with bits counted from 0 at the
        ' least significant bit. The byte is always read first. A read returns whether the bit is
        ' set; a write changes only that bit and writes the whole byte back, so the other bits
        ' keep the values just read.
        Dim nRet As Integer
        Dim pmcrPmcDataInfo As New Focas1.IODBPMC0()
        Dim nInputRet As Short

        ' The transfer length is F_MAX_ITEM + 1 = 9, which matches the 8 + n rule of the array
        ' methods for a single byte.
        Dim nLenDatiBuffer As Integer

        'Structure pmcrPmcData definition processing.

        'addresss type
        pmcrPmcDataInfo.type_a = MemType
        'data type
        pmcrPmcDataInfo.type_d = N_BYTE_TYPE
        'start number
        pmcrPmcDataInfo.datano_s = MemIndex
        'end number
        pmcrPmcDataInfo.datano_e = MemIndex
        'size of transfer buffer
        nLenDatiBuffer = F_MAX_ITEM + 1

        'read
        nRet = Focas1.pmc_rdpmcrng(nLibHandle(1), _
                                    pmcrPmcDataInfo.type_a, _
                                    pmcrPmcDataInfo.type_d, _
                                    CInt(pmcrPmcDataInfo.datano_s), _
                                    CInt(pmcrPmcDataInfo.datano_e), _
                                    nLenDatiBuffer, pmcrPmcDataInfo)
        If F_CheckRetError_Pmc(nRet, "pmc_rdpmcrng F_RW_Boolean CNC.FANUC") Then
            Throw New NcException("ERR pmc_rdpmcrng F_RW_Boolean CNC.FANUC")
        End If

        ' How the mask works: MemBit 5 gives 2 ^ 5 = 32. Setting that bit turns a read byte of
        ' &H03 into &H23, and clearing it turns &H23 back into &H03.
        Dim nPmcByte As Short
        nPmcByte = pmcrPmcDataInfo.cdata(0)
        If bWrite Then
            If Value Then
                'set bit
                nPmcByte = nPmcByte Or Math.Pow(2, MemBit)
            Else
                'reset bit
                nPmcByte = nPmcByte And Not (Math.Pow(2, MemBit))
            End If

            pmcrPmcDataInfo.cdata(0) = nPmcByte


            nInputRet = Focas1.pmc_wrpmcrng(nLibHandle(1), _
            nLenDatiBuffer, _
            pmcrPmcDataInfo)

            ' Write results are handled differently from the array methods. A return of -16 throws
            ' NcException, EW_OK falls through to return True, and every other code returns False
            ' without throwing, so callers see those failures only in the return value.
            If nInputRet = -16 Then
                Throw New NcException("ERR pmc_wrpmcrng CNC.FANUC")
            ElseIf nInputRet = Focas1.EW_OK Then
            Else
                Return False
            End If
        Else
            ' The read compares the masked byte with the mask. For MemBit 5, a byte of &H23 gives
            ' True and &H03 gives False.
            If (nPmcByte And Math.Pow(2, MemBit)) = Math.Pow(2, MemBit) Then
                Value = True
            Else
                Value = False
            End If
        End If

        Return True
    End Function

    'byte
    Public Function F_RW_Byte(ByVal bWrite As Boolean, ByVal MemType As MemType, ByVal MemIndex As Integer, _
                              ByRef Value() As Byte) As Boolean
        ' Transfers Value.Length consecutive PMC bytes starting at MemIndex, and on reads the same
        ' array receives the results. A Nothing array throws InvalidOperationException; an empty
        ' array makes zero chunks, transfers nothing and returns True.
        If Value Is Nothing Then
            Throw New System.InvalidOperationException
        End If
        Dim nRet As Integer
        Dim pmcrPmcDataInfo As Focas1.IODBPMC0

        Dim nItemNum As Integer
        Dim nItemLeft As Integer
        Dim i As Integer

        Dim nLenDatiBuffer As Integer
        Dim nItemInThisWrite As Integer

        ' The chunk count is the ceiling of Length / 8. Example: 12 bytes give one full chunk plus
        ' a remainder of 4, so there are two calls: addresses MemIndex to MemIndex+7 with length
        ' 16, then MemIndex+8 to MemIndex+11 with length 12.
        nItemNum = Value.Length \ F_MAX_ITEM
        nItemLeft = Value.Length Mod F_MAX_ITEM
        If nItemLeft > 0 Then
            nItemNum += 1
        End If

        For i = 0 To nItemNum - 1
            If i < nItemNum - 1 Then
                nItemInThisWrite = F_MAX_ITEM
            Else
                ' Only the last chunk can be short. When Length is an exact multiple of 8 the last
                ' chunk is full, because nItemLeft is 0.
                nItemInThisWrite = IIf(nItemLeft > 0, nItemLeft, F_MAX_ITEM)
            End If

            pmcrPmcDataInfo = New Focas1.IODBPMC0
            'Structure pmcrPmcData definition processing.

            'addresss type
            pmcrPmcDataInfo.type_a = MemType
            'data type
            pmcrPmcDataInfo.type_d = N_BYTE_TYPE
            'start number
            pmcrPmcDataInfo.datano_s = MemIndex + i * F_MAX_ITEM
            'end number
            pmcrPmcDataInfo.datano_e = MemIndex + i * F_MAX_ITEM + nItemInThisWrite - 1
            'size of transfer buffer
            nLenDatiBuffer = 8 + nItemInThisWrite

            ' cdata is sized to the full 8 elements even for a short chunk. Only the first count
            ' elements are copied from Value, starting at Value index i * 8.
            If bWrite Then
                ReDim pmcrPmcDataInfo.cdata(0 To F_MAX_ITEM - 1)

                Dim j As Integer
                For j = 0 To nItemInThisWrite - 1
                    pmcrPmcDataInfo.cdata(j) = Value(j + i * F_MAX_ITEM)
                Next j

                nRet = Focas1.pmc_wrpmcrng(nLibHandle(1), _
                                            nLenDatiBuffer, _
                                            pmcrPmcDataInfo)

                If F_CheckRetError_Pmc(nRet, "pmc_wrpmcrng F_RW_Byte CNC.FANUC") Then
                    Throw New NcException("ERR pmc_wrpmcrng F_RW_Byte CNC.FANUC")
                End If
            Else
                ' Reads fill cdata and copy count elements back into Value at offset i * 8. A
                ' nonzero return throws before that chunk is copied, so chunks read earlier remain
                ' in Value.
                nRet = Focas1.pmc_rdpmcrng(nLibHandle(1), _
                                            pmcrPmcDataInfo.type_a, _
                                            pmcrPmcDataInfo.type_d, _
                                            CInt(pmcrPmcDataInfo.datano_s), _
                                            CInt(pmcrPmcDataInfo.datano_e), _
                                            nLenDatiBuffer, pmcrPmcDataInfo)
                If F_CheckRetError_Pmc(nRet, "pmc_rdpmcrng F_RW_Byte CNC.FANUC") Then
                    Throw New NcException("ERR pmc_rdpmcrng F_RW_Byte CNC.FANUC")
                End If


                Dim j As Integer
                For j = 0 To nItemInThisWrite - 1
                    Value(j + i * F_MAX_ITEM) = pmcrPmcDataInfo.cdata(j)
                Next j
            End If
        Next i

        Return True
    End Function
    ''' <summary>
    ''' Wraps one byte in a one-element array so the chunked method does the transfer. On a write
    ''' the array carries Value in; on a read the element is copied back only after the transfer
    ''' returns, so an exception leaves Value unchanged.
    ''' </summary>
    Public Function F_RW_Byte(ByVal bWrite As Boolean, ByVal MemType As MemType, ByVal MemIndex As Integer, _
                              ByRef Value As Byte) As Boolean
        Dim tmp(0) As Byte
        If bWrite Then
            tmp(0) = Value
        End If

        Dim res As Boolean
        res = F_RW_Byte(bWrite, MemType, MemIndex, tmp)

        If bWrite = False Then
            Value = tmp(0)
        End If

        Return res
    End Function

    'word
    Public Function F_RW_Word(ByVal bWrite As Boolean, ByVal MemType As MemType, ByVal MemIndex As Integer, _
                              ByRef Value() As UInt16) As Boolean
        ' Uses the same chunking as F_RW_Byte, but each UInt16 occupies two PMC byte addresses, so
        ' address offsets grow twice as fast as Value indexes. Example: 10 words at D4038 become
        ' D4038 to D4053 (length 8 + 16 = 24) for Value(0..7), then D4054 to D4057 (length 12) for
        ' Value(8..9).
        If Value Is Nothing Then
            Throw New System.InvalidOperationException
        End If
        Dim nRet As Integer
        Dim pmcrPmcDataInfo As Focas1.IODBPMC1

        Dim nItemNum As Integer
        Dim nItemLeft As Integer
        Dim i As Integer

        Dim nLenDatiBuffer As Integer
        Dim nItemInThisWrite As Integer

        nItemNum = Value.Length \ F_MAX_ITEM
        nItemLeft = Value.Length Mod F_MAX_ITEM
        If nItemLeft > 0 Then
            nItemNum += 1
        End If

        For i = 0 To nItemNum - 1
            If i < nItemNum - 1 Then
                nItemInThisWrite = F_MAX_ITEM
            Else
                nItemInThisWrite = IIf(nItemLeft > 0, nItemLeft, F_MAX_ITEM)
            End If

            pmcrPmcDataInfo = New Focas1.IODBPMC1

            'addresss type
            pmcrPmcDataInfo.type_a = MemType
            'data type
            pmcrPmcDataInfo.type_d = N_WORD_TYPE
            'start number
            pmcrPmcDataInfo.datano_s = MemIndex + i * 2 * F_MAX_ITEM
            'end number
            pmcrPmcDataInfo.datano_e = MemIndex + i * 2 * F_MAX_ITEM + 2 * nItemInThisWrite - 1
            'size of transfer buffer
            nLenDatiBuffer = 8 + 2 * nItemInThisWrite

            If bWrite Then
                ' idata is sized to 8 words for every write chunk. Only count of those words are
                ' taken from Value.
                ReDim pmcrPmcDataInfo.idata(0 To F_MAX_ITEM - 1)

                Dim j As Integer
                For j = 0 To nItemInThisWrite - 1
                    pmcrPmcDataInfo.idata(j) = Value(j + i * F_MAX_ITEM)
                Next j

                nRet = Focas1.pmc_wrpmcrng(nLibHandle(1), _
                                            nLenDatiBuffer, _
                                            pmcrPmcDataInfo)

                If F_CheckRetError_Pmc(nRet, "pmc_wrpmcrng F_RW_Word CNC.FANUC") Then
                    Throw New NcException("ERR pmc_wrpmcrng F_RW_Word CNC.FANUC")
                End If
            Else
                nRet = Focas1.pmc_rdpmcrng(nLibHandle(1), _
                                            pmcrPmcDataInfo.type_a, _
                                            pmcrPmcDataInfo.type_d, _
                                            CInt(pmcrPmcDataInfo.datano_s), _
                                            CInt(pmcrPmcDataInfo.datano_e), _
                                            nLenDatiBuffer, pmcrPmcDataInfo)
                If F_CheckRetError_Pmc(nRet, "pmc_rdpmcrng F_RW_Word CNC.FANUC") Then
                    Throw New NcException("ERR pmc_rdpmcrng F_RW_Word CNC.FANUC")
                End If


                Dim j As Integer
                For j = 0 To nItemInThisWrite - 1
                    Value(j + i * F_MAX_ITEM) = pmcrPmcDataInfo.idata(j)
                Next j
            End If
        Next i

        Return True
    End Function
    ''' <summary>
    ''' Bridges signed Shorts to F_RW_Word through a temporary UInt16 array of the same length.
    ''' Values are converted with Conversions.ShortToUnsigned before a write and with
    ''' Conversions.UnsignedToShort after a read. Value.Length is read before F_RW_Word's Nothing
    ''' check, so a Nothing array fails here with NullReferenceException instead.
    ''' </summary>
    Public Function F_RW_Short(ByVal bWrite As Boolean, ByVal MemType As MemType, ByVal MemIndex As Integer, _
                              ByRef Value() As Short) As Boolean
        Dim tmp(0 To Value.Length - 1) As UInt16
        Dim res As Boolean
        Dim i As Integer
        If bWrite Then
            For i = 0 To Value.Length - 1
                tmp(i) = Conversions.ShortToUnsigned(Value(i))
            Next i

            res = F_RW_Word(bWrite, MemType, MemIndex, tmp)
        Else
            res = F_RW_Word(bWrite, MemType, MemIndex, tmp)
            For i = 0 To Value.Length - 1
                Value(i) = Conversions.UnsignedToShort(tmp(i))
            Next i
        End If

        Return res
    End Function
    ''' <summary>
    ''' The scalar form covers one word at MemIndex and MemIndex + 1. Value is copied back only on a
    ''' read.
    ''' </summary>
    Public Function F_RW_Word(ByVal bWrite As Boolean, ByVal MemType As MemType, ByVal MemIndex As Integer, _
                          ByRef Value As UInt16) As Boolean
        Dim tmp(0) As UInt16
        If bWrite Then
            tmp(0) = Value
        End If

        Dim res As Boolean
        res = F_RW_Word(bWrite, MemType, MemIndex, tmp)
        If bWrite = False Then
            Value = tmp(0)
        End If

        Return res
    End Function
    ''' <summary>
    ''' This form goes through the array F_RW_Short, so the signed/unsigned conversion there also
    ''' applies to the single value.
    ''' </summary>
    Public Function F_RW_Short(ByVal bWrite As Boolean, ByVal MemType As MemType, ByVal MemIndex As Integer, _
                         ByRef Value As Short) As Boolean
        Dim tmp(0) As Short
        If bWrite Then
            tmp(0) = Value
        End If

        Dim res As Boolean
        res = F_RW_Short(bWrite, MemType, MemIndex, tmp)
        If bWrite = False Then
            Value = tmp(0)
        End If

        Return res
    End Function

    'dword
    Public Function F_RW_DWord(ByVal bWrite As Boolean, ByVal MemType As MemType, ByVal MemIndex As Integer, _
                               ByRef Value() As UInt32) As Boolean
        ' Each UInt32 spans four PMC addresses, so chunk i starts at MemIndex + 32 * i. Example:
        ' the single double word behind Licenza covers D7222 to D7225 with length 8 + 4 = 12. Ten
        ' double words would take offsets +0 to +31 for the first eight and +32 to +39 for the
        ' last two.
        If Value Is Nothing Then
            Throw New System.InvalidOperationException
        End If
        Dim nRet As Integer
        Dim pmcrPmcDataInfo As Focas1.IODBPMC2

        Dim nItemNum As Integer
        Dim nItemLeft As Integer
        Dim i As Integer

        Dim nLenDatiBuffer As Integer
        Dim nItemInThisWrite As Integer

        nItemNum = Value.Length \ F_MAX_ITEM
        nItemLeft = Value.Length Mod F_MAX_ITEM
        If nItemLeft > 0 Then
            nItemNum += 1
        End If

        For i = 0 To nItemNum - 1
            If i < nItemNum - 1 Then
                nItemInThisWrite = F_MAX_ITEM
            Else
                nItemInThisWrite = IIf(nItemLeft > 0, nItemLeft, F_MAX_ITEM)
            End If

            pmcrPmcDataInfo = New Focas1.IODBPMC2

            'addresss type
            pmcrPmcDataInfo.type_a = MemType
            'data type
            pmcrPmcDataInfo.type_d = N_DWORD_TYPE
            'start number
            pmcrPmcDataInfo.datano_s = MemIndex + i * 4 * F_MAX_ITEM
            'end number
            pmcrPmcDataInfo.datano_e = MemIndex + i * 4 * F_MAX_ITEM + 4 * nItemInThisWrite - 1
            'size of transfer buffer
            nLenDatiBuffer = 8 + 4 * nItemInThisWrite

            If bWrite Then
                ' ldata is sized to 8 entries for every write chunk, whatever the chunk's item
                ' count.
                ReDim pmcrPmcDataInfo.ldata(0 To F_MAX_ITEM - 1)

                Dim j As Integer
                For j = 0 To nItemInThisWrite - 1
                    pmcrPmcDataInfo.ldata(j) = Value(j + i * F_MAX_ITEM)
                Next j

                nRet = Focas1.pmc_wrpmcrng(nLibHandle(1), _
                                            nLenDatiBuffer, _
                                            pmcrPmcDataInfo)

                If F_CheckRetError_Pmc(nRet, "pmc_wrpmcrng F_RW_DWord CNC.FANUC") Then
                    Throw New NcException("ERR pmc_wrpmcrng F_RW_DWord CNC.FANUC")
                End If
            Else
                nRet = Focas1.pmc_rdpmcrng(nLibHandle(1), _
                                            pmcrPmcDataInfo.type_a, _
                                            pmcrPmcDataInfo.type_d, _
                                            CInt(pmcrPmcDataInfo.datano_s), _
                                            CInt(pmcrPmcDataInfo.datano_e), _
                                            nLenDatiBuffer, pmcrPmcDataInfo)
                If F_CheckRetError_Pmc(nRet, "pmc_rdpmcrng F_RW_DWord CNC.FANUC") Then
                    Throw New NcException("ERR pmc_rdpmcrng F_RW_DWord CNC.FANUC")
                End If


                Dim j As Integer
                For j = 0 To nItemInThisWrite - 1
                    Value(j + i * F_MAX_ITEM) = pmcrPmcDataInfo.ldata(j)
                Next j
            End If

        Next i

        Return True
    End Function
    ''' <summary>
    ''' The scalar form moves four PMC addresses from MemIndex through a one-element array. Value is
    ''' copied back only on a read.
    ''' </summary>
    Public Function F_RW_DWord(ByVal bWrite As Boolean, ByVal MemType As MemType, ByVal MemIndex As Integer, _
                          ByRef Value As UInt32) As Boolean
        Dim tmp(0) As UInt32
        If bWrite Then
            tmp(0) = Value
        End If

        Dim res As Boolean
        res = F_RW_DWord(bWrite, MemType, MemIndex, tmp)
        If bWrite = False Then
            Value = tmp(0)
        End If

        Return res
    End Function

    'integer
    Public Function F_RW_Integer(ByVal bWrite As Boolean, ByVal MemType As MemType, ByVal MemIndex As Integer, _
                                 ByRef Value() As Integer) As Boolean
        ' Writes put the Integer into ldata through Conversions.IntegerToUnsigned. Reads rebuild
        ' it from the low and high 16 bits through Conversions.WordsToInteger, so &H00020001
        ' splits into low 1 and high 2.
        If Value Is Nothing Then
            Throw New System.InvalidOperationException
        End If
        ' Addresses, chunking and buffer lengths are exactly those of F_RW_DWord; only the element
        ' conversion differs.
        Dim nRet As Integer
        Dim pmcrPmcDataInfo As Focas1.IODBPMC2

        Dim nItemNum As Integer
        Dim nItemLeft As Integer
        Dim i As Integer

        Dim nLenDatiBuffer As Integer
        Dim nItemInThisWrite As Integer

        nItemNum = Value.Length \ F_MAX_ITEM
        nItemLeft = Value.Length Mod F_MAX_ITEM
        If nItemLeft > 0 Then
            nItemNum += 1
        End If

        For i = 0 To nItemNum - 1
            If i < nItemNum - 1 Then
                nItemInThisWrite = F_MAX_ITEM
            Else
                nItemInThisWrite = IIf(nItemLeft > 0, nItemLeft, F_MAX_ITEM)
            End If

            pmcrPmcDataInfo = New Focas1.IODBPMC2

            'addresss type
            pmcrPmcDataInfo.type_a = MemType
            'data type
            pmcrPmcDataInfo.type_d = N_DWORD_TYPE
            'start number
            pmcrPmcDataInfo.datano_s = MemIndex + i * 4 * F_MAX_ITEM
            'end number
            pmcrPmcDataInfo.datano_e = MemIndex + i * 4 * F_MAX_ITEM + 4 * nItemInThisWrite - 1
            'size of transfer buffer
            nLenDatiBuffer = 8 + 4 * nItemInThisWrite

            If bWrite Then
                ReDim pmcrPmcDataInfo.ldata(0 To F_MAX_ITEM - 1)

                Dim j As Integer
                For j = 0 To nItemInThisWrite - 1
                    pmcrPmcDataInfo.ldata(j) = Conversions.IntegerToUnsigned(Value(j + i * F_MAX_ITEM))
                Next j

                nRet = Focas1.pmc_wrpmcrng(nLibHandle(1), _
                                            nLenDatiBuffer, _
                                            pmcrPmcDataInfo)

                If F_CheckRetError_Pmc(nRet, "pmc_wrpmcrng F_RW_Integer CNC.FANUC") Then
                    Throw New NcException("ERR pmc_wrpmcrng F_RW_Integer CNC.FANUC")
                End If
            Else
                nRet = Focas1.pmc_rdpmcrng(nLibHandle(1), _
                                            pmcrPmcDataInfo.type_a, _
                                            pmcrPmcDataInfo.type_d, _
                                            CInt(pmcrPmcDataInfo.datano_s), _
                                            CInt(pmcrPmcDataInfo.datano_e), _
                                            nLenDatiBuffer, pmcrPmcDataInfo)
                If F_CheckRetError_Pmc(nRet, "pmc_rdpmcrng F_RW_Integer CNC.FANUC") Then
                    Throw New NcException("ERR pmc_rdpmcrng F_RW_Integer CNC.FANUC")
                End If


                Dim j As Integer
                For j = 0 To nItemInThisWrite - 1
                    Value(j + i * F_MAX_ITEM) = Conversions.WordsToInteger(pmcrPmcDataInfo.ldata(j) And &HFFFFUL, (pmcrPmcDataInfo.ldata(j) And Not &HFFFFUL) >> 16)
                Next j
            End If

        Next i

        Return True
    End Function
    ''' <summary>
    ''' The scalar form wraps one Integer. On a read, Value receives the rebuilt Integer only after
    ''' the transfer succeeds.
    ''' </summary>
    Public Function F_RW_Integer(ByVal bWrite As Boolean, ByVal MemType As MemType, ByVal MemIndex As Integer, _
                                 ByRef Value As Integer) As Boolean
        Dim tmp(0) As Integer
        If bWrite Then
            tmp(0) = Value
        End If

        Dim res As Boolean
        res = F_RW_Integer(bWrite, MemType, MemIndex, tmp)
        If bWrite = False Then
            Value = tmp(0)
        End If

        Return res
    End Function

    'ToolOffset - selt function
    Public Sub F_RW_ToolOffset(ByVal bWrite As Boolean, ByVal ToolOffsetNumber As Integer, _
                               ByRef CutterRadius_Wear As Double, ByRef CutterRadius_Geometry As Double, _
                               ByRef ToolLenght_Wear As Double, ByRef ToolLenght_Geometry As Double)
        ' Reads or writes offset types 0 to 3 of one offset number, in the order radius wear,
        ' radius geometry, length wear, length geometry. Values are scaled by 10 ^
        ' decimal_digit(0) from cnc_getfigure. They are converted by 25.4 when the CNC and the tool
        ' table use different units (bCncInch and bToolTableInch differ).
        Dim nRet As Integer
        Dim i As Integer
        Dim pslprSettingProInfo As New Focas1.IODBPSD_1()
        Dim todrToolOffsetData As New Focas1.ODBTOFS()
        Dim nValue As Integer
        Dim dValue As Double
        Dim bCncInch As Boolean
        Dim bToolTableInch As Boolean

        Dim num_of_digit As Short
        Dim decimal_digit(31) As Short
        Dim unit_digit(31) As Short

        ' Parameter 0 is read as a one-byte value on axis 0 with length 5, which is 4 header bytes
        ' plus 1 data byte, the same layout F_RW_Param_Integer computes for Size 1.
        nRet = Focas1.cnc_rdparam(nLibHandle(1), _
                                      CShort(0), CShort(0), 5, pslprSettingProInfo)
        If F_CheckRetError_Cnc(nRet, "cnc_rdparam F_RW_LengthOffset CNC.FANUC") Then
            Throw New NcException("ERR cnc_rdparam F_RW_LengthOffset CNC.FANUC")
        End If
        ' Bit 2 (mask &H4) of parameter 0, read here, is set when the CNC takes inch input.
        bCncInch = (pslprSettingProInfo.cdata And &H4UL) = &H4UL
        bToolTableInch = CncLib.Config.Options.CurrentOptions.ToolTable_Inch

        ' cnc_getfigure fills the 32-element decimal_digit array. Only element 0 is used, as the
        ' scale for all four offset types.
        nRet = Focas1.cnc_getfigure(nLibHandle(1), _
        1, _
        num_of_digit, _
        decimal_digit, _
        unit_digit)
        If F_CheckRetError_Cnc(nRet, "cnc_getfigure F_RW_LengthOffset CNC.FANUC") Then
            Throw New NcException("ERR cnc_getfigure F_RW_LengthOffset CNC.FANUC")
        End If

        ' Each offset type is written with its own cnc_wrtofs call of length 8. A failure throws
        ' at once, so the types already written stay changed on the CNC.
        If bWrite Then
            For i = 0 To 3
                Select Case i
                    Case 0 : dValue = CutterRadius_Wear
                    Case 1 : dValue = CutterRadius_Geometry
                    Case 2 : dValue = ToolLenght_Wear
                    Case 3 : dValue = ToolLenght_Geometry
                End Select
                ' Worked example with decimal_digit(0) = 3: 1.5 becomes 1500. When bCncInch is
                ' set and bToolTableInch is False, this is divided by 25.4 to 59.055, and the
                ' assignment to the Integer rounds it to 59.
                dValue = dValue * (10 ^ decimal_digit(0))
                If bCncInch And Not bToolTableInch Then
                    nValue = dValue / 25.4#
                ElseIf Not bCncInch And bToolTableInch Then
                    nValue = dValue * 25.4#
                Else
                    nValue = dValue
                End If
                nRet = Focas1.cnc_wrtofs(nLibHandle(1), _
                                              ToolOffsetNumber, CShort(i), 8, nValue)
                If F_CheckRetError_Pmc(nRet, "cnc_wrtofs F_RW_ToolOffset CNC.FANUC") Then
                    Throw New NcException("ERR cnc_wrtofs F_RW_ToolOffset CNC.FANUC")
                End If
            Next i
        Else
            'L'utensile è in pollici e il sistema metrico
            'L'utensile è in mm      e il sistema imperiale
            'L'utensile è in pollici e il sistema imperiale non serve fare nulla
            'L'utensile è in mm      e il sistema metrico    non serve fare nulla
            For i = 0 To 3
                ' Besides the return code, each read checks that the returned datano and type
                ' match the requested offset number and type, and throws NcException if they
                ' differ.
                nRet = Focas1.cnc_rdtofs(nLibHandle(1), _
                                              ToolOffsetNumber, CShort(i), 8, todrToolOffsetData)
                If (F_CheckRetError_Pmc(nRet, "cnc_rdtofs F_RW_ToolOffset CNC.FANUC") = True OrElse _
                    (todrToolOffsetData.datano <> ToolOffsetNumber Or _
                    todrToolOffsetData.type <> i)) Then
                    Throw New NcException("ERR cnc_rdtofs F_RW_ToolOffset CNC.FANUC")
                End If
                ' Reads apply the steps in reverse order: the unit conversion first, then division
                ' by 10 ^ decimal_digit(0). Example with 3 digits, an inch CNC and an mm table: a
                ' stored 59 becomes 59 * 25.4 = 1498.6 and then 1.4986. So the 1.5 written in the
                ' example above reads back as 1.4986.
                If bCncInch And Not bToolTableInch Then
                    dValue = todrToolOffsetData.data * 25.4#
                ElseIf Not bCncInch And bToolTableInch Then
                    dValue = todrToolOffsetData.data / 25.4#
                Else
                    dValue = todrToolOffsetData.data
                End If

                dValue = dValue / (10 ^ decimal_digit(0))
                Select Case i
                    Case 0 : CutterRadius_Wear = dValue
                    Case 1 : CutterRadius_Geometry = dValue
                    Case 2 : ToolLenght_Wear = dValue
                    Case 3 : ToolLenght_Geometry = dValue
                End Select
            Next i
        End If

    End Sub
    ''' <summary>
    ''' Writes a newly created Focas1.OFS_3 over every offset number from 1 to
    ''' Runtime.NC.MaxIdUtensile. It works in blocks of CM_PARAM (100) numbers, with one cnc_wrtofsr
    ''' call on handle 1 for each block and each of the types 0 to 3. A MaxIdUtensile of 0 produces
    ''' no blocks.
    ''' </summary>
    Public Sub F_Clear_ToolOffsets()
        Dim nRet As Integer
        Dim nNumMaxG As Integer
        Dim nOffset As Integer
        Dim todrToolOffsetData As New Focas1.IODBTO_1_3
        Dim [of] As New Focas1.OFS_3

        nNumMaxG = Runtime.NC.MaxIdUtensile

        ' The block count is the ceiling of MaxIdUtensile / 100. Example: 250 gives 2 + 1 = 3
        ' blocks, covering numbers 1 to 100, 101 to 200 and 201 to 250.
        For nOffset = 1 To (nNumMaxG \ CM_PARAM) + IIf(nNumMaxG Mod CM_PARAM <> 0, 1, 0)
            todrToolOffsetData.datano_s = CShort(((nOffset - 1) * CM_PARAM) + 1)
            ' The last block ends at MaxIdUtensile, and every full block ends at datano_s + 99.
            ' For 250, block 3 starts at 201; 250 < 301, so it ends at 250.
            If nNumMaxG < todrToolOffsetData.datano_s + CM_PARAM Then
                todrToolOffsetData.datano_e = CShort(nNumMaxG)
            Else
                todrToolOffsetData.datano_e = CShort(todrToolOffsetData.datano_s + (CM_PARAM - 1))
            End If
            todrToolOffsetData.ofs = [of]

            For i As Integer = 0 To 3
                todrToolOffsetData.type = i
                ' The length is 8 plus 4 per offset number in the block. That is 408 for a full
                ' block of 100 and 208 for the 50-number block in the example above.
                nRet = Focas1.cnc_wrtofsr(nLibHandle(1), _
                                        8 + (4 * CShort((todrToolOffsetData.datano_e - _
                        todrToolOffsetData.datano_s) + 1)), todrToolOffsetData)
                If F_CheckRetError_Pmc(nRet, "cnc_wrtofsr F_Clear_ToolOffsets CNC.FANUC") Then
                    Throw New NcException("ERR cnc_wrtofsr F_Clear_ToolOffsets CNC.FANUC")
                End If
            Next i
        Next nOffset
    End Sub

    'parameter integer 4/8/16/32/64 bit R/W 
    Public Function F_RW_Param_Integer(ByVal bWrite As Boolean, ByVal Axis As Integer, ByVal ParamIndex As Integer, _
                                       ByVal Size As Integer, ByRef Value() As Object) As Boolean
        ' Reads or writes one CNC parameter through cnc_rdparam or cnc_wrparam on handle 1. Size
        ' sets the data width: 1 is one byte, 2 is two bytes and 3 is four bytes, and any other
        ' Size throws InvalidOperationException. An Axis of 0 or more moves a single value through
        ' IODBPSD_1; a negative Axis moves one value per entry of the sysinfo axes array through
        ' IODBPSD_3.
        Dim nRet As Integer
        Dim pslprSettingProInfo As New Focas1.IODBPSD_1()
        Dim nType As Integer
        Dim nSettingCount As Integer
        Dim splepSetting As New Focas1.IODBPSD_3
        Dim odSysInfo As Focas1.ODBSYS

        ' Only writes require a Value array. On a read, a Nothing Value throws
        ' NullReferenceException when the first result is stored.
        If bWrite = True And Value Is Nothing Then
            Throw New System.InvalidOperationException
        End If

        Select Case Size
            Case 1
                nType = 1
            Case 2
                nType = 2
            Case 3
                nType = 4
            Case Else
                Throw New System.InvalidOperationException
        End Select

        If Axis >= 0 Then
            pslprSettingProInfo = New Focas1.IODBPSD_1
            nSettingCount = 1
            ' nRet is reused here to hold the transfer length: 4 header bytes plus nType bytes per
            ' value. Example: Size 2 for one axis gives 4 + 2 = 6; Size 3 with an axes array of 8
            ' entries gives 4 + 32 = 36.
            nRet = 4 + (nType * nSettingCount)
        Else
            splepSetting = New Focas1.IODBPSD_3
            odSysInfo = New Focas1.ODBSYS
            ' The value count is the length of the odSysInfo.axes array. The cnc_sysinfo return
            ' code in nRet is replaced by the length on the next line.
            nRet = Focas1.cnc_sysinfo(nLibHandle(1), odSysInfo)
            nSettingCount = odSysInfo.axes.Length
            nRet = 4 + (nType * nSettingCount)
        End If

        If bWrite Then
            If nSettingCount = 1 Then
                ' Values arrive as Object, so each assignment to cdata, idata or ldata converts at
                ' run time and throws if the object cannot be converted to that field's type.
                pslprSettingProInfo.datano = ParamIndex
                pslprSettingProInfo.type = Axis
                Select Case Size
                    Case 1
                        pslprSettingProInfo.cdata = Value(0)
                    Case 2
                        pslprSettingProInfo.idata = Value(0)
                    Case 3
                        pslprSettingProInfo.ldata = Value(0)
                End Select
            Else
                splepSetting.datano = CShort(ParamIndex)
                splepSetting.type = CShort(Axis)
                Dim i As Integer
                For i = 0 To nSettingCount - 1
                    Select Case Size
                        Case 1
                            splepSetting.cdatas(i) = Value(i)
                        Case 2
                            splepSetting.idatas(i) = Value(i)
                        Case 3
                            splepSetting.ldatas(i) = Value(i)
                    End Select
                Next i
            End If

            If nSettingCount = 1 Then
                nRet = Focas1.cnc_wrparam(nLibHandle(1), nRet, pslprSettingProInfo)
            Else
                nRet = Focas1.cnc_wrparam(nLibHandle(1), nRet, splepSetting)
            End If

            If F_CheckRetError_Cnc(nRet, "cnc_wrparam F_RW_Param_DWord CNC.FANUC") Then
                Throw New NcException("ERR cnc_wrparam F_RW_Param_DWord CNC.FANUC")
            End If
        Else
            If nSettingCount = 1 Then
                nRet = Focas1.cnc_rdparam(nLibHandle(1), _
                                         ParamIndex, Axis, nRet, _
                                         pslprSettingProInfo)
            Else
                nRet = Focas1.cnc_rdparam(nLibHandle(1), _
                                         ParamIndex, Axis, nRet, _
                                         splepSetting)
            End If
            ' Writes are checked with F_CheckRetError_Cnc and reads with F_CheckRetError_Pmc. Both
            ' return True for any nonzero code, so either way a failure throws NcException.
            If F_CheckRetError_Pmc(nRet, "cnc_rdparam F_RW_Param_DWord CNC.FANUC") Then
                Throw New NcException("ERR cnc_rdparam F_RW_Param_DWord CNC.FANUC")
            End If

            If nSettingCount = 1 Then
                Select Case Size
                    Case 1
                        Value(0) = pslprSettingProInfo.cdata
                    Case 2
                        Value(0) = pslprSettingProInfo.idata
                    Case 3
                        Value(0) = pslprSettingProInfo.ldata
                End Select
            Else
                Dim i As Integer
                For i = 0 To nSettingCount - 1
                    Select Case Size
                        Case 1
                            Value(i) = splepSetting.cdatas(i)
                        Case 2
                            Value(i) = splepSetting.idatas(i)
                        Case 3
                            Value(i) = splepSetting.ldatas(i)
                    End Select
                Next i
            End If
        End If

        Return True
    End Function
    ''' <summary>
    ''' The scalar form always passes Axis 0, so it takes the single-value IODBPSD_1 path. Its
    ''' MemIndex argument becomes ParamIndex.
    ''' </summary>
    Public Function F_RW_Param_Integer(ByVal bWrite As Boolean, ByVal MemIndex As Integer, ByVal Size As Integer, _
                                 ByRef Value As Object) As Boolean
        Dim tmp(0) As Object
        If bWrite Then
            tmp(0) = Value
        End If

        Dim res As Boolean
        res = F_RW_Param_Integer(bWrite, 0, MemIndex, Size, tmp)

        If bWrite = False Then
            Value = tmp(0)
        End If

        Return res
    End Function

    'macro variable
    Public Function F_RW_Macro_Short(ByVal bWrite As Boolean, ByVal MacroIndex As Integer, _
                                     ByRef Value() As Short) As Boolean
        ' Moves Value.Length macro variables starting at number MacroIndex, in chunks of 5. It
        ' uses the handle of the path returned by GetActivePath, unlike the PMC methods, which use
        ' handle 1. Example: 7 values from 100 become numbers 100 to 104 with length 8 + 40 = 48,
        ' then 105 to 106 with length 24.
        If Value Is Nothing Then
            Throw New System.InvalidOperationException
        End If
        Dim nRet As Integer
        Dim mrmMacroRom As Focas1.IODBMR
        Dim nPathActive As Integer
        Dim nLenDatiBuffer As Integer
        Dim nItemNum As Integer
        Dim nItemLeft As Integer
        Dim nItemInThisWrite As Integer
        Dim i As Integer

        nPathActive = GetActivePath()

        nItemNum = Value.Length \ F_MAX_MACRO
        nItemLeft = Value.Length Mod F_MAX_MACRO
        If nItemLeft > 0 Then
            nItemNum += 1
        End If

        For i = 0 To nItemNum - 1
            If i < nItemNum - 1 Then
                nItemInThisWrite = F_MAX_MACRO
            Else
                nItemInThisWrite = IIf(nItemLeft > 0, nItemLeft, F_MAX_MACRO)
            End If

            mrmMacroRom = New Focas1.IODBMR()
            ' datano_s and datano_e go through CShort. A MacroIndex plus offset outside the Short
            ' range therefore throws OverflowException.
            mrmMacroRom.datano_s = CShort(MacroIndex + i * F_MAX_MACRO)
            mrmMacroRom.datano_e = CShort(MacroIndex + i * F_MAX_MACRO + nItemInThisWrite - 1)
            nLenDatiBuffer = 8 + nItemInThisWrite * 8
            If bWrite Then
                ' All five slots are created on every write, but only the first count receive a
                ' value. dec_val is not assigned here, so each slot keeps what a new IODBMR_data
                ' holds.
                mrmMacroRom.data = New Focas1.IODBMR1
                mrmMacroRom.data.data1 = New Focas1.IODBMR_data
                mrmMacroRom.data.data2 = New Focas1.IODBMR_data
                mrmMacroRom.data.data3 = New Focas1.IODBMR_data
                mrmMacroRom.data.data4 = New Focas1.IODBMR_data
                mrmMacroRom.data.data5 = New Focas1.IODBMR_data
                If nItemInThisWrite >= 1 Then
                    mrmMacroRom.data.data1.mcr_val = Value(0 + i * F_MAX_MACRO)
                End If
                If nItemInThisWrite >= 2 Then
                    mrmMacroRom.data.data2.mcr_val = Value(1 + i * F_MAX_MACRO)
                End If
                If nItemInThisWrite >= 3 Then
                    mrmMacroRom.data.data3.mcr_val = Value(2 + i * F_MAX_MACRO)
                End If
                If nItemInThisWrite >= 4 Then
                    mrmMacroRom.data.data4.mcr_val = Value(3 + i * F_MAX_MACRO)
                End If
                If nItemInThisWrite >= 5 Then
                    mrmMacroRom.data.data5.mcr_val = Value(4 + i * F_MAX_MACRO)
                End If

                nRet = Focas1.cnc_wrmacror(nLibHandle(nPathActive), _
                                          nLenDatiBuffer, _
                                          mrmMacroRom)
                If F_CheckRetError_Cnc(nRet, "cnc_wrmacror F_RW_Macro_Short CNC.FANUC") Then
                    Throw New NcException("ERR cnc_wrmacror F_RW_Macro_Short CNC.FANUC")
                End If
            Else
                nRet = Focas1.cnc_rdmacror(nLibHandle(nPathActive), _
                                          mrmMacroRom.datano_s, _
                                          mrmMacroRom.datano_e, _
                                          nLenDatiBuffer, _
                                          mrmMacroRom)
                If F_CheckRetError_Cnc(nRet, "cnc_rdmacror F_RW_Macro_Short CNC.FANUC") Then
                    Throw New NcException("ERR cnc_rdmacror F_RW_Macro_Short CNC.FANUC")
                End If

                If nItemInThisWrite >= 1 Then
                    ' Reads scale mcr_val down by 10 ^ dec_val and convert to Short with CType,
                    ' which rounds to the nearest whole number, with halves going to even.
                    ' Example: mcr_val 12345 with dec_val 3 gives 12.345 and then 12.
                    Value(0 + i * F_MAX_MACRO) = CType(mrmMacroRom.data.data1.mcr_val / (10 ^ mrmMacroRom.data.data1.dec_val), Short)
                End If
                If nItemInThisWrite >= 2 Then
                    Value(1 + i * F_MAX_MACRO) = CType(mrmMacroRom.data.data2.mcr_val / (10 ^ mrmMacroRom.data.data2.dec_val), Short)
                End If
                If nItemInThisWrite >= 3 Then
                    Value(2 + i * F_MAX_MACRO) = CType(mrmMacroRom.data.data3.mcr_val / (10 ^ mrmMacroRom.data.data3.dec_val), Short)
                End If
                If nItemInThisWrite >= 4 Then
                    Value(3 + i * F_MAX_MACRO) = CType(mrmMacroRom.data.data4.mcr_val / (10 ^ mrmMacroRom.data.data4.dec_val), Short)
                End If
                If nItemInThisWrite >= 5 Then
                    Value(4 + i * F_MAX_MACRO) = CType(mrmMacroRom.data.data5.mcr_val / (10 ^ mrmMacroRom.data.data5.dec_val), Short)
                End If
            End If
        Next i

        Return True
    End Function
    Public Function F_RW_Macro_Short(ByVal bWrite As Boolean, ByVal MacroIndex As Integer, _
                                    ByRef Value As Short) As Boolean
        Dim tmp(0) As Short
        If bWrite Then
            tmp(0) = Value
        End If

        Dim res As Boolean
        res = F_RW_Macro_Short(bWrite, MacroIndex, tmp)
        If bWrite = False Then
            Value = tmp(0)
        End If

        Return res
    End Function
    ''' <summary>
    ''' Chooses how many decimal places a Double keeps once scaled into the integer mcr_val.
    ''' Magnitudes of 9 or less get 8, each extra integer digit costs one place, and values beyond
    ''' 99999999 get 0. This keeps the scaled value within about nine digits, inside the Integer
    ''' range of the CInt that follows. Example: 123.456 exceeds 99 but not 999, so it gets 6 and is
    ''' sent as 123456000.
    ''' </summary>
    Private Function GetNumDec(ByVal dVal As Double) As Short
        If dVal < -99999999 Or dVal > 99999999 Then : GetNumDec = 0
        ElseIf dVal < -9999999 Or dVal > 9999999 Then : GetNumDec = 1
        ElseIf dVal < -999999 Or dVal > 999999 Then : GetNumDec = 2
        ElseIf dVal < -99999 Or dVal > 99999 Then : GetNumDec = 3
        ElseIf dVal < -9999 Or dVal > 9999 Then : GetNumDec = 4
        ElseIf dVal < -999 Or dVal > 999 Then : GetNumDec = 5
        ElseIf dVal < -99 Or dVal > 99 Then : GetNumDec = 6
        ElseIf dVal < -9 Or dVal > 9 Then : GetNumDec = 7
        Else : GetNumDec = 8
        End If

    End Function
    ''' <summary>
    ''' Uses the same chunking, numbering and active-path handle as F_RW_Macro_Short. Writes first
    ''' set dec_val for each value from GetNumDec and then scale by it; reads return mcr_val / 10 ^
    ''' dec_val as a Double without rounding.
    ''' </summary>
    Public Function F_RW_Macro_Double(ByVal bWrite As Boolean, ByVal MacroIndex As Integer, _
                                     ByRef Value() As Double) As Boolean
        If Value Is Nothing Then
            Throw New System.InvalidOperationException
        End If
        Dim nRet As Integer
        Dim mrmMacroRom As Focas1.IODBMR
        Dim nPathActive As Integer
        Dim nLenDatiBuffer As Integer
        Dim nItemNum As Integer
        Dim nItemLeft As Integer
        Dim nItemInThisWrite As Integer
        Dim i As Integer

        nPathActive = GetActivePath()

        nItemNum = Value.Length \ F_MAX_MACRO
        nItemLeft = Value.Length Mod F_MAX_MACRO
        If nItemLeft > 0 Then
            nItemNum += 1
        End If

        For i = 0 To nItemNum - 1
            If i < nItemNum - 1 Then
                nItemInThisWrite = F_MAX_MACRO
            Else
                nItemInThisWrite = IIf(nItemLeft > 0, nItemLeft, F_MAX_MACRO)
            End If

            mrmMacroRom = New Focas1.IODBMR()
            mrmMacroRom.datano_s = CShort(MacroIndex + i * F_MAX_MACRO)
            mrmMacroRom.datano_e = CShort(MacroIndex + i * F_MAX_MACRO + nItemInThisWrite - 1)
            nLenDatiBuffer = 8 + nItemInThisWrite * 8
            If bWrite Then
                mrmMacroRom.data = New Focas1.IODBMR1
                mrmMacroRom.data.data1 = New Focas1.IODBMR_data
                mrmMacroRom.data.data2 = New Focas1.IODBMR_data
                mrmMacroRom.data.data3 = New Focas1.IODBMR_data
                mrmMacroRom.data.data4 = New Focas1.IODBMR_data
                mrmMacroRom.data.data5 = New Focas1.IODBMR_data
                If nItemInThisWrite >= 1 Then
                    mrmMacroRom.data.data1.dec_val = GetNumDec(Value(0 + i * F_MAX_MACRO))
                End If
                If nItemInThisWrite >= 2 Then
                    mrmMacroRom.data.data2.dec_val = GetNumDec(Value(1 + i * F_MAX_MACRO))
                End If
                If nItemInThisWrite >= 3 Then
                    mrmMacroRom.data.data3.dec_val = GetNumDec(Value(2 + i * F_MAX_MACRO))
                End If
                If nItemInThisWrite >= 4 Then
                    mrmMacroRom.data.data4.dec_val = GetNumDec(Value(3 + i * F_MAX_MACRO))
                End If
                If nItemInThisWrite >= 5 Then
                    mrmMacroRom.data.data5.dec_val = GetNumDec(Value(4 + i * F_MAX_MACRO))
                End If
                If nItemInThisWrite >= 1 Then
                    ' mcr_val is the value times 10 ^ dec_val, rounded by CInt. Example:
                    ' 0.123456789 gets 8 places and is sent as 12345679, which reads back as
                    ' 0.12345679.
                    mrmMacroRom.data.data1.mcr_val = CInt(Value(0 + i * F_MAX_MACRO) * (10 ^ mrmMacroRom.data.data1.dec_val))
                End If
                If nItemInThisWrite >= 2 Then
                    mrmMacroRom.data.data2.mcr_val = CInt(Value(1 + i * F_MAX_MACRO) * (10 ^ mrmMacroRom.data.data2.dec_val))
                End If
                If nItemInThisWrite >= 3 Then
                    mrmMacroRom.data.data3.mcr_val = CInt(Value(2 + i * F_MAX_MACRO) * (10 ^ mrmMacroRom.data.data3.dec_val))
                End If
                If nItemInThisWrite >= 4 Then
                    mrmMacroRom.data.data4.mcr_val = CInt(Value(3 + i * F_MAX_MACRO) * (10 ^ mrmMacroRom.data.data4.dec_val))
                End If
                If nItemInThisWrite >= 5 Then
                    mrmMacroRom.data.data5.mcr_val = CInt(Value(4 + i * F_MAX_MACRO) * (10 ^ mrmMacroRom.data.data5.dec_val))
                End If


                nRet = Focas1.cnc_wrmacror(nLibHandle(nPathActive), _
                                          nLenDatiBuffer, _
                                          mrmMacroRom)
                If F_CheckRetError_Cnc(nRet, "cnc_wrmacror F_RW_Macro_Double CNC.FANUC") Then
                    Throw New NcException("ERR cnc_wrmacror F_RW_Macro_Double CNC.FANUC")
                End If
            Else
                nRet = Focas1.cnc_rdmacror(nLibHandle(nPathActive), _
                                          mrmMacroRom.datano_s, _
                                          mrmMacroRom.datano_e, _
                                          nLenDatiBuffer, _
                                          mrmMacroRom)
                If F_CheckRetError_Cnc(nRet, "cnc_rdmacror F_RW_Macro_Double CNC.FANUC") Then
                    Throw New NcException("ERR cnc_rdmacror F_RW_Macro_Double CNC.FANUC")
                End If

                If nItemInThisWrite >= 1 Then
                    Value(0 + i * F_MAX_MACRO) = mrmMacroRom.data.data1.mcr_val / (10 ^ mrmMacroRom.data.data1.dec_val)
                End If
                If nItemInThisWrite >= 2 Then
                    Value(1 + i * F_MAX_MACRO) = mrmMacroRom.data.data2.mcr_val / (10 ^ mrmMacroRom.data.data2.dec_val)
                End If
                If nItemInThisWrite >= 3 Then
                    Value(2 + i * F_MAX_MACRO) = mrmMacroRom.data.data3.mcr_val / (10 ^ mrmMacroRom.data.data3.dec_val)
                End If
                If nItemInThisWrite >= 4 Then
                    Value(3 + i * F_MAX_MACRO) = mrmMacroRom.data.data4.mcr_val / (10 ^ mrmMacroRom.data.data4.dec_val)
                End If
                If nItemInThisWrite >= 5 Then
                    Value(4 + i * F_MAX_MACRO) = mrmMacroRom.data.data5.mcr_val / (10 ^ mrmMacroRom.data.data5.dec_val)
                End If
            End If
        Next i

        Return True
    End Function
    Public Function F_RW_Macro_Double(ByVal bWrite As Boolean, ByVal MacroIndex As Integer, _
                                    ByRef Value As Double) As Boolean
        Dim tmp(0) As Double
        If bWrite Then
            tmp(0) = Value
        End If

        Dim res As Boolean
        res = F_RW_Macro_Double(bWrite, MacroIndex, tmp)
        If bWrite = False Then
            Value = tmp(0)
        End If

        Return res
    End Function
    ''' <summary>
    ''' Uses the same chunks of 5 and active-path handle as F_RW_Macro_Short, but with the IODBPR
    ''' structures and cnc_wrpmacror and cnc_rdpmacror. Here datano_s and datano_e are assigned
    ''' without CShort.
    ''' </summary>
    Public Function F_RW_PCodeMacro_Short(ByVal bWrite As Boolean, ByVal MacroIndex As Integer, _
                                     ByRef Value() As Short) As Boolean
        If Value Is Nothing Then
            Throw New System.InvalidOperationException
        End If
        Dim nRet As Integer
        Dim pmrMacroRom As Focas1.IODBPR
        Dim nPathActive As Integer
        Dim nLenDatiBuffer As Integer
        Dim nItemNum As Integer
        Dim nItemLeft As Integer
        Dim nItemInThisWrite As Integer
        Dim i As Integer

        nPathActive = GetActivePath()

        nItemNum = Value.Length \ F_MAX_MACRO
        nItemLeft = Value.Length Mod F_MAX_MACRO
        If nItemLeft > 0 Then
            nItemNum += 1
        End If

        For i = 0 To nItemNum - 1
            If i < nItemNum - 1 Then
                nItemInThisWrite = F_MAX_MACRO
            Else
                nItemInThisWrite = IIf(nItemLeft > 0, nItemLeft, F_MAX_MACRO)
            End If

            pmrMacroRom = New Focas1.IODBPR()
            pmrMacroRom.datano_s = MacroIndex + i * F_MAX_MACRO
            pmrMacroRom.datano_e = MacroIndex + i * F_MAX_MACRO + nItemInThisWrite - 1
            ' The length here is E_PARAM (12) plus 8 per value: 52 for a full chunk of 5 and 28
            ' for a chunk of 2.
            nLenDatiBuffer = E_PARAM + nItemInThisWrite * 8
            If bWrite Then
                pmrMacroRom.data = New Focas1.IODBPR1
                pmrMacroRom.data.data1 = New Focas1.IODBPR_data
                pmrMacroRom.data.data2 = New Focas1.IODBPR_data
                pmrMacroRom.data.data3 = New Focas1.IODBPR_data
                pmrMacroRom.data.data4 = New Focas1.IODBPR_data
                pmrMacroRom.data.data5 = New Focas1.IODBPR_data
                If nItemInThisWrite >= 1 Then
                    pmrMacroRom.data.data1.mcr_val = Value(0 + i * F_MAX_MACRO)
                End If
                If nItemInThisWrite >= 2 Then
                    pmrMacroRom.data.data2.mcr_val = Value(1 + i * F_MAX_MACRO)
                End If
                If nItemInThisWrite >= 3 Then
                    pmrMacroRom.data.data3.mcr_val = Value(2 + i * F_MAX_MACRO)
                End If
                If nItemInThisWrite >= 4 Then
                    pmrMacroRom.data.data4.mcr_val = Value(3 + i * F_MAX_MACRO)
                End If
                If nItemInThisWrite >= 5 Then
                    pmrMacroRom.data.data5.mcr_val = Value(4 + i * F_MAX_MACRO)
                End If

                nRet = Focas1.cnc_wrpmacror(nLibHandle(nPathActive), _
                                            nLenDatiBuffer, _
                                            pmrMacroRom)
                If F_CheckRetError_Cnc(nRet, "cnc_wrpmacror F_RW_PCodeMacro_Short CNC.FANUC") Then
                    Throw New NcException("ERR cnc_wrpmacror F_RW_PCodeMacro_Short CNC.FANUC")
                End If
            Else
                nRet = Focas1.cnc_rdpmacror(nLibHandle(nPathActive), _
                                            pmrMacroRom.datano_s, _
                                            pmrMacroRom.datano_e, _
                                            nLenDatiBuffer, _
                                            pmrMacroRom)
                If F_CheckRetError_Cnc(nRet, "cnc_rdmacror F_RW_Macro_Short CNC.FANUC") Then
                    Throw New NcException("ERR cnc_rdmacror F_RW_Macro_Short CNC.FANUC")
                End If

                If nItemInThisWrite >= 1 Then
                    ' Reads round mcr_val / 10 ^ dec_val to a Short through CType, the same way
                    ' F_RW_Macro_Short does.
                    Value(0 + i * F_MAX_MACRO) = CType(pmrMacroRom.data.data1.mcr_val / (10 ^ pmrMacroRom.data.data1.dec_val), Short)
                End If
                If nItemInThisWrite >= 2 Then
                    Value(1 + i * F_MAX_MACRO) = CType(pmrMacroRom.data.data2.mcr_val / (10 ^ pmrMacroRom.data.data2.dec_val), Short)
                End If
                If nItemInThisWrite >= 3 Then
                    Value(2 + i * F_MAX_MACRO) = CType(pmrMacroRom.data.data3.mcr_val / (10 ^ pmrMacroRom.data.data3.dec_val), Short)
                End If
                If nItemInThisWrite >= 4 Then
                    Value(3 + i * F_MAX_MACRO) = CType(pmrMacroRom.data.data4.mcr_val / (10 ^ pmrMacroRom.data.data4.dec_val), Short)
                End If
                If nItemInThisWrite >= 5 Then
                    Value(4 + i * F_MAX_MACRO) = CType(pmrMacroRom.data.data5.mcr_val / (10 ^ pmrMacroRom.data.data5.dec_val), Short)
                End If
            End If
        Next i

        Return True
    End Function
    Public Function F_RW_PCodeMacro_Short(ByVal bWrite As Boolean, ByVal MacroIndex As Integer, _
                                    ByRef Value As Short) As Boolean
        Dim tmp(0) As Short
        If bWrite Then
            tmp(0) = Value
        End If

        Dim res As Boolean
        res = F_RW_PCodeMacro_Short(bWrite, MacroIndex, tmp)
        If bWrite = False Then
            Value = tmp(0)
        End If

        Return res
    End Function

#End Region
#Region "Check Error"
    ''' <summary>
    ''' Returns True for any nonzero return code and False only for 0, and callers throw NcException
    ''' when it returns True. The Select pairs each code from -17 to 17 with a description text,
    ''' with a fallback text for any other code. The parameter is a Short, so Integer results are
    ''' narrowed when passed in.
    ''' </summary>
    Public Function F_CheckRetError_Cnc(ByVal nReturn As Short, _
                                     ByVal Position As String) As Boolean
        If nReturn <> 0 Then
            Dim szErr As String
            Select Case nReturn
                Case -17 : szErr = "Protocol error (Ethernet version only)"
                Case -16 : szErr = "Socket error (Ethernet version only)"
                Case -15 : szErr = "DLL file error"
                Case -11 : szErr = "Bus error (HSSB version only)"
                Case -10 : szErr = "System error (2) (HSSB version only)"
                Case -9 : szErr = "Communication error of HSSB (HSSB version only)"
                Case -8 : szErr = "Handle number error"
                Case -7 : szErr = "Version mismatch between the CNC/PMC and library"
                Case -6 : szErr = "Abnormal library state"
                Case -5 : szErr = "System error (HSSB version only)"
                Case -4 : szErr = "Shared RAM parity error (HSSB version only)"
                Case -3 : szErr = "FANUC drivers installation error (HSSB version only)"
                Case -2 : szErr = "Reset or stop request"
                Case -1 : szErr = "Busy"
                Case 0 : szErr = "Normal termination"
                Case 1 : szErr = "Error(function is not executed, or not available)"
                Case 2 : szErr = "Error(data block length error, error of number of data)"
                Case 3 : szErr = "Error(data number error)"
                Case 4 : szErr = "Error(data attribute error)"
                Case 5 : szErr = "Error(data error)"
                Case 6 : szErr = "Error(no option)"
                Case 7 : szErr = "Error(write protection)"
                Case 8 : szErr = "Error(memory overflow)"
                Case 9 : szErr = "Error(CNC parameter error)"
                Case 10 : szErr = "Error(buffer empty/full)"
                Case 11 : szErr = "Error(path number error)"
                Case 12 : szErr = "Error(CNC mode error)"
                Case 13 : szErr = "Error(CNC execution rejection)"
                Case 14 : szErr = "Error(Data server error)"
                Case 15 : szErr = "Error(alarm)"
                Case 16 : szErr = "Error(stop)"
                Case 17 : szErr = "Error(State of data protection)"
                Case Else : szErr = "- ERRORE CNC INESISTENTE -"
            End Select
            Return True

        End If
        Return False
    End Function
    ''' <summary>
    ''' Returns True for every nonzero code, whatever the Select matches, and False for 0. Its
    ''' outcome is therefore the same as F_CheckRetError_Cnc, and the code uses either one for PMC,
    ''' offset and parameter calls.
    ''' </summary>
    Public Function F_CheckRetError_Pmc(ByVal nReturn As Short, _
                                        ByVal Position As String) As Boolean
        If nReturn <> 0 Then

            Select Case CInt(nReturn)
                Case -17
                Case -16
                Case -15
                Case -14
                Case -13
                Case -12
                Case -11
                Case -10
                Case -9
                Case -8
                Case -7
                Case -6
                Case -5
                Case -4
                Case -3
                Case -2
                Case -1
                Case 0
                Case 1
                Case 2
                Case 3
                Case 4
                Case 5
                Case 6
                Case 7
                Case 8
                Case 9
                Case 10
                Case 11
                Case 12
                Case 13
                Case 14
                Case 15
                Case 16
                Case 17
            End Select

            Return True
        End If
        Return False
    End Function
#End Region
#Region "Focas1 Functions"
    ''' <summary>
    ''' Resolves the handle through GetActivePath, which itself performs four PMC reads on handle 1.
    ''' It then calls cnc_sysinfo only on a 30-series control; otherwise the ODBSYS is returned as
    ''' created. The later readers follow the same pattern, except that getPrgNameMain also has a
    ''' 16-series branch and getCncAlarm does not pass failures on.
    ''' </summary>
    Public Function getSysInfo() As Focas1.ODBSYS
        Dim nRet As Integer
        Dim nPathActive As Integer
        Dim odSysInfo As New Focas1.ODBSYS

        nPathActive = GetActivePath()

        If Is30Series Then
            'get sysinfo (name of controller etc)
            nRet = Focas1.cnc_sysinfo(nLibHandle(nPathActive), odSysInfo)
            If F_CheckRetError_Cnc(nRet, "cnc_sysinfo CNC.FANUC.CncLib") Then
                Throw New NcException("ERR cnc_sysinfo CNC.FANUC.CncLib")
            End If
        End If

        Return odSysInfo
    End Function
    ''' <summary>
    ''' The first 244 chars of the 245-char buffer are set to Chr(0) before use. On a 30-series
    ''' control, cnc_pdf_rdmain fills the buffer. On a 16-series control, the buffer is replaced by
    ''' 'O' plus the number in mdata; for example, mdata 1234 gives the five chars 'O1234'. Because
    ''' the series flags are complementary, exactly one branch runs.
    ''' </summary>
    Public Function getPrgNameMain() As Char()
        Dim nRet As Integer
        Dim nPathActive As Integer
        Dim szProgMain(244) As Char
        Dim odPrgName As New Focas1.ODBPRO

        Dim i As Integer
        For i = 0 To 243
            szProgMain(i) = Chr(0)
        Next i

        nPathActive = GetActivePath()

        If Is30Series Then
            nRet = Focas1.cnc_pdf_rdmain(nLibHandle(nPathActive), szProgMain)
            If F_CheckRetError_Cnc(nRet, "cnc_pdf_rdmain CNC.FANUC.CncLib") Then
                Throw New NcException("ERR cnc_pdf_rdmain CNC.FANUC.CncLib")
            End If
        Else
            If Is16Series Then
                nRet = Focas1.cnc_rdprgnum(nLibHandle(nPathActive), odPrgName)
                szProgMain = ("O" & odPrgName.mdata.ToString).ToCharArray
                If F_CheckRetError_Cnc(nRet, "cnc_pdf_rdmain CNC.FANUC.CncLib") Then
                    Throw New NcException("ERR cnc_pdf_rdmain CNC.FANUC.CncLib")
                End If
            End If
        End If

        Return szProgMain
    End Function
    ''' <summary>
    ''' Fills the ODBEXEPRG through cnc_exeprgname on the active path for 30-series controls;
    ''' otherwise it returns the structure as created.
    ''' </summary>
    Public Function getPrgName() As Focas1.ODBEXEPRG
        Dim nRet As Integer
        Dim nPathActive As Integer
        Dim odPrgName As New Focas1.ODBEXEPRG

        nPathActive = GetActivePath()
        If Is30Series Then
            nRet = Focas1.cnc_exeprgname(nLibHandle(nPathActive), odPrgName)
            If F_CheckRetError_Cnc(nRet, "cnc_exeprgname CNC.FANUC.CncLib") Then
                Throw New NcException("ERR cnc_exeprgname CNC.FANUC.CncLib")
            End If
        End If

        Return odPrgName
    End Function
    ''' <summary>
    ''' Requests positions for all axes, with axis argument -1, and passes 32 in nNumAxis as the
    ''' number of axes to read.
    ''' </summary>
    Public Function getAllAxisPos() As Focas1.ODBPOS
        Dim nRet As Integer
        Dim nPathActive As Integer
        Dim nNumAxis As Integer = 32
        Dim od5AM_actrel As New Focas1.ODBPOS

        nPathActive = GetActivePath()

        If Is30Series Then
            nRet = Focas1.cnc_rdposition(nLibHandle(nPathActive), _
                                          -1, _
                                          nNumAxis, _
                                          od5AM_actrel)
            If F_CheckRetError_Cnc(nRet, "cnc_rdposition RefreshAxisPosition CNC.FANUC.CncLib") Then
                Throw New NcException("ERR cnc_rdposition RefreshAxisPosition CNC.FANUC.CncLib")
            End If
        End If

        Return od5AM_actrel
    End Function
    ''' <summary>
    ''' Calls cnc_rdsvmeter on the active path with 32 as the axis count.
    ''' </summary>
    Public Function getAllAxisLoad() As Focas1.ODBSVLOAD
        Dim nRet As Integer
        Dim nPathActive As Integer
        Dim nNumAxis As Integer = 32
        Dim od_load As New Focas1.ODBSVLOAD

        nPathActive = GetActivePath()

        If Is30Series Then
            nRet = Focas1.cnc_rdsvmeter(nLibHandle(nPathActive), nNumAxis, od_load)
            If F_CheckRetError_Cnc(nRet, "cnc_rdsvmeter RefreshAxisMeter CNC.FANUC.CncLib") Then
                Throw New NcException("ERR cnc_rdsvmeter RefreshAxisMeter CNC.FANUC.CncLib")
            End If
        End If

        Return od_load
    End Function
    ''' <summary>
    ''' Reads the actual feed rate through cnc_actf on the active path for 30-series controls.
    ''' </summary>
    Public Function getGlobalFeedrate() As Focas1.ODBACT
        Dim nRet As Integer
        Dim nPathActive As Integer
        Dim state As New Focas1.ODBACT

        nPathActive = GetActivePath()
        If Is30Series Then
            nRet = Focas1.cnc_actf(nLibHandle(nPathActive), state)
            If F_CheckRetError_Cnc(nRet, "cnc_actf RefreshActFeedRate CNC.FANUC.CncLib") Then
                Throw New NcException("ERR cnc_actf RefreshActFeedRate CNC.FANUC.CncLib")
            End If
        End If

        Return state
    End Function
    ''' <summary>
    ''' Spindle argument -1 requests the load of all spindles on the active path.
    ''' </summary>
    Public Function getSpindleLoad() As Focas1.ODBSPN
        Dim nRet As Integer
        Dim nPathActive As Integer
        Dim od_spn_load As New Focas1.ODBSPN

        nPathActive = GetActivePath()
        If Is30Series Then
            nRet = Focas1.cnc_rdspload(nLibHandle(nPathActive), -1, od_spn_load)
            If F_CheckRetError_Cnc(nRet, "cnc_rdspload RefreshAllSpindleLoad CNC.FANUC.CncLib") Then
                Throw New NcException("ERR cnc_rdspload RefreshAllSpindleLoad CNC.FANUC.CncLib")
            End If
        End If

        Return od_spn_load
    End Function
    ''' <summary>
    ''' Calls cnc_rddynamic2 on the active path with the fixed arguments 1 and 44. A nonzero return
    ''' throws; otherwise the filled structure is returned.
    ''' </summary>
    Public Function getAllDynData() As Focas1.ODBDY2_1
        Dim nRet As Integer
        Dim nPathActive As Integer
        Dim od_dydata1 As New Focas1.ODBDY2_1

        nPathActive = GetActivePath()
        If Is30Series Then
            nRet = Focas1.cnc_rddynamic2(nLibHandle(nPathActive), _
                                           1, _
                                           44, _
                                           od_dydata1)
            If F_CheckRetError_Cnc(nRet, "cnc_rddynamic2 RefreshAllData CNC.FANUC.CncLib") Then
                Throw New NcException("ERR cnc_rddynamic2 RefreshAllData CNC.FANUC.CncLib")
            End If
        End If

        Return od_dydata1
    End Function
    ''' <summary>
    ''' Requests up to 512 alarm messages with type -1. The Try catches every exception, including
    ''' the NcException raised inside it for a nonzero return, so a failed call returns whatever
    ''' odAlarms holds instead of throwing.
    ''' </summary>
    Public Function getCncAlarm() As Focas1.ODBALMMSG2
        Dim nRet As Integer
        Dim nPathActive As Integer
        Dim numAlarm As Short
        Dim odAlarms As New Focas1.ODBALMMSG2

        nPathActive = GetActivePath()

        numAlarm = 512
        If Is30Series Then
            Try
                nRet = Focas1.cnc_rdalmmsg2(nLibHandle(nPathActive), _
                                        -1, _
                                        numAlarm, _
                                        odAlarms)
                If F_CheckRetError_Cnc(nRet, "cnc_rdalmmsg2 GetCncAlarm CNC.FANUC.CncLib") Then
                    Throw New NcException("ERR cnc_rdalmmsg2 GetCncAlarm CNC.FANUC.CncLib")
                End If
            Catch ex As Exception
            End Try

        End If
        getCncAlarm = odAlarms
    End Function
    ''' <summary>
    ''' Calls cnc_rdgcode with the fixed arguments -1, 1 and 37; getPathGCode1Shot below uses -2, 1
    ''' and 4 on the same path handle.
    ''' </summary>
    Public Function getPathGCodeMod() As Focas1.ODBGCD
        Dim nRet As Integer
        Dim nPathActive As Integer
        Dim odGCode As New Focas1.ODBGCD()

        nPathActive = GetActivePath()

        If Is30Series Then
            nRet = Focas1.cnc_rdgcode(nLibHandle(nPathActive), -1, 1, 37, odGCode)
            If F_CheckRetError_Cnc(nRet, "cnc_rdgcode RefreshPathGCode CNC.FANUC.CncLib") Then
                Throw New NcException("ERR cnc_rdgcode RefreshPathGCode CNC.FANUC.CncLib")
            End If
        End If

        Return odGCode
    End Function
    Public Function getPathGCode1Shot() As Focas1.ODBGCD
        Dim nRet As Integer
        Dim nPathActive As Integer
        Dim od1ShotGCode As New Focas1.ODBGCD()

        nPathActive = GetActivePath()

        If Is30Series Then
            nRet = Focas1.cnc_rdgcode(nLibHandle(nPathActive), -2, 1, 4, od1ShotGCode)
            If F_CheckRetError_Cnc(nRet, "cnc_rdgcode RefreshPathGCode CNC.FANUC.CncLib") Then
                Throw New NcException("ERR cnc_rdgcode RefreshPathGCode CNC.FANUC.CncLib")
            End If
        End If

        Return od1ShotGCode
    End Function
    ''' <summary>
    ''' Reads through cnc_rd5axmandt on the active path, for 30-series controls only.
    ''' </summary>
    Public Function getPathTTCoord() As Focas1.ODB5AXMAN
        Dim nRet As Integer
        Dim nPathActive As Integer
        Dim odPathTTCoord As New Focas1.ODB5AXMAN()

        nPathActive = GetActivePath()

        If Is30Series Then
            nRet = Focas1.cnc_rd5axmandt(nLibHandle(nPathActive), odPathTTCoord)
            If F_CheckRetError_Cnc(nRet, "cnc_rd3dtooltip RefreshPathTTCoord CNC.FANUC.CncLib") Then
                Throw New NcException("ERR cnc_rd3dtooltip RefreshPathTTCoord CNC.FANUC.CncLib")
            End If
        End If

        Return odPathTTCoord
    End Function
    ''' <summary>
    ''' od_spn_load is declared without New, so on a control that is not 30 series the default value
    ''' of ODBSPEED is returned. Spindle argument -1 requests all spindles.
    ''' </summary>
    Public Function getSpindleSpeed() As Focas1.ODBSPEED
        Dim nRet As Integer
        Dim nPathActive As Integer
        Dim od_spn_load As Focas1.ODBSPEED

        nPathActive = GetActivePath()

        If Is30Series Then
            nRet = Focas1.cnc_rdspeed(nLibHandle(nPathActive), -1, od_spn_load)
            If F_CheckRetError_Cnc(nRet, "cnc_rdspeed RefreshAxisSpeed CNC.FANUC.CncLib") Then
                Throw New NcException("ERR cnc_rdspeed RefreshAxisSpeed CNC.FANUC.CncLib")
            End If
        End If

        Return od_spn_load
    End Function
#End Region
End Class
End Namespace
