Imports CncLib.CNC
Imports CncLib.Config
Imports Siemens.Sinumerik.Operate.Services
Imports Xunit

''' <summary>
''' SIEMENS as Runtime.CreateNC creates it, over the Operate services stand-in. The controller side
''' sets NC variables through the stand-in's DataSvc and raises alarms through AlarmSvc.SetAlarm.
''' </summary>
Public Class SiemensTests
    ''' <summary>
    ''' Fetched from Runtime.NC after CreateNC, so each test exercises the instance the factory
    ''' built for the loaded settings.
    ''' </summary>
    Private ReadOnly nc As CncLib.CNC.SIEMENS
    ''' <summary>
    ''' Stands for the controller side: values written through this DataSvc are what nc reads as NC
    ''' variables.
    ''' </summary>
    Private ReadOnly controller As New DataSvc

    Public Sub New()
        ' Settings must be loaded before CreateNC, which reads Settings.h.TypeNC; TYPE=3 is the
        ' value that yields the SIEMENS type checked in the first test.
        TestIni.LoadSettings("[NC]", "TYPE=3")
        Runtime.CreateNC(Settings.h.TypeNC, "", "")
        nc = CType(Runtime.NC, CncLib.CNC.SIEMENS)
        nc.Connect()
    End Sub

    ''' <summary>
    ''' Used for NC variables only; PLC data blocks are written through the S_RW_* methods of nc
    ''' itself.
    ''' </summary>
    Private Sub SetNc(ByVal path As String, ByVal value As Object)
        controller.Write(New Item(path) With {.Value = value})
    End Sub

    <Fact>
    Public Sub CreatedByCreateNCConnectsAndDisconnects()
        Assert.Equal(CNC.CNC.NcType.SIEMENS, nc.Type)
        Assert.True(nc.Connected)
        nc.Disconnect()
        Assert.False(nc.Connected)
    End Sub

    <Fact>
    Public Sub StaticDataComesFromThePlcAndTheNc()
        ' GetStaticData mixes PLC and NC sources: the word at DB255 offset 0 becomes Matricola,
        ' offset 8 Teste, the bytes at DB254 offset 40 ManineMagazzino, DB254 offset 390
        ' ZoomSpeed, and $MN_MM_NUM_TOOL MaxUtensiliGestibili.
        nc.S_RW_Word(True, 255, 0, New UShort() {4711})
        nc.S_RW_Word(True, 255, 8, New UShort() {2})
        nc.S_RW_Word(True, 255, 12, New UShort() {3})
        nc.S_RW_Byte(True, 254, 40, New Byte() {5, 6, 7})
        nc.S_RW_Byte(True, 253, 19, New Byte() {1, 2, 3})
        nc.S_RW_Byte(True, 254, 390, New Byte() {80})
        SetNc("/NC/_N_NC_TEA_ACX/$MN_MM_NUM_TOOL", 250)

        nc.GetStaticData()

        Assert.Equal(4711, nc.Matricola)
        Assert.Equal(2, nc.Teste)
        Assert.Equal(New Integer() {5, 6, 7}, nc.ManineMagazzino)
        ' The bytes 1, 2, 3 from DB253 offset 19 come back packed low byte first: 1 + 2·256 +
        ' 3·65536 = &H30201.
        Assert.Equal(&H30201, nc.MagazziniConAttrezzaggioAutomatico)
        Assert.Equal(250, nc.MaxUtensiliGestibili)
        Assert.Equal(80, nc.ZoomSpeed)
    End Sub

    <Fact>
    Public Sub PlcMemoryOfEachWidthAndRParametersReadBackWhatWasWritten()
        Dim bit As Boolean
        ' The string form and the numeric form (10, 5, 3) address the same bit, so writing with
        ' one and reading with the other checks that both resolve alike.
        Assert.True(nc.S_RW_Boolean(True, "DB10.DBX5.3", True))
        nc.S_RW_Boolean(False, 10, 5, 3, bit)
        Assert.True(bit)
        ' Block -1 is the area read back as "M20.6"; bits 6 and 0 are set, then bit 0 cleared,
        ' leaving byte 20 at &H40.
        nc.S_RW_Boolean(True, -1, 20, 6, True)
        nc.S_RW_Boolean(True, -1, 20, 0, True)
        nc.S_RW_Boolean(True, -1, 20, 0, False)
        nc.S_RW_Boolean(False, "M20.6", bit)
        Assert.True(bit)

        Dim b(0) As Byte, w(0) As UShort, sh(0) As Short, shs(1) As Short, dw(0) As UInteger, int(0) As Integer, real(1) As Single
        nc.S_RW_Byte(False, -1, 20, b)
        Assert.Equal(&H40, b(0))
        ' -2 and 65534 share the bit pattern &HFFFE, so reading one location at both widths shows
        ' the bytes are reinterpreted, not converted.
        nc.S_RW_Short(True, 11, 0, New Short() {-2})
        nc.S_RW_Short(False, 11, 0, sh)
        nc.S_RW_Word(False, 11, 0, w)
        Assert.Equal(-2S, sh(0))
        Assert.Equal(65534US, w(0))
        nc.S_RW_Short(True, -3, 30, New Short() {-3, 4})
        nc.S_RW_Short(False, -3, 30, shs)
        Assert.Equal(New Short() {-3, 4}, shs)
        ' 4000000000 exceeds Integer.MaxValue, so this confirms DWord keeps the full unsigned
        ' range.
        nc.S_RW_DWord(True, -4, 40, New UInteger() {4000000000UI})
        nc.S_RW_DWord(False, -4, 40, dw)
        Assert.Equal(4000000000UI, dw(0))
        nc.S_RW_Integer(True, 11, 10, New Integer() {-70000})
        nc.S_RW_Integer(False, 11, 10, int)
        Assert.Equal(-70000, int(0))
        nc.S_RW_Real(True, 11, 20, New Single() {1.5F, -0.25F})
        nc.S_RW_Real(False, 11, 20, real)
        Assert.Equal(New Single() {1.5F, -0.25F}, real)

        Dim r As Double
        ' Reading R7 without the trailing 2 gives 0.0, so that argument selects storage separate
        ' from the default.
        nc.S_RW_R_LReal(True, 7, 12.75, 2)
        nc.S_RW_R_LReal(False, 7, r, 2)
        Assert.Equal(12.75, r)
        nc.S_RW_R_LReal(False, 7, r)
        Assert.Equal(0.0, r)
    End Sub

    <Fact>
    Public Sub ActiveLineAxisPositionsToolDataAndGCodes()
        ' Unit 1 in the path is what S_GetActiveLineProgram reads for index 0.
        SetNc("/Channel/ProgramInfo/actBlock[u1,1]", "N20 G1 X5")
        Dim line As String = Nothing
        nc.S_GetActiveLineProgram(0, line)
        Assert.Equal("N20 G1 X5", line)

        ' Axis i takes element i of each source: Single positions from DB241, word speeds at DB254
        ' offset 140, byte loads at offset 180, targets from toolBaseDistToGo; 20 entries come
        ' back regardless.
        nc.S_RW_Real(True, 241, 0, New Single() {10.5F, -3.0F})
        nc.S_RW_Word(True, 254, 140, New UShort() {100, 200})
        nc.S_RW_Byte(True, 254, 180, New Byte() {30, 40})
        SetNc("/Channel/MachineAxis/toolBaseDistToGo[u1,1,2]", New Object() {0.5, 1.5})
        Dim axes As CncLib.CNC.SIEMENS.AxData() = nc.getAllAxisPos()
        Assert.Equal(20, axes.Length)
        Assert.Equal({10.5F, 0.5F, 100.0F, 30.0F}, {axes(0).PosAct, axes(0).PosTgt, axes(0).Speed, axes(0).Load})
        Assert.Equal({-3.0F, 1.5F, 200.0F, 40.0F}, {axes(1).PosAct, axes(1).PosTgt, axes(1).Speed, axes(1).Load})

        nc.S_RW_Word(True, 254, 280, New UShort() {11, 12})
        nc.S_RW_Word(True, 253, 2500, New UShort() {21, 22, 23})
        nc.S_RW_DWord(True, 253, 4300, New UInteger() {0, 0, 90000})
        ' The second argument bounds elencoUtMem and the first tabUt_UT; calling with (2, 1)
        ' returns one memory entry.
        Dim tools As CncLib.CNC.SIEMENS.UtData = nc.getAllUtData(3, 2)
        Assert.Equal(New UShort() {11, 12}, tools.elencoUtMem)
        Assert.Equal(New UShort() {21, 22, 23}, tools.tabUt_UT)
        Assert.Equal(90000UI, tools.tabVitaRes(2))
        Assert.Equal(New UShort() {11}, nc.getAllUtData(2, 1).elencoUtMem)

        ' Unit 2 is filled into row 1 by getPathGCodeMod(2, ...); row 0 stays as empty strings.
        SetNc("/Channel/SelectedFunctions/ncFktAct[u2,1,#2]", New Object() {"G0", "G17"})
        Dim gcodes(1, 63) As String
        nc.getPathGCodeMod(2, gcodes)
        Assert.Equal("G0", gcodes(1, 0))
        Assert.Equal("G17", gcodes(1, 1))
        Assert.Equal("", gcodes(0, 0))
    End Sub

    <Fact>
    Public Sub AnAlarmRaisedOnTheControllerReachesGetCncAlarm()
        ' With nothing ever raised the result is Nothing, but after raising and clearing it is an
        ' empty collection.
        Assert.Null(nc.getCncAlarm())
        AlarmSvc.SetAlarm(700001, "Door open", True)
        Try
            Dim alarm As Alarm = Assert.Single(nc.getCncAlarm())
            Assert.Equal(700001, alarm.Id)
            Assert.Equal("Door open", alarm.Text)
        Finally
            ' Cleared in Finally so a failed assert does not leave the alarm active for other
            ' tests.
            AlarmSvc.SetAlarm(700001, Nothing, False)
        End Try
        Assert.Empty(nc.getCncAlarm())
    End Sub

    <Fact>
    Public Sub TheLicenceIsKeptInTheDataBlock()
        Licence.AssertKept(nc)
    End Sub

    <Fact>
    Public Sub AnUnresolvablePathIsRefused()
        Dim bit As Boolean
        ' Bit 9, offset 65535 for a word and offset 65536 all fail to resolve, and the calls
        ' return False.
        Assert.False(nc.S_RW_Boolean(False, "DB10.DBX5.9", bit))
        Assert.False(nc.S_RW_Word(True, 10, 65535, New UShort() {1}))
        Assert.False(nc.S_RW_Boolean(True, -1, 65536, 0, True))
    End Sub
End Class
