' STAND-IN for the Sinumerik Operate services (Siemens.Sinumerik.Operate.Services), which exist
' only inside the machine's HMI and cannot be had here. It plays the NC's and PLC's variable store
' in memory, and the alarm list, with only the members CncLib's SIEMENS class calls, plus
' AlarmSvc.SetAlarm by which the controller side raises or clears an alarm. Written from how
' SIEMENS.vb calls it; it is not the maker's code.
Imports System.Text.RegularExpressions

Public Class DataSvcException
    Inherits Exception
    Public Sub New(ByVal message As String)
        MyBase.New(message)
    End Sub
End Class

Public Class DataSvcBusyException
    Inherits DataSvcException
    Public Sub New(ByVal message As String)
        MyBase.New(message)
    End Sub
End Class

Public Class InfrastructureException
    Inherits Exception
End Class

''' <summary>
''' One variable by its path. Value returns the same object it was given, or what a Read put there.
''' </summary>
Public Class Item
    Public ReadOnly Path As String
    Public Property Value As Object

    Public Sub New(ByVal path As String)
        Me.Path = path
    End Sub
End Class

''' <summary>
''' The variable store. PLC items: DBn.DBX/DBB/DBW/DBD, MB/MW/MD, EB/EW/ED and AB/AW/AD, with the
''' ":[n]" array suffix, and bits as DBn.DBXb.i or Mb.i, Eb.i, Ab.i; bytes, words and double words
''' read back as Byte, UInt16 and UInt32, stored high byte first as a PLC holds them. NC items are
''' the variables SIEMENS.vb reads, addressed as path[u channel, index(, count)]. A path that names
''' a count is answered with an array, even of one, and written from one. A path it cannot
''' resolve throws DataSvcException.
''' </summary>
Public Class DataSvc
    Private Shared ReadOnly PlcPath As New Regex("^(?:DB(\d+)\.DB([XBWD])|([MEA])([BWD]?))(\d+)(?:\.([0-7]))?(?::\[(\d+)\])?$", RegexOptions.IgnoreCase)
    Private Shared ReadOnly NcPath As New Regex("^(/[^\[]+)(?:\[u(\d+),(\d+)(?:,#?(\d+))?\])?$")
    Private Shared ReadOnly NcDefaults As New Dictionary(Of String, Object) From {
        {"/channel/programinfo/actblock", ""}, {"/channel/parameter/r", 0.0}, {"/nc/_n_nc_tea_acx/$mn_mm_num_tool", 0},
        {"/channel/machineaxis/toolbasedisttogo", 0.0}, {"/channel/selectedfunctions/ncfktact", ""}}
    Private Shared ReadOnly Plc As New Dictionary(Of String, Byte())
    Private Shared ReadOnly Nc As New Dictionary(Of String, Object)

    Public Sub Read(ByVal item As Item)
        Access(item, False)
    End Sub

    Public Sub Read(ByVal items As Item())
        For Each item As Item In items
            Access(item, False)
        Next
    End Sub

    Public Sub Write(ByVal item As Item)
        Access(item, True)
    End Sub

    Private Shared Sub Access(ByVal item As Item, ByVal write As Boolean)
        Dim path As String = item.Path.Replace(" ", "")
        Dim m As Match = PlcPath.Match(path)
        SyncLock Plc
            If m.Success Then
                AccessPlc(item, m, write)
            Else
                m = NcPath.Match(path)
                If Not m.Success OrElse Not NcDefaults.ContainsKey(m.Groups(1).Value.ToLowerInvariant()) Then
                    Throw New DataSvcException("Unknown item " & item.Path)
                End If
                AccessNc(item, m, write)
            End If
        End SyncLock
    End Sub

    Private Shared Function Values(ByVal item As Item, ByVal write As Boolean, ByVal count As Integer, ByVal array As Boolean, ByVal element As Func(Of Integer, Object)) As Object()
        If Not write Then
            Dim read(count - 1) As Object
            For k As Integer = 0 To count - 1
                read(k) = element(k)
            Next
            item.Value = If(array, read, read(0))
            Return Nothing
        End If
        If Not array Then Return {item.Value}
        Dim given As Object() = TryCast(item.Value, Object())
        If given Is Nothing OrElse given.Length <> count Then Throw New DataSvcException("Value does not fit " & item.Path)
        Return given
    End Function

    Private Shared Sub AccessPlc(ByVal item As Item, ByVal m As Match, ByVal write As Boolean)
        Dim area As String = If(m.Groups(1).Success, "DB" & m.Groups(1).Value, m.Groups(3).Value.ToUpperInvariant())
        Dim kind As String = If(m.Groups(1).Success, m.Groups(2).Value, m.Groups(4).Value).ToUpperInvariant()
        If kind = "" Then kind = "X"
        Dim isBit As Boolean = kind = "X"
        If isBit <> m.Groups(6).Success Then Throw New DataSvcException("Unknown item " & item.Path)
        Dim size As Integer = If(isBit Or kind = "B", 1, If(kind = "W", 2, 4))
        Dim start As Integer = CInt(m.Groups(5).Value)
        Dim count As Integer = If(m.Groups(7).Success, CInt(m.Groups(7).Value), 1)
        If count < 1 Or start + size * count > 65536 Then Throw New DataSvcException("Out of range " & item.Path)
        If Not Plc.ContainsKey(area) Then Plc(area) = New Byte(65535) {}
        Dim mem As Byte() = Plc(area)

        If isBit Then
            Dim mask As Byte = CByte(1 << CInt(m.Groups(6).Value))
            Dim given As Object() = Values(item, write, count, m.Groups(7).Success, Function(k) (mem(start + k) And mask) <> 0)
            If write Then
                For k As Integer = 0 To count - 1
                    mem(start + k) = If(CBool(given(k)), mem(start + k) Or mask, mem(start + k) And Not mask)
                Next
            End If
            Return
        End If

        Dim written As Object() = Values(item, write, count, m.Groups(7).Success,
            Function(k)
                Dim v As UInteger = 0
                For b As Integer = 0 To size - 1
                    v = (v << 8) Or mem(start + k * size + b)
                Next
                Return If(size = 1, CObj(CByte(v)), If(size = 2, CObj(CUShort(v)), CObj(v)))
            End Function)
        If write Then
            For k As Integer = 0 To count - 1
                Dim v As Long = CLng(written(k))
                For b As Integer = size - 1 To 0 Step -1
                    mem(start + k * size + b) = CByte(v And &HFF)
                    v >>= 8
                Next
            Next
        End If
    End Sub

    Private Shared Sub AccessNc(ByVal item As Item, ByVal m As Match, ByVal write As Boolean)
        Dim name As String = m.Groups(1).Value.ToLowerInvariant()
        Dim unit As String = If(m.Groups(2).Success, m.Groups(2).Value, "0")
        Dim first As Integer = If(m.Groups(3).Success, CInt(m.Groups(3).Value), 0)
        Dim count As Integer = If(m.Groups(4).Success, CInt(m.Groups(4).Value), 1)
        If count < 1 Then Throw New DataSvcException("Out of range " & item.Path)
        Dim [default] As Object = NcDefaults(name)
        Dim key As Func(Of Integer, String) = Function(k) name & "|" & unit & "|" & (first + k)
        Dim written As Object() = Values(item, write, count, m.Groups(4).Success, Function(k) If(Nc.ContainsKey(key(k)), Nc(key(k)), [default]))
        If write Then
            For k As Integer = 0 To count - 1
                Nc(key(k)) = Convert.ChangeType(written(k), [default].GetType())
            Next
        End If
    End Sub
End Class

Public Class DrivesSvc
End Class

Public Class Alarm
    Public Property Id As Integer
    Public Property Text As String
End Class

Public Delegate Sub AlarmListCallback(ByVal guid As Guid, ByVal alarms As Alarm())

''' <summary>
''' Calls each subscriber, with its Guid and the whole current list, whenever the alarm list
''' changes. Changes come only from SetAlarm, so no call can arrive before Subscribe has returned.
''' </summary>
Public Class AlarmSvc
    Private Shared ReadOnly Active As New List(Of Alarm)
    Private Shared ReadOnly Subscribers As New Dictionary(Of Guid, AlarmListCallback)

    Public Sub New(ByVal language As String)
    End Sub

    Public Function Subscribe(ByVal callback As AlarmListCallback) As Guid
        Dim id As Guid = Guid.NewGuid()
        SyncLock Subscribers
            Subscribers(id) = callback
        End SyncLock
        Return id
    End Function

    ' Controller side: raises the alarm with this id and text, or clears it.
    Public Shared Sub SetAlarm(ByVal id As Integer, ByVal text As String, ByVal raised As Boolean)
        Dim list As Alarm()
        Dim targets As KeyValuePair(Of Guid, AlarmListCallback)()
        SyncLock Subscribers
            Dim count As Integer = Active.RemoveAll(Function(a) a.Id = id)
            If raised Then Active.Add(New Alarm With {.Id = id, .Text = text})
            If count = 0 And Not raised Then Return
            list = Active.ToArray()
            targets = Subscribers.ToArray()
        End SyncLock
        For Each target As KeyValuePair(Of Guid, AlarmListCallback) In targets
            target.Value.Invoke(target.Key, list)
        Next
    End Sub
End Class
