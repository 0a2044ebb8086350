' The library's example: a machine program's part. It takes the folder of its INI file
' (Example.ini), connects to the configured controller and prints the static data it reads.
'   MONO_IOMAP=all mono example/bin/Debug/net48/Example.exe example/FANUC
Imports CncLib.CNC
Imports CncLib.Config

Module Program
    Sub Main(ByVal args As String())
        Dim folder As String = IO.Path.GetFullPath(args(0))
        Settings.CreateSettings(folder)
        Dim h As Settings.SettingsProperty = Settings.h
        Select Case h.TypeNC
            Case CNC.NcType.FANUC
                Runtime.CreateNC(h.TypeNC, h.IpFanuc, h.PortIpFanuc)
            Case CNC.NcType.OSAI_OPEN, CNC.NcType.OSAI_CNDEX
                Runtime.CreateNC(h.TypeNC, h.IpOsai, "")
            Case Else
                Runtime.CreateNC(h.TypeNC, "", "")
        End Select
        Options.CreateOptions(folder)
        Dim nc As CNC = Runtime.NC

        ' An OSAI controller's Connect waits for its PLC to publish the serial number in MW 3403.
        ' The stand-in controllers start with empty memory, so the example publishes the
        ' configured SERIALNUMBER there first: over OPENcontrol with the library's own memory
        ' write, and over CNDEX as the controller's PLC does, through the link, because the
        ' library writes only inside the session that Connect opens.
        Dim serial As Short() = {CShort(h.SerialNumber)}
        If h.TypeNC = CNC.NcType.OSAI_OPEN Then
            CType(nc, OSAI).O_RW_Short(True, OSAI.MemTypeWord.MW_CODE, 3403, serial)
        ElseIf h.TypeNC = CNC.NcType.OSAI_CNDEX Then
            Dim plc As New CndexLinkDotNet.Cndex, session As Short, errClass, errNum As Integer
            plc.OpenSession_C(h.IpOsai, session, errClass, errNum)
            plc.WriteVarWord_C(session, OSAI.MemTypeWord.MW_CODE, 0, 3403, 1, serial, errClass, errNum)
            plc.CloseSession_C(session, errClass, errNum)
        End If

        nc.Connect()
        nc.GetStaticData()
        Console.WriteLine(nc.Descrizione)
        Console.WriteLine("Matricola: " & nc.Matricola)
        Console.WriteLine("Teste: " & nc.Teste)
        Console.WriteLine("Magazzini: " & nc.Magazzini)
        Console.WriteLine("ManineMagazzino: " & String.Join(", ", nc.ManineMagazzino))
        Console.WriteLine("ZoomSpeed: " & nc.ZoomSpeed)
        With Options.CurrentOptions
            Console.WriteLine("ToolTable_Enabled: " & .ToolTable_Enabled)
            Console.WriteLine("ToolTable_Vita: " & .ToolTable_Vita)
            Console.WriteLine("ToolTable_Diameter: " & .ToolTable_Diameter)
            Console.WriteLine("ToolTable_MaxToolsManaged: " & .ToolTable_MaxToolsManaged)
        End With
        nc.Disconnect()
    End Sub
End Module
