Imports System.Drawing
Imports System.IO
Imports CncLib.Config
Imports Xunit

Public Class SettingsTests
    ''' <summary>
    ''' Settings.h is shared, so it is cleared for every test. Each test then loads from scratch,
    ''' and the defaults test cannot see values from an earlier one.
    ''' </summary>
    Public Sub New()
        Settings.h = Nothing
    End Sub

    <Fact>
    Public Sub LoadsEachKindOfValue()
        ' [fanuc] and "Ip" are in different case, and "LANGUAGE= Italiano " has spaces, yet both
        ' are read. hssb=1 comes back as −1, the integer value of True. TcpSocket_Port is not in
        ' the file and takes its default, 4999.
        Dim dir As String = TestIni.Folder("[CONFIG]", "DEBUG=2", "LANGUAGE= Italiano ",
            "[NC]", "TYPE=1", "MEMORYMAPPING=1", "SERIALNUMBER=1234",
            "[fanuc]", "hssb=1", "Ip=127.0.0.1", "PORT=8200",
            "[POSITION]", "ALWAYSONTOP=1", "LEFT=10", "TOP=20", "WIDTH=300", "HEIGHT=200",
            "[SETTINGS]", "SCREEN_WIDTH=800", "SCREEN_HEIGHT=600",
            "[TOOLTABLE]", "PATH2=C:\T2", "PATH5=C:\T5")
        Settings.CreateSettings(dir)

        With Settings.h
            Assert.Equal(2, .Debug)
            Assert.Equal("Italiano", .Language)
            Assert.Equal(CncLib.CNC.CNC.NcType.FANUC, .TypeNC)
            Assert.Equal(Settings.MemoryMapping.ElsManager, .MemoryMapping)
            Assert.Equal(1234, .SerialNumber)
            Assert.Equal(-1, .Hssb)
            Assert.Equal("127.0.0.1", .IpFanuc)
            Assert.Equal(8200, .PortIpFanuc)
            Assert.Equal(4999, .TcpSocket_Port)
            Assert.True(.AlwaysOnTop)
            Assert.Equal(New Rectangle(10, 20, 300, 200), .ControlPosition)
            Assert.True(.OpPanel_ForcedScreenSize)
            Assert.Equal(6.75F, .DefaultFont.Size)
            ' PATH5 lands at index 4, and the path count is 5 because the highest index is PATH5,
            ' even though PATH1, PATH3 and PATH4 are missing.
            Assert.Equal("C:\T5", .ToolTable_Path(4))
            Assert.Equal(5, .ToolTable_CountPaths)
        End With
    End Sub

    <Fact>
    Public Sub SavedValuesComeBackAndAClearedPathStaysCleared()
        Dim dir As String = TestIni.Folder("[POSITION]", "ALWAYSONTOP=0")
        Settings.CreateSettings(dir)
        Settings.h.AlwaysOnTop = True
        Settings.h.ToolTable_Remote = True
        Settings.h.ToolTable_Path(0) = "C:\T1"
        ' SaveToFile writes the current values to CncLib.ini in the loaded folder, and
        ' LoadSettings reads them back over the changed fields.
        Settings.SaveToFile()

        Dim text As String = File.ReadAllText(Path.Combine(dir, "CncLib.ini"))
        Assert.Contains("ALWAYSONTOP=1", text)
        Assert.Contains("REMOTE=1", text)

        Settings.h.AlwaysOnTop = False
        Settings.h.ToolTable_Remote = False
        Settings.LoadSettings()
        Assert.True(Settings.h.AlwaysOnTop)
        Assert.True(Settings.h.ToolTable_Remote)
        Assert.Equal("C:\T1", Settings.h.ToolTable_Path(0))

        Settings.SettingsToEdit()
        ' The path is cleared on the edit copy, and EditToSettings carries it into Settings.h.
        ' After saving and loading, the path is still empty and does not revert to "C:\T1".
        Settings.SettingsEdit.ToolTable_Path(0) = ""
        Settings.EditToSettings()
        Settings.SaveToFile()
        Settings.LoadSettings()
        Assert.Equal("", Settings.h.ToolTable_Path(0))
    End Sub

    <Fact>
    Public Sub EditToSettingsAppliesTheEditAndRaisesSettingsChanged()
        Settings.CreateSettings(TestIni.Folder("[CONFIG]", "LANGUAGE=English"))
        Settings.SettingsToEdit()
        Settings.SettingsEdit.Language = "Deutsch"
        Settings.SettingsEdit.PortIpFanuc = 9000

        Dim seen As String = Nothing
        ' The handler reads Settings.h, not the edit copy. Seeing "Deutsch" shows that Settings.h
        ' is already updated when SettingsChanged is raised.
        Dim handler As Settings.SettingsChangedEventHandler = Sub(s, e) seen = Settings.h.Language
        AddHandler Settings.SettingsChanged, handler
        Try
            Settings.EditToSettings()
        Finally
            RemoveHandler Settings.SettingsChanged, handler
        End Try

        Assert.Equal("Deutsch", seen)
        Assert.Equal(9000, Settings.h.PortIpFanuc)
    End Sub

    <Fact>
    Public Sub WithoutAnIniFileTheDefaultsStay()
        ' An empty folder has no INI. The type stays DEMO, the FANUC port stays 8193, there are no
        ' tool table paths and DefaultFont is Nothing.
        Settings.CreateSettings(TestIni.Folder())

        Assert.Equal(CncLib.CNC.CNC.NcType.DEMO, Settings.h.TypeNC)
        Assert.Equal(8193, Settings.h.PortIpFanuc)
        Assert.Equal(0, Settings.h.ToolTable_CountPaths)
        Assert.Null(Settings.h.DefaultFont)
    End Sub
End Class
