' STAND-IN for FANUC's FOCAS1 library (class Focas1), which drives a real controller through a
' Windows DLL and cannot be had here. It plays one FANUC controller in memory, with only the
' members CncLib's FANUC class calls, in the forms it calls them: PMC areas, macro and P-code macro
' variables, parameters, tool offsets, paths and handles, and the series it reports. Written from
' how FANUC.vb calls it; it is not the maker's code.

''' <summary>
''' Every function is Shared and returns EW_OK (0) on success, or a non-zero code for what the
''' controller refuses: -8 unknown handle, 2 wrong length, 3 wrong data number, 4 wrong area or
''' type, 11 wrong path.
''' </summary>
Public Class Focas1
    Public Const EW_OK As Short = 0
    Private Const EW_HANDLE As Short = -8
    Private Const EW_LENGTH As Short = 2
    Private Const EW_NUMBER As Short = 3
    Private Const EW_ATTRIB As Short = 4
    Private Const EW_PATH As Short = 11

    ' Controller side: the series the controller reports and how many paths it has.
    Public Shared CncType As String = "31"
    Public Shared MaxPath As Short = 1
    ' Controller side: the number of the main program selected on the controller.
    Public Shared MainProgram As Integer = 1

    Private Const AxisNames As String = "XYZ"
    Private Const ToolOffsets As Integer = 400
    Private Const DecimalDigits As Short = 3

    Private Shared ReadOnly HandlePaths As New Dictionary(Of Integer, Short)
    Private Shared NextHandle As Integer = 1
    Private Shared ReadOnly Pmc As New Dictionary(Of Short, Byte())
    Private Shared ReadOnly Macros As New Dictionary(Of String, IODBMR_data)
    Private Shared ReadOnly PMacros As New Dictionary(Of String, IODBPR_data)
    Private Shared ReadOnly Params As New Dictionary(Of String, Integer)
    Private Shared ReadOnly Offsets As New Dictionary(Of String, Integer)

#Region "Structures"
    Public Class IODBPMC0
        Public type_a, type_d, datano_s, datano_e As Short
        Public cdata() As Byte
    End Class
    Public Class IODBPMC1
        Public type_a, type_d, datano_s, datano_e As Short
        Public idata() As UShort
    End Class
    Public Class IODBPMC2
        Public type_a, type_d, datano_s, datano_e As Short
        Public ldata() As UInteger
    End Class
    Public Class IODBPSD_1
        Public datano, type As Short
        Public cdata As Byte
        Public idata As Short
        Public ldata As Integer
    End Class
    Public Class IODBPSD_3
        Public datano, type As Short
        Public cdatas(31) As Byte
        Public idatas(31) As Short
        Public ldatas(31) As Integer
    End Class
    Public Class IODBMR_data
        Public mcr_val As Integer
        Public dec_val As Short
    End Class
    Public Class IODBMR1
        Public data1, data2, data3, data4, data5 As IODBMR_data
    End Class
    Public Class IODBMR
        Public datano_s, datano_e As Short
        Public data As IODBMR1
    End Class
    Public Class IODBPR_data
        Public mcr_val As Integer
        Public dec_val As Short
    End Class
    Public Class IODBPR1
        Public data1, data2, data3, data4, data5 As IODBPR_data
    End Class
    Public Class IODBPR
        Public datano_s, datano_e As Integer
        Public data As IODBPR1
    End Class
    Public Class ODBTOFS
        Public datano, type As Short
        Public data As Integer
    End Class
    Public Class OFS_3
        Public data(99) As Integer
    End Class
    Public Class IODBTO_1_3
        Public datano_s, datano_e, type As Short
        Public ofs As OFS_3
    End Class
    Public Class ODBTLINF
        Public use_no As Short
    End Class
    Public Class ODBSYS
        Public cnc_type() As Char
        Public axes() As Char
    End Class
    Public Class ODBPRO
        Public mdata As Integer
    End Class
    Public Class ODBEXEPRG
    End Class
    Public Class ODBPOS
    End Class
    Public Class ODBSVLOAD
    End Class
    Public Class ODBACT
    End Class
    Public Class ODBSPN
    End Class
    Public Class ODBDY2_1
    End Class
    Public Class ODBALMMSG2
    End Class
    Public Class ODBGCD
    End Class
    Public Class ODB5AXMAN
    End Class
    Public Class ODBSPEED
    End Class
#End Region

#Region "HandlePaths and paths"
    ''' <summary>
    ''' ip, port and timeout are ignored, and a handle is always given. FOCAS connects to the
    ''' controller and returns an error code when it cannot.
    ''' </summary>
    Public Shared Function cnc_allclibhndl3(ByVal ip As String, ByVal port As Integer, ByVal timeout As Integer, ByRef handle As Integer) As Short
        Return NewHandle(handle)
    End Function

    Public Shared Function cnc_allclibhndl2(ByVal node As Integer, ByRef handle As Integer) As Short
        Return NewHandle(handle)
    End Function

    Private Shared Function NewHandle(ByRef handle As Integer) As Short
        SyncLock HandlePaths
            handle = NextHandle
            NextHandle += 1
            HandlePaths(handle) = 1
        End SyncLock
        Return EW_OK
    End Function

    Public Shared Function cnc_freelibhndl(ByVal handle As Integer) As Short
        SyncLock HandlePaths
            Return If(HandlePaths.Remove(handle), EW_OK, EW_HANDLE)
        End SyncLock
    End Function

    Private Shared Function PathOf(ByVal handle As Integer, ByRef path As Short) As Boolean
        SyncLock HandlePaths
            Return HandlePaths.TryGetValue(handle, path)
        End SyncLock
    End Function

    Public Shared Function cnc_getpath(ByVal handle As Integer, ByRef path As Integer, ByRef pathCount As Integer) As Short
        Dim p As Short
        If Not PathOf(handle, p) Then Return EW_HANDLE
        path = p
        pathCount = MaxPath
        Return EW_OK
    End Function

    Public Shared Function cnc_setpath(ByVal handle As Integer, ByVal path As Integer) As Short
        Dim p As Short
        If Not PathOf(handle, p) Then Return EW_HANDLE
        If path < 1 Or path > MaxPath Then Return EW_PATH
        SyncLock HandlePaths
            HandlePaths(handle) = CShort(path)
        End SyncLock
        Return EW_OK
    End Function
#End Region

#Region "PMC"
    ' Checks the handle, area, data type and length, and returns the area's bytes, or the code
    ' that refuses the request. The length is the 8-byte header plus the bytes of the range.
    Private Shared Function PmcArea(ByVal handle As Integer, ByVal type_a As Short, ByVal type_d As Short, ByVal s As Integer, ByVal e As Integer, ByVal length As Integer, ByRef area As Byte()) As Short
        Dim p As Short
        If Not PathOf(handle, p) Then Return EW_HANDLE
        If Not ((type_a >= 0 And type_a <= 13) Or type_a = 100) Or type_d < 0 Or type_d > 2 Then Return EW_ATTRIB
        If s < 0 Or e > 9999 Or e < s Or (e - s + 1) Mod (1 << type_d) <> 0 Then Return EW_NUMBER
        If length <> 8 + e - s + 1 Then Return EW_LENGTH
        SyncLock Pmc
            If Not Pmc.TryGetValue(type_a, area) Then
                area = New Byte(9999) {}
                Pmc(type_a) = area
            End If
        End SyncLock
        Return EW_OK
    End Function

    Public Shared Function pmc_rdpmcrng(ByVal handle As Integer, ByVal type_a As Short, ByVal type_d As Short, ByVal s As Integer, ByVal e As Integer, ByVal length As Integer, ByRef buf As IODBPMC0) As Short
        Dim area As Byte() = Nothing
        Dim ret As Short = PmcArea(handle, type_a, type_d, s, e, length, area)
        If ret <> EW_OK Then Return ret
        buf.cdata = New Byte(e - s) {}
        Array.Copy(area, s, buf.cdata, 0, e - s + 1)
        Return EW_OK
    End Function

    Public Shared Function pmc_rdpmcrng(ByVal handle As Integer, ByVal type_a As Short, ByVal type_d As Short, ByVal s As Integer, ByVal e As Integer, ByVal length As Integer, ByRef buf As IODBPMC1) As Short
        Dim area As Byte() = Nothing
        Dim ret As Short = PmcArea(handle, type_a, type_d, s, e, length, area)
        If ret <> EW_OK Then Return ret
        buf.idata = New UShort((e - s + 1) \ 2 - 1) {}
        For k As Integer = 0 To buf.idata.Length - 1
            buf.idata(k) = BitConverter.ToUInt16(area, s + 2 * k)
        Next
        Return EW_OK
    End Function

    Public Shared Function pmc_rdpmcrng(ByVal handle As Integer, ByVal type_a As Short, ByVal type_d As Short, ByVal s As Integer, ByVal e As Integer, ByVal length As Integer, ByRef buf As IODBPMC2) As Short
        Dim area As Byte() = Nothing
        Dim ret As Short = PmcArea(handle, type_a, type_d, s, e, length, area)
        If ret <> EW_OK Then Return ret
        buf.ldata = New UInteger((e - s + 1) \ 4 - 1) {}
        For k As Integer = 0 To buf.ldata.Length - 1
            buf.ldata(k) = BitConverter.ToUInt32(area, s + 4 * k)
        Next
        Return EW_OK
    End Function

    Public Shared Function pmc_wrpmcrng(ByVal handle As Integer, ByVal length As Integer, ByRef buf As IODBPMC0) As Short
        Dim area As Byte() = Nothing
        Dim ret As Short = PmcArea(handle, buf.type_a, buf.type_d, buf.datano_s, buf.datano_e, length, area)
        If ret <> EW_OK Then Return ret
        Array.Copy(buf.cdata, 0, area, buf.datano_s, buf.datano_e - buf.datano_s + 1)
        Return EW_OK
    End Function

    Public Shared Function pmc_wrpmcrng(ByVal handle As Integer, ByVal length As Integer, ByRef buf As IODBPMC1) As Short
        Dim area As Byte() = Nothing
        Dim ret As Short = PmcArea(handle, buf.type_a, buf.type_d, buf.datano_s, buf.datano_e, length, area)
        If ret <> EW_OK Then Return ret
        For k As Integer = 0 To (buf.datano_e - buf.datano_s + 1) \ 2 - 1
            BitConverter.GetBytes(buf.idata(k)).CopyTo(area, buf.datano_s + 2 * k)
        Next
        Return EW_OK
    End Function

    Public Shared Function pmc_wrpmcrng(ByVal handle As Integer, ByVal length As Integer, ByRef buf As IODBPMC2) As Short
        Dim area As Byte() = Nothing
        Dim ret As Short = PmcArea(handle, buf.type_a, buf.type_d, buf.datano_s, buf.datano_e, length, area)
        If ret <> EW_OK Then Return ret
        For k As Integer = 0 To (buf.datano_e - buf.datano_s + 1) \ 4 - 1
            BitConverter.GetBytes(buf.ldata(k)).CopyTo(area, buf.datano_s + 4 * k)
        Next
        Return EW_OK
    End Function
#End Region

#Region "Macro variables"
    ' Macro variables belong to a path; a range holds at most five, of 8 bytes each after the
    ' header. A variable never written reads as 0.
    Private Shared Function MacroRange(ByVal handle As Integer, ByVal s As Integer, ByVal e As Integer, ByVal length As Integer, ByVal header As Integer, ByRef path As Short) As Short
        If Not PathOf(handle, path) Then Return EW_HANDLE
        If e < s Or e - s > 4 Then Return EW_NUMBER
        If length <> header + 8 * (e - s + 1) Then Return EW_LENGTH
        Return EW_OK
    End Function

    Public Shared Function cnc_rdmacror(ByVal handle As Integer, ByVal s As Short, ByVal e As Short, ByVal length As Integer, ByRef buf As IODBMR) As Short
        Dim path As Short
        Dim ret As Short = MacroRange(handle, s, e, length, 8, path)
        If ret <> EW_OK Then Return ret
        Dim v(4) As IODBMR_data
        SyncLock Macros
            For k As Integer = 0 To 4
                v(k) = New IODBMR_data
                Dim held As IODBMR_data = Nothing
                If s + k <= e AndAlso Macros.TryGetValue(path & ":" & (s + k), held) Then v(k) = held
            Next
        End SyncLock
        buf.data = New IODBMR1 With {.data1 = v(0), .data2 = v(1), .data3 = v(2), .data4 = v(3), .data5 = v(4)}
        Return EW_OK
    End Function

    Public Shared Function cnc_wrmacror(ByVal handle As Integer, ByVal length As Integer, ByRef buf As IODBMR) As Short
        Dim path As Short
        Dim ret As Short = MacroRange(handle, buf.datano_s, buf.datano_e, length, 8, path)
        If ret <> EW_OK Then Return ret
        Dim v As IODBMR_data() = {buf.data.data1, buf.data.data2, buf.data.data3, buf.data.data4, buf.data.data5}
        SyncLock Macros
            For k As Integer = 0 To buf.datano_e - buf.datano_s
                Macros(path & ":" & (buf.datano_s + k)) = New IODBMR_data With {.mcr_val = v(k).mcr_val, .dec_val = v(k).dec_val}
            Next
        End SyncLock
        Return EW_OK
    End Function

    Public Shared Function cnc_rdpmacror(ByVal handle As Integer, ByVal s As Integer, ByVal e As Integer, ByVal length As Integer, ByRef buf As IODBPR) As Short
        Dim path As Short
        Dim ret As Short = MacroRange(handle, s, e, length, 12, path)
        If ret <> EW_OK Then Return ret
        Dim v(4) As IODBPR_data
        SyncLock PMacros
            For k As Integer = 0 To 4
                v(k) = New IODBPR_data
                Dim held As IODBPR_data = Nothing
                If s + k <= e AndAlso PMacros.TryGetValue(path & ":" & (s + k), held) Then v(k) = held
            Next
        End SyncLock
        buf.data = New IODBPR1 With {.data1 = v(0), .data2 = v(1), .data3 = v(2), .data4 = v(3), .data5 = v(4)}
        Return EW_OK
    End Function

    Public Shared Function cnc_wrpmacror(ByVal handle As Integer, ByVal length As Integer, ByRef buf As IODBPR) As Short
        Dim path As Short
        Dim ret As Short = MacroRange(handle, buf.datano_s, buf.datano_e, length, 12, path)
        If ret <> EW_OK Then Return ret
        Dim v As IODBPR_data() = {buf.data.data1, buf.data.data2, buf.data.data3, buf.data.data4, buf.data.data5}
        SyncLock PMacros
            For k As Integer = 0 To buf.datano_e - buf.datano_s
                PMacros(path & ":" & (buf.datano_s + k)) = New IODBPR_data With {.mcr_val = v(k).mcr_val, .dec_val = v(k).dec_val}
            Next
        End SyncLock
        Return EW_OK
    End Function
#End Region

#Region "Parameters"
    ' A parameter is held per axis (0 for none). The length is a 4-byte header plus the data, and
    ' its width (1, 2 or 4 bytes for each axis) tells which data field carries the value.
    Private Shared Function Width(ByVal length As Integer, ByVal count As Integer) As Integer
        Dim w As Integer = (length - 4) \ count
        If (length - 4) Mod count <> 0 Or Not (w = 1 Or w = 2 Or w = 4) Then Return 0
        Return w
    End Function

    Private Shared Function ParamValue(ByVal number As Integer, ByVal axis As Integer) As Integer
        Dim v As Integer
        SyncLock Params
            Params.TryGetValue(number & ":" & axis, v)
        End SyncLock
        Return v
    End Function

    Private Shared Sub SetParam(ByVal number As Integer, ByVal axis As Integer, ByVal w As Integer, ByVal c As Byte, ByVal i As Short, ByVal l As Integer)
        SyncLock Params
            Params(number & ":" & axis) = If(w = 1, CInt(c), If(w = 2, CInt(i), l))
        End SyncLock
    End Sub

    ''' <summary>
    ''' Any parameter number is accepted in this stub, and the data width is taken from length
    ''' alone. In FOCAS each parameter has its own data type, and the length must match it.
    ''' </summary>
    Public Shared Function cnc_rdparam(ByVal handle As Integer, ByVal number As Short, ByVal axis As Short, ByVal length As Integer, ByRef buf As IODBPSD_1) As Short
        Dim p As Short
        If Not PathOf(handle, p) Then Return EW_HANDLE
        If axis < 0 Or axis > AxisNames.Length Then Return EW_ATTRIB
        If Width(length, 1) = 0 Then Return EW_LENGTH
        Dim v As Integer = ParamValue(number, axis)
        buf.datano = number
        buf.type = axis
        buf.cdata = CByte(v And &HFF)
        buf.idata = BitConverter.ToInt16(BitConverter.GetBytes(v), 0)
        buf.ldata = v
        Return EW_OK
    End Function

    Public Shared Function cnc_rdparam(ByVal handle As Integer, ByVal number As Short, ByVal axis As Short, ByVal length As Integer, ByRef buf As IODBPSD_3) As Short
        Dim p As Short
        If Not PathOf(handle, p) Then Return EW_HANDLE
        If axis <> -1 Then Return EW_ATTRIB
        If Width(length, AxisNames.Length) = 0 Then Return EW_LENGTH
        buf.datano = number
        buf.type = axis
        For k As Integer = 0 To AxisNames.Length - 1
            Dim v As Integer = ParamValue(number, k + 1)
            buf.cdatas(k) = CByte(v And &HFF)
            buf.idatas(k) = BitConverter.ToInt16(BitConverter.GetBytes(v), 0)
            buf.ldatas(k) = v
        Next
        Return EW_OK
    End Function

    Public Shared Function cnc_wrparam(ByVal handle As Integer, ByVal length As Integer, ByRef buf As IODBPSD_1) As Short
        Dim p As Short
        If Not PathOf(handle, p) Then Return EW_HANDLE
        If buf.type < 0 Or buf.type > AxisNames.Length Then Return EW_ATTRIB
        Dim w As Integer = Width(length, 1)
        If w = 0 Then Return EW_LENGTH
        SetParam(buf.datano, buf.type, w, buf.cdata, buf.idata, buf.ldata)
        Return EW_OK
    End Function

    Public Shared Function cnc_wrparam(ByVal handle As Integer, ByVal length As Integer, ByRef buf As IODBPSD_3) As Short
        Dim p As Short
        If Not PathOf(handle, p) Then Return EW_HANDLE
        If buf.type <> -1 Then Return EW_ATTRIB
        Dim w As Integer = Width(length, AxisNames.Length)
        If w = 0 Then Return EW_LENGTH
        For k As Integer = 0 To AxisNames.Length - 1
            SetParam(buf.datano, k + 1, w, buf.cdatas(k), buf.idatas(k), buf.ldatas(k))
        Next
        Return EW_OK
    End Function
#End Region

#Region "Tool offsets"
    ' Offsets 1 to ToolOffsets, each with types 0 to 3, held as integers in units of
    ' 10 ^ -DecimalDigits.
    Private Shared Function OffsetCheck(ByVal handle As Integer, ByVal number As Integer, ByVal type As Integer) As Short
        Dim p As Short
        If Not PathOf(handle, p) Then Return EW_HANDLE
        If number < 1 Or number > ToolOffsets Then Return EW_NUMBER
        If type < 0 Or type > 3 Then Return EW_ATTRIB
        Return EW_OK
    End Function

    ''' <summary>
    ''' use_no is fixed at 400 in this stub. FOCAS reports the number of tool offsets configured on
    ''' the controller.
    ''' </summary>
    Public Shared Function cnc_rdtofsinfo(ByVal handle As Integer, ByRef buf As ODBTLINF) As Short
        Dim p As Short
        If Not PathOf(handle, p) Then Return EW_HANDLE
        buf.use_no = ToolOffsets
        Return EW_OK
    End Function

    Public Shared Function cnc_getfigure(ByVal handle As Integer, ByVal type As Short, ByRef count As Short, ByVal decimals() As Short, ByVal units() As Short) As Short
        Dim p As Short
        If Not PathOf(handle, p) Then Return EW_HANDLE
        count = AxisNames.Length
        For k As Integer = 0 To count - 1
            decimals(k) = DecimalDigits
        Next
        Return EW_OK
    End Function

    Public Shared Function cnc_rdtofs(ByVal handle As Integer, ByVal number As Integer, ByVal type As Short, ByVal length As Integer, ByRef buf As ODBTOFS) As Short
        Dim ret As Short = OffsetCheck(handle, number, type)
        If ret <> EW_OK Then Return ret
        If length <> 8 Then Return EW_LENGTH
        buf.datano = number
        buf.type = type
        SyncLock Offsets
            Offsets.TryGetValue(number & ":" & type, buf.data)
        End SyncLock
        Return EW_OK
    End Function

    Public Shared Function cnc_wrtofs(ByVal handle As Integer, ByVal number As Integer, ByVal type As Short, ByVal length As Integer, ByVal value As Integer) As Short
        Dim ret As Short = OffsetCheck(handle, number, type)
        If ret <> EW_OK Then Return ret
        If length <> 8 Then Return EW_LENGTH
        SyncLock Offsets
            Offsets(number & ":" & type) = value
        End SyncLock
        Return EW_OK
    End Function

    Public Shared Function cnc_wrtofsr(ByVal handle As Integer, ByVal length As Integer, ByRef buf As IODBTO_1_3) As Short
        Dim ret As Short = OffsetCheck(handle, buf.datano_s, buf.type)
        If ret = EW_OK Then ret = OffsetCheck(handle, buf.datano_e, buf.type)
        If ret <> EW_OK Then Return ret
        If buf.datano_e < buf.datano_s Or buf.datano_e - buf.datano_s >= buf.ofs.data.Length Then Return EW_NUMBER
        If length <> 8 + 4 * (buf.datano_e - buf.datano_s + 1) Then Return EW_LENGTH
        SyncLock Offsets
            For n As Integer = buf.datano_s To buf.datano_e
                Offsets(n & ":" & buf.type) = buf.ofs.data(n - buf.datano_s)
            Next
        End SyncLock
        Return EW_OK
    End Function
#End Region

#Region "Identity and status"
    ''' <summary>
    ''' Only cnc_type and axes are set in this stub. FOCAS also fills the other fields of ODBSYS,
    ''' such as series and version.
    ''' </summary>
    Public Shared Function cnc_sysinfo(ByVal handle As Integer, ByRef buf As ODBSYS) As Short
        Dim p As Short
        If Not PathOf(handle, p) Then Return EW_HANDLE
        buf.cnc_type = CncType.ToCharArray()
        buf.axes = AxisNames.ToCharArray()
        Return EW_OK
    End Function

    ''' <summary>
    ''' This stub writes only the letter O and the program number. FOCAS gives the main program's
    ''' name with its full path in the controller's folders.
    ''' </summary>
    Public Shared Function cnc_pdf_rdmain(ByVal handle As Integer, ByVal name() As Char) As Short
        Dim p As Short
        If Not PathOf(handle, p) Then Return EW_HANDLE
        Dim text As Char() = ("O" & MainProgram).ToCharArray()
        Array.Copy(text, name, Math.Min(text.Length, name.Length))
        Return EW_OK
    End Function

    Public Shared Function cnc_rdprgnum(ByVal handle As Integer, ByRef buf As ODBPRO) As Short
        Dim p As Short
        If Not PathOf(handle, p) Then Return EW_HANDLE
        buf.mdata = MainProgram
        Return EW_OK
    End Function

    ' The remaining status reads fill structures whose content FANUC.vb does not read; they
    ' answer for a known handle and refuse an unknown one.
    Private Shared Function Status(ByVal handle As Integer) As Short
        Dim p As Short
        Return If(PathOf(handle, p), EW_OK, EW_HANDLE)
    End Function

    ''' <summary>
    ''' This call and the other status reads below fill nothing in buf. FOCAS fills each of these
    ''' structures with the controller's current data.
    ''' </summary>
    Public Shared Function cnc_exeprgname(ByVal handle As Integer, ByRef buf As ODBEXEPRG) As Short
        Return Status(handle)
    End Function

    Public Shared Function cnc_rdposition(ByVal handle As Integer, ByVal type As Short, ByRef count As Integer, ByRef buf As ODBPOS) As Short
        Return Status(handle)
    End Function

    Public Shared Function cnc_rdsvmeter(ByVal handle As Integer, ByRef count As Integer, ByRef buf As ODBSVLOAD) As Short
        Return Status(handle)
    End Function

    Public Shared Function cnc_actf(ByVal handle As Integer, ByRef buf As ODBACT) As Short
        Return Status(handle)
    End Function

    Public Shared Function cnc_rdspload(ByVal handle As Integer, ByVal spindle As Short, ByRef buf As ODBSPN) As Short
        Return Status(handle)
    End Function

    Public Shared Function cnc_rddynamic2(ByVal handle As Integer, ByVal axis As Short, ByVal length As Short, ByRef buf As ODBDY2_1) As Short
        Return Status(handle)
    End Function

    Public Shared Function cnc_rdalmmsg2(ByVal handle As Integer, ByVal type As Short, ByRef count As Short, ByRef buf As ODBALMMSG2) As Short
        Return Status(handle)
    End Function

    Public Shared Function cnc_rdgcode(ByVal handle As Integer, ByVal type As Short, ByVal block As Short, ByRef count As Short, ByRef buf As ODBGCD) As Short
        Return Status(handle)
    End Function

    Public Shared Function cnc_rd5axmandt(ByVal handle As Integer, ByRef buf As ODB5AXMAN) As Short
        Return Status(handle)
    End Function

    ''' <summary>
    ''' buf is replaced by an empty ODBSPEED in this stub. FOCAS fills it with the actual feed rate
    ''' and spindle speed.
    ''' </summary>
    Public Shared Function cnc_rdspeed(ByVal handle As Integer, ByVal type As Short, ByRef buf As ODBSPEED) As Short
        buf = New ODBSPEED
        Return Status(handle)
    End Function
#End Region
End Class
