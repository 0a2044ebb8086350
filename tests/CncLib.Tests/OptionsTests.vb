Imports CncLib.CNC
Imports CncLib.Config
Imports Xunit

''' <summary>
''' The option switches depend on the NC type and on the remote tool table as well as on the INI.
''' Values the INI sets can still come back False.
''' </summary>
Public Class OptionsTests
    <Fact>
    Public Sub SwitchesFollowTheIniTheNcTypeAndTheRemoteToolTable()
        ' With TYPE=2, TOOLTABLE_VITA_M=True makes ToolTable_Vita true and leaves Vita_S false.
        ' ToolTable_Diameter comes back true even though the INI never names it.
        Dim dir As String = TestIni.LoadSettings("[NC]", "TYPE=2",
            "[OPTIONS]", "MACHINE_ENABLED=1", "TOOLTABLE_VITA_M=True", "TOOLTABLE_MAXTOOLSMANAGED=300",
            "TOOLTABLE_ALLOWREMOTE=1", "TOOLTABLE_SHAREDDB=1")
        Runtime.CreateNC(Settings.h.TypeNC, "127.0.0.1", "")
        Options.CreateOptions(dir)
        With Options.CurrentOptions
            Assert.True(.Machine_Enabled)
            Assert.False(.ToolTable_Vita_S)
            Assert.True(.ToolTable_Vita)
            Assert.Equal(300, .ToolTable_MaxToolsManaged)
            Assert.True(.ToolTable_Diameter)
            Assert.True(.ToolTable_AllowRemote)
            Assert.True(.ToolTable_SharedDB)
        End With

        ' With TYPE=1 (FANUC) and [TOOLTABLE] REMOTE=1, ALLOWREMOTE and SHAREDDB come back False
        ' although the INI sets them to 1.
        dir = TestIni.LoadSettings("[NC]", "TYPE=1", "[TOOLTABLE]", "REMOTE=1",
            "[OPTIONS]", "TOOLTABLE_VITA_S=0", "TOOLTABLE_ALLOWREMOTE=1", "TOOLTABLE_SHAREDDB=1")
        ' A FANUC controller needs a numeric port, unlike the empty port accepted for TYPE=2
        ' above.
        Runtime.CreateNC(Settings.h.TypeNC, "127.0.0.1", "8193")
        Options.CreateOptions(dir)
        With Options.CurrentOptions
            Assert.False(.ToolTable_Vita)
            Assert.False(.ToolTable_Diameter)
            Assert.False(.ToolTable_AllowRemote)
            Assert.False(.ToolTable_SharedDB)
        End With
    End Sub
End Class
