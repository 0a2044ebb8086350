Imports System.IO

''' <summary>
''' Writes a test INI file into a new temporary folder. Under the test runner the library's
''' My.Application.Info.AssemblyName is "CncLib", so the file the settings read is CncLib.ini.
''' </summary>
Friend Module TestIni
    Function Folder(ByVal ParamArray lines As String()) As String
        Dim dir As String = Path.Combine(Path.GetTempPath(), "cnclib-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(dir)
        If lines.Length > 0 Then File.WriteAllLines(Path.Combine(dir, "CncLib.ini"), lines)
        Return dir
    End Function

    ''' <summary>
    ''' Loads fresh settings from a test INI holding these lines, and returns its folder.
    ''' </summary>
    Function LoadSettings(ByVal ParamArray lines As String()) As String
        Dim dir As String = Folder(lines)
        CncLib.Config.Settings.h = Nothing
        CncLib.Config.Settings.CreateSettings(dir)
        Return dir
    End Function
End Module
