Imports CncLib.CNC
Imports CncLib.Config
Imports CncLib.CNC.OSAI
Imports CndexLinkDotNet
Imports Xunit

''' <summary>
''' OSAI as Runtime.CreateNC creates it for NcType.OSAI_CNDEX, over the CndexLinkDotNet stand-in.
''' </summary>
Public Class OsaiTests
    Implements IDisposable

    ''' <summary>
    ''' The controller is created by the constructor with the ElsManager mapping and disconnected by
    ''' Dispose.
    ''' </summary>
    Private ReadOnly nc As OSAI

    Public Sub New()
        ' The values used are mapping 1 (ElsManager), with the serial number published in MW3187.
        nc = Connected(1, 3187)
    End Sub

    ''' <summary>
    ''' Loads the settings with the given memory mapping, lets the controller's PLC publish the
    ''' serial number in the word Connect waits for, and connects.
    ''' </summary>
    Private Shared Function Connected(ByVal mapping As Integer, ByVal serialWord As Integer) As OSAI
        TestIni.LoadSettings("[NC]", "TYPE=4", "MEMORYMAPPING=" & mapping)
        Dim plc As New Cndex
        Dim session As Short, errClass, errNum As Integer
        plc.OpenSession_C("127.0.0.1", session, errClass, errNum)
        plc.WriteVarWord_C(session, MemTypeWord.MW_CODE, 0, serialWord, 1, New Short() {4711}, errClass, errNum)
        plc.CloseSession_C(session, errClass, errNum)

        Runtime.CreateNC(CNC.CNC.NcType.OSAI_CNDEX, "127.0.0.1", "")
        Dim osai As OSAI = CType(Runtime.NC, OSAI)
        osai.Connect()
        Return osai
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The first test disconnects nc itself, so Dispose disconnects only while still connected.
        If nc.Connected Then nc.Disconnect()
    End Sub

    <Fact>
    Public Sub ConnectsOnceTheSerialNumberIsPublishedAndDisconnects()
        Assert.True(nc.Connected)
        Assert.Equal(CNC.CNC.NcType.OSAI_CNDEX, nc.Type)
        Assert.EndsWith("RemoteName: 127.0.0.1", nc.Descrizione)
        nc.Disconnect()
        Assert.False(nc.Connected)

        ' A controller built directly with New OSAI() connects as well; the serial word written by
        ' the constructor is still in memory.
        Dim direct As New OSAI()
        direct.Connect()
        Assert.True(direct.Connected)
        direct.Disconnect()
    End Sub

    <Fact>
    Public Sub StaticDataOfTheElsManagerMapping()
        ' The 2 at MW3161 becomes Teste, and the 10 at MW3163 is the magazine count. MW3164–3171
        ' hold the first eight magazines, and the remaining 10−8=2 come from MW3188, just after
        ' the serial word at 3187.
        nc.O_RW_Short(True, MemTypeWord.MW_CODE, 3161, New Short() {2, 0, 10})
        nc.O_RW_Short(True, MemTypeWord.MW_CODE, 3164, New Short() {1, 2, 1, 2, 1, 2, 1, 2})
        nc.O_RW_Short(True, MemTypeWord.MW_CODE, 3188, New Short() {9, 10})
        nc.O_RW_Short(True, MemTypeWord.MW_CODE, 3921, New Short() {75})

        nc.GetStaticData()

        Assert.Equal(4711, nc.Matricola)
        Assert.Equal(2, nc.Teste)
        Assert.Equal(New Integer() {1, 2, 1, 2, 1, 2, 1, 2, 9, 10}, nc.ManineMagazzino)
        Assert.Equal(75, nc.ZoomSpeed)
    End Sub

    <Fact>
    Public Sub StaticDataOfTheToolTableMappingTakesTwoMagazinesAWord()
        ' This uses the tool-table mapping (3), with the serial word at MW3403.
        Dim toolTable As OSAI = Connected(3, 3403)
        Try
            toolTable.O_RW_Short(True, MemTypeWord.MW_CODE, 3405, New Short() {1, 0, 3})
            ' Magazines are packed two to a word from MW5520. The count of 3 at MW3407 takes 4, 5
            ' and 6 and leaves out the fourth byte.
            toolTable.O_RW_Byte(True, MemTypeWord.MW_CODE, 5520, 0, New Byte() {4, 5, 6, 7})
            toolTable.O_RW_Short(True, MemTypeWord.MW_CODE, 3425, New Short() {150})

            toolTable.GetStaticData()

            Assert.Equal(4711, toolTable.Matricola)
            Assert.Equal(New Integer() {4, 5, 6}, toolTable.ManineMagazzino)
            ' ZoomSpeed comes back 1 even though 150 is written at MW3425.
            Assert.Equal(1, toolTable.ZoomSpeed)
        Finally
            toolTable.Disconnect()
        End Try
    End Sub

    <Fact>
    Public Sub MemoryOfEachKindReadsBackWhatWasWritten()
        nc.O_RW_Short(True, MemTypeWord.MW_CODE, 100, New Short() {5})
        ' 5 with bit 15 set is &H8005. Bit 2 stays set from the 5 (binary 101). As a Short, &H8005
        ' is 32773−65536 = −32763.
        nc.O_RW_Boolean(True, MemTypeWord.MW_CODE, 100, 15, True)
        Dim bit As Boolean
        nc.O_RW_Boolean(False, MemTypeWord.MW_CODE, 100, 2, bit)
        Assert.True(bit)

        ' The byte index 1 counts from the start of MW110, so reading four bytes from index 0
        ' gives 0, &HAA, &HBB, 0.
        nc.O_RW_Byte(True, MemTypeWord.MW_CODE, 110, 1, New Byte() {&HAA, &HBB})
        Dim bytes(3) As Byte
        nc.O_RW_Byte(False, MemTypeWord.MW_CODE, 110, 0, bytes)
        Assert.Equal(New Byte() {0, &HAA, &HBB, 0}, bytes)

        Dim words(0) As UShort, shorts(0) As Short, dwords(0) As UInteger, ints(0) As Integer
        nc.O_RW_Word(False, MemTypeWord.MW_CODE, 100, words)
        Assert.Equal(&H8005US, words(0))
        nc.O_RW_Short(False, MemTypeWord.MW_CODE, 100, shorts)
        Assert.Equal(-32763S, shorts(0))
        nc.O_RW_DWord(True, MemTypeWord.GW_CODE, 200, New UInteger() {&H12345678UI})
        nc.O_RW_DWord(False, MemTypeWord.GW_CODE, 200, dwords)
        ' Reading the same GW200 address as a word gives &H5678, so the low word of a double word
        ' is at the lower address.
        nc.O_RW_Word(False, MemTypeWord.GW_CODE, 200, words)
        Assert.Equal(&H12345678UI, dwords(0))
        Assert.Equal(&H5678US, words(0))
        nc.O_RW_Integer(True, MemTypeWord.GW_CODE, 210, New Integer() {-70000})
        nc.O_RW_Integer(False, MemTypeWord.GW_CODE, 210, ints)
        Assert.Equal(-70000, ints(0))

        Dim doubles(1) As Double, text As String = Nothing
        nc.O_RW_Double(True, MemTypeDouble.MD_CODE, 1000, New Double() {1.5, -2.25})
        nc.O_RW_Double(False, MemTypeDouble.MD_CODE, 1000, doubles)
        Assert.Equal(New Double() {1.5, -2.25}, doubles)
        ' The length 5 cuts "TOOL-12" to its first five characters, on the write as well as the
        ' read.
        nc.O_RW_Text(True, MemTypeText.A_CODE, 3, 5, "TOOL-12")
        nc.O_RW_Text(False, MemTypeText.A_CODE, 3, 5, text)
        Assert.Equal("TOOL-", text)
    End Sub

    <Fact>
    Public Sub TheSelectedProcessGivesTheActiveLine()
        ' The lines are given for process 2, and the selected process is set to 2. The line
        ' returned as active is the second entry of that process.
        Cndex.PartProgramLines(2) = New String() {"N10", "N20 G1 X5", "N30", "", "", "", "", ""}
        Cndex.SelectedProcess = 2
        Try
            Dim process As Short, line As String = Nothing
            nc.O_GetSelectedProcess(process)
            nc.O_GetActiveLineProgram(line)
            Assert.Equal(2S, process)
            Assert.Equal("N20 G1 X5", line)
        Finally
            ' The selected process is shared, so it is set back to 1 even if an assert fails.
            Cndex.SelectedProcess = 1
        End Try
    End Sub

    <Fact>
    Public Sub NcInfo1IsCopiedIntoTheCallersType()
        Dim info As New CncLib.OPENcontrol.GETINFO1DATA
        nc.O_GetNcInfo1(info)
        ' Before Cndex.NcInfo is set, the program name is copied as an empty string.
        Assert.Equal("", info.mainprogrname)

        Cndex.NcInfo = New Cndex.GETINFO1DATA With {.main_progr_name = "MAIN.PGM", .actual_tool = 12, .real_feed = 1500.5, .status = 3}
        ' The fields are copied into OPENcontrol's type, which uses different names and unsigned
        ' integer types, for example actual_tool 12 becomes actualtool 12US.
        nc.O_GetNcInfo1(info)
        Assert.Equal("MAIN.PGM", info.mainprogrname)
        Assert.Equal(12US, info.actualtool)
        Assert.Equal(1500.5, info.realfeed)
        Assert.Equal(3US, info.status)
    End Sub

    <Fact>
    Public Sub AnErrorReplyIsDecodedIntoTheExceptionMessage()
        ' The undefined word area 99 makes ReadVarWord_C fail. The message carries the decoded
        ' error class and the name of the failing call.
        Dim ex As NcException = Assert.Throws(Of NcException)(Function() nc.O_RW_Short(False, CType(99, MemTypeWord), 0, New Short(0) {}))
        Assert.StartsWith("ERR  2: SERVER error class  26: Parameter wrong - Occurred in: ReadVarWord_C", ex.Message)
    End Sub
End Class
