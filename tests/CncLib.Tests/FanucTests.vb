Imports CncLib.CNC
Imports CncLib.Config
Imports Xunit
Imports MemType = CncLib.CNC.FANUC.MemType

''' <summary>
''' FANUC as Runtime.CreateNC creates it, over the Focas1 stand-in, with settings and options
''' loaded from a test INI (ElsManager mapping, metric tool table).
''' </summary>
Public Class FanucTests
    Implements IDisposable

    Private ReadOnly nc As FANUC

    ''' <summary>
    ''' xUnit builds a new instance for each test, so every test starts from a freshly connected
    ''' controller with one path and CncType "31", which also makes Is30Series true.
    ''' </summary>
    Public Sub New()
        Focas1.CncType = "31"
        Focas1.MaxPath = 1
        nc = Connected()
    End Sub

    ''' <summary>
    ''' Settings are loaded first, the controller is then created through Runtime.CreateNC, options
    ''' are read from the same folder, and only then is Connect called on the object held in
    ''' Runtime.NC.
    ''' </summary>
    Private Shared Function Connected() As FANUC
        ' SettingsTests shows that TYPE=1 selects NcType.FANUC and MEMORYMAPPING=1 selects the
        ' ElsManager layout; TOOLTABLE_INCH=0 makes the tool table metric, which the tool offset
        ' test depends on.
        Dim dir As String = TestIni.LoadSettings("[NC]", "TYPE=1", "MEMORYMAPPING=1", "[OPTIONS]", "TOOLTABLE_INCH=0")
        Runtime.CreateNC(CNC.CNC.NcType.FANUC, "127.0.0.1", "8193")
        Options.CreateOptions(dir)
        Dim fanuc As FANUC = CType(Runtime.NC, FANUC)
        fanuc.Connect()
        Return fanuc
    End Function

    ''' <summary>
    ''' Focas1.CncType and MaxPath are shared, and some tests change them (MaxPath=2, CncType="16"),
    ''' so they are put back here even when an assert has failed; tests never overlap because
    ''' parallel runs are off.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        nc.Disconnect()
        Focas1.CncType = "31"
        Focas1.MaxPath = 1
    End Sub

    <Fact>
    Public Sub ConnectsOverEthernetAndHssbAndDisconnects()
        Assert.True(nc.Connected)
        Assert.True(nc.Is30Series)
        nc.Disconnect()
        Assert.False(nc.Connected)

        ' An HSSB controller can be built and connected directly, without Runtime.CreateNC or an
        ' address.
        Dim hssb As New FANUC(FANUC.ConnectionType.Hssb)
        hssb.Connect()
        Assert.True(hssb.Connected)
        hssb.Disconnect()
        Assert.False(hssb.Connected)
    End Sub

    <Fact>
    Public Sub EachPathHasItsOwnHandleAndTheActivePathComesFromTheGSignals()
        ' MaxPath has to be raised before Connected runs, because the controller learns its path
        ' count while it is created or connected.
        Focas1.MaxPath = 2
        Dim twoPaths As FANUC = Connected()
        Try
            ' The value 1.25 goes into #500 of path 1, which is still active because G63.0 is
            ' clear.
            twoPaths.F_RW_Macro_Double(True, 500, 1.25)
            ' Setting G63 bit 0 makes path 2 the active one, and later macro calls then use path
            ' 2's own handle.
            twoPaths.F_RW_Boolean(True, MemType.G, 63, 0, True)
            Assert.Equal(2, twoPaths.GetActivePath())
            twoPaths.F_RW_Macro_Double(True, 500, 2.5)

            Dim value As Double
            twoPaths.F_RW_Macro_Double(False, 500, value)
            Assert.Equal(2.5, value)
            ' After the bit is cleared, reads use path 1 again, and its #500 still holds the 1.25
            ' written before the switch; this shows the two paths keep separate variables.
            twoPaths.F_RW_Boolean(True, MemType.G, 63, 0, False)
            twoPaths.F_RW_Macro_Double(False, 500, value)
            Assert.Equal(1.25, value)
        Finally
            ' The G bit is cleared again even if an assert has failed, so no later test starts on
            ' path 2.
            twoPaths.F_RW_Boolean(True, MemType.G, 63, 0, False)
            twoPaths.Disconnect()
        End Try
    End Sub

    <Fact>
    Public Sub StaticDataOfTheElsManagerLayoutTakesMagazinesNineAndUpFromD6780()
        ' In the ElsManager layout, D4018 holds the serial number and D4032 the head count.
        ' D4036=13 is the magazine count: D4038 supplies the first eight as words, and the
        ' remaining 13−8=5 come one byte each from D6780.
        nc.F_RW_Word(True, MemType.D, 4018, CUShort(4711))
        nc.F_RW_Word(True, MemType.D, 4032, CUShort(2))
        nc.F_RW_Word(True, MemType.D, 4036, CUShort(13))
        nc.F_RW_Word(True, MemType.D, 4038, New UShort() {1, 2, 1, 2, 1, 2, 1, 2})
        ' Only the first five bytes are used, because the count at D4036 is 13; the trailing zeros
        ' are not taken as magazines.
        nc.F_RW_Byte(True, MemType.D, 6780, New Byte() {9, 10, 11, 12, 13, 0, 0, 0, 0, 0, 0, 0})
        nc.F_RW_DWord(True, MemType.D, 8819, CUInt(3))
        nc.F_RW_Byte(True, MemType.D, 6792, CByte(40))

        nc.GetStaticData()

        Assert.Equal(4711, nc.Matricola)
        Assert.Equal(2, nc.Teste)
        Assert.Equal(New Integer() {1, 2, 1, 2, 1, 2, 1, 2, 9, 10, 11, 12, 13}, nc.ManineMagazzino)
        Assert.Equal(3, nc.MagazziniConAttrezzaggioAutomatico)
        ' Nothing in this test writes MaxIdUtensile; the assert only records the value
        ' GetStaticData produces.
        Assert.Equal(400, nc.MaxIdUtensile)
        Assert.Equal(40, nc.ZoomSpeed)
    End Sub

    <Fact>
    Public Sub StaticDataOfTheOtherLayoutsTakesOneByteAMagazineFromD3040()
        ' The mapping is changed after the controller has connected, so GetStaticData must read
        ' Settings.h at the time of the call.
        Settings.h.MemoryMapping = Settings.MemoryMapping.ToolTable
        nc.F_RW_Word(True, MemType.D, 4036, CUShort(3))
        nc.F_RW_Byte(True, MemType.D, 3040, New Byte() {7, 8, 9})
        ' A zero in D3330 still gives a ZoomSpeed of 1, as the last assert shows.
        nc.F_RW_Byte(True, MemType.D, 3330, CByte(0))

        nc.GetStaticData()

        Assert.Equal(New Integer() {7, 8, 9}, nc.ManineMagazzino)
        Assert.Equal(1, nc.ZoomSpeed)
    End Sub

    <Fact>
    Public Sub PmcMemoryOfEachWidthReadsBackWhatWasWritten()
        ' 65 is &H41. Setting bit 5 gives &H61 = 97, and bit 0 stays set from the original 65.
        nc.F_RW_Byte(True, MemType.D, 200, CByte(65))
        nc.F_RW_Boolean(True, MemType.D, 200, 5, True)
        Dim b As Byte, bit As Boolean
        nc.F_RW_Byte(False, MemType.D, 200, b)
        nc.F_RW_Boolean(False, MemType.D, 200, 0, bit)
        Assert.Equal(97, b)
        Assert.True(bit)

        Dim bytes(9) As Byte
        nc.F_RW_Byte(True, MemType.R, 300, New Byte() {1, 2, 3, 4, 5, 6, 7, 8, 9, 10})
        nc.F_RW_Byte(False, MemType.R, 300, bytes)
        Assert.Equal(New Byte() {1, 2, 3, 4, 5, 6, 7, 8, 9, 10}, bytes)

        Dim word As UShort, sh As Short, dw As UInteger, int As Integer
        nc.F_RW_Word(True, MemType.D, 400, CUShort(65000))
        nc.F_RW_Word(False, MemType.D, 400, word)
        nc.F_RW_Short(True, MemType.D, 402, CShort(-2))
        nc.F_RW_Short(False, MemType.D, 402, sh)
        nc.F_RW_DWord(True, MemType.D, 404, CUInt(4000000000UI))
        nc.F_RW_DWord(False, MemType.D, 404, dw)
        nc.F_RW_Integer(True, MemType.D, 408, -70000)
        nc.F_RW_Integer(False, MemType.D, 408, int)
        Assert.Equal(65000US, word)
        Assert.Equal(-2S, sh)
        Assert.Equal(4000000000UI, dw)
        Assert.Equal(-70000, int)
        ' The short −2 is &HFFFE. Reading the single byte at D402 gives &HFE, so the low byte is
        ' stored at the lower address.
        nc.F_RW_Byte(False, MemType.D, 402, b)
        Assert.Equal(&HFE, b)
    End Sub

    <Fact>
    Public Sub ToolOffsetsAreConvertedFromInchAndCleared()
        ' Bit 2 of parameter 0 says the offsets are held in inch; the options say the tool table
        ' is metric, so values go through 25.4.
        nc.F_RW_Param_Integer(True, 0, 1, CObj(CByte(4)))
        ' With a metric table and inch offsets, the value is stored in thousandths of an inch,
        ' rounded. For example, 1.5/25.4 = 0.059055 becomes 59, and 2.0/25.4 = 0.07874 becomes 79.
        ' Reading back gives 59×25.4/1000 ≈ 1.4986, so the comparisons allow only six decimals.
        nc.F_RW_ToolOffset(True, 7, 1.5, 2.0, 0.0, 100.0)
        Dim rw, rg, lw, lg As Double
        nc.F_RW_ToolOffset(False, 7, rw, rg, lw, lg)
        Assert.Equal(59 * 25.4 / 1000, rw, 6)
        Assert.Equal(79 * 25.4 / 1000, rg, 6)
        Assert.Equal(3937 * 25.4 / 1000, lg, 6)

        nc.GetStaticData()
        ' Clearing is checked on offset 7. Both the wear value and the geometry value come back as
        ' 0.0.
        nc.F_Clear_ToolOffsets()
        nc.F_RW_ToolOffset(False, 7, rw, rg, lw, lg)
        Assert.Equal(0.0, rw)
        Assert.Equal(0.0, lg)
        ' Parameter 0 is put back to 0 so later tests see metric offsets.
        nc.F_RW_Param_Integer(True, 0, 1, CObj(CByte(0)))
    End Sub

    <Fact>
    Public Sub ParametersAreWrittenAndReadSingleAndPerAxis()
        nc.F_RW_Param_Integer(True, 1420, 3, CObj(123456))
        Dim one As Object = Nothing
        ' The value comes back boxed. Assert.Equal on Object values also compares the boxed type,
        ' so this call must return an Integer, and the calls with 2 must return Shorts.
        nc.F_RW_Param_Integer(False, 1420, 3, one)
        Assert.Equal(123456, one)

        ' Axis −1 writes and reads all three axes of parameter 1320 with one array.
        nc.F_RW_Param_Integer(True, -1, 1320, 2, New Object() {10S, -20S, 30S})
        Dim axes(2) As Object
        nc.F_RW_Param_Integer(False, -1, 1320, 2, axes)
        Assert.Equal(New Object() {10S, -20S, 30S}, axes)

        nc.F_RW_Param_Integer(True, 2, 1825, 3, New Object() {424242})
        Dim onAxis(0) As Object, noAxis(0) As Object
        nc.F_RW_Param_Integer(False, 2, 1825, 3, onAxis)
        ' Writing axis 2 of 1825 leaves axis 0 unchanged, so reading axis 0 gives 0.
        nc.F_RW_Param_Integer(False, 0, 1825, 3, noAxis)
        Assert.Equal(424242, onAxis(0))
        Assert.Equal(0, noAxis(0))
    End Sub

    <Fact>
    Public Sub MacroAndPCodeMacroVariablesReadBackInBlocksOfFive()
        ' The seven shorts and three doubles are on either side of a block of five, so both a
        ' split read and a short read are exercised. #100–#106 and #120–#122 do not overlap.
        Dim shorts As Short() = {1, -2, 3, 4, 5, 6, 7}
        nc.F_RW_Macro_Short(True, 100, shorts)
        Dim back(6) As Short
        nc.F_RW_Macro_Short(False, 100, back)
        Assert.Equal(shorts, back)

        Dim doubles As Double() = {7.5, -123.456, 99999.5}
        nc.F_RW_Macro_Double(True, 120, doubles)
        Dim dback(2) As Double
        nc.F_RW_Macro_Double(False, 120, dback)
        Assert.Equal(doubles, dback)

        nc.F_RW_PCodeMacro_Short(True, 10000, shorts)
        Dim pback(6) As Short
        nc.F_RW_PCodeMacro_Short(False, 10000, pback)
        Assert.Equal(shorts, pback)
    End Sub

    <Fact>
    Public Sub TheMainProgramIsReadOnEachSeriesBranch()
        Focas1.MainProgram = 1234
        ' On the 30-series branch the name comes back in a buffer padded with Chr(0), so the
        ' trailing NULs are trimmed. The 16-series assert takes the array exactly as returned.
        Assert.Equal("O1234", New String(nc.getPrgNameMain()).TrimEnd(Chr(0)))

        ' The controller is created again after CncType changes, so that Connect sees the 16
        ' series; Dispose later sets the type back to "31".
        Focas1.CncType = "16"
        Dim series16 As FANUC = Connected()
        Try
            Assert.True(series16.Is16Series)
            Assert.Equal("O1234", New String(series16.getPrgNameMain()))
        Finally
            series16.Disconnect()
        End Try
    End Sub

    <Fact>
    Public Sub TheLicenceIsKeptInPmcMemory()
        Licence.AssertKept(nc)
    End Sub

    <Fact>
    Public Sub AControllerThatCannotBeCreatedLeavesNoneBehind()
        ' "no port" is not a valid port, so CreateNC throws. The constructor had already set
        ' Runtime.NC, so the Null assert shows that a failed create also drops the earlier
        ' controller.
        Assert.Throws(Of NcException)(Sub() Runtime.CreateNC(CNC.CNC.NcType.FANUC, "127.0.0.1", "no port"))
        Assert.Null(Runtime.NC)
    End Sub

    <Fact>
    Public Sub ARefusedCallComesBackAsAnNcException()
        Dim b As Byte
        ' MemType 50 is not a defined area, and the refused call is raised as NcException instead
        ' of being returned as a code. F_CheckRetError_Cnc returns True for −8, and after
        ' Disconnect every call throws.
        Assert.Throws(Of NcException)(Function() nc.F_RW_Byte(False, CType(50, MemType), 0, b))
        Assert.True(nc.F_CheckRetError_Cnc(-8, "test"))
        nc.Disconnect()
        Assert.Throws(Of NcException)(Function() nc.F_RW_Byte(False, MemType.D, 0, b))
    End Sub
End Class
