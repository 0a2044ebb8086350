' Loads application settings from an INI file into a shared SettingsProperty instance and writes
' part of them back. The file sits in the folder given to CreateSettings and is named after the
' assembly. CreateSettings must run first, because it allocates the live instance h and the
' working copy SettingsEdit and stores the folder. SettingsToEdit copies h into SettingsEdit for
' editing through the component-model attributes on each property. EditToSettings copies the edits
' back and raises SettingsChanged. SaveToFile then persists the debug, language, position and
' tool-table keys from h.
Imports System.ComponentModel
Imports System.Drawing
Imports CncLib.App
Imports CncLib.App.Native
Imports CncLib.CNC
Imports CncLib.CNC.CNC

Namespace Config
Public Class Settings

    ''' <summary>
    ''' This is the last array index, not a count. The HEADS_PANEL and TOOLTABLE arrays are sized
    ''' by it.
    ''' </summary>
    Private Const MAX_NUM_TOOLTABLE_PATH As Integer = 19

    ''' <summary>
    ''' LoadSettings assigns this only when MEMORYMAPPING is nonzero, so a missing key or 0 keeps
    ''' the value already held, which is Default on a fresh instance.
    ''' </summary>
    Public Enum MemoryMapping
        [Default] = 0
        ElsManager = 1
        ToolManager = 2
        ToolTable = 3
    End Enum


#Region "Classes settings properties"
    ''' <summary>
    ''' Each instance holds one full set of values, and the initializers are what remain when no INI
    ''' file exists. The three string arrays have MAX_NUM_TOOLTABLE_PATH + 1 = 20 slots, indexed 0
    ''' to 19 and matched to INI keys numbered 1 to 20.
    ''' </summary>
    Public Class SettingsProperty

        <Category("CONFIG"), Browsable(True), DisplayName("DEBUG"), Description("Level of Debug")> _
        Public Property Debug() As Integer = 0

        <Category("CONFIG"), Browsable(False), DisplayName("LANGUAGE"), Description("Language of Application")> _
        Public Property Language() As String = "English"

        <Category("NC"), Browsable(True), [ReadOnly](True), DisplayName("TYPE"), Description("Type of CNC")> _
        Public Property TypeNC() As NcType = NcType.DEMO

        <Category("NC"), Browsable(True), [ReadOnly](True), DisplayName("MemoryMapping"), Description("Memory Mapping")> _
        Public Property MemoryMapping() As MemoryMapping = MemoryMapping.Default

        <Category("NC"), Browsable(True), DisplayName("SerialNumber"), Description("Machine matricula")> _
        Public Property SerialNumber() As Integer = 0

        ''' <summary>
        ''' Holds -1 or 0 after LoadSettings, because the INI value is read as a Boolean and
        ''' CInt(True) is -1 in Visual Basic.
        ''' </summary>
        <Category("FANUC"), Browsable(True), DisplayName("HSSB"), Description("Use Hssb connection")> _
        Public Property Hssb() As Integer = 0

        <Category("FANUC"), Browsable(True), DisplayName("IP"), Description("IP Address")> _
        Public Property IpFanuc() As String = "192.168.1.1"

        <Category("FANUC"), Browsable(True), DisplayName("PORT"), Description("TCP Port")> _
        Public Property PortIpFanuc() As Integer = 8193

        <Category("FANUC"), Browsable(True), DisplayName("CNCSCREEN_HSSB"), Description("Use CncScreenDisplay Hssb version")> _
        Public Property CncScreenHssb() As Integer = 0

        <Category("OSAI"), Browsable(True), DisplayName("NAME"), Description("Nc Name")> _
        Public Property NcName() As String = "NC0000"

        <Category("OSAI"), Browsable(True), DisplayName("CommType"), Description("Communication type")> _
        Public Property OsaiCommType() As Integer = 1

        <Category("OSAI"), Browsable(True), DisplayName("IP"), Description("IP Address")> _
        Public Property IpOsai() As String = "192.168.1.1"

        <Category("OSAI"), Browsable(True), DisplayName("DNC_PC_PATH"), Description("PC directory for DNC")> _
        Public Property DncPcPath() As String = "C:\PARTPRG\"

        <Category("OSAI"), Browsable(True), DisplayName("DNC_NC_PATH"), Description("NC directory for DNC")> _
        Public Property DncNcPath() As String = "P:\"

        <Category("OSAI"), Browsable(True), DisplayName("DNC_TIMEOUT"), Description("Timeout on loading program via DNC")> _
        Public Property DncTimeout() As Integer = 20

        <Category("POSITION"), Browsable(True), DisplayName("Position"), Description("Control window position")> _
        Public Property ControlPosition() As Rectangle = New Rectangle(80, 60, 800, 600)

        <Category("POSITION"), Browsable(True), DisplayName("AlwaysOnTop"), Description("Window always on top")> _
        Public Property AlwaysOnTop() As Boolean

        <Category("HEADS_PANEL"), Browsable(True), DisplayName("ShowOnOpPanel"), Description("Show on OpPanel")> _
        Public Property HeadsPanel_ShowOnOpPanel() As Boolean

        <Category("HEADS_PANEL"), Browsable(True), DisplayName("ReverseOrder"), Description("Reverse Order")> _
        Public Property HeadsPanel_ReverseOrder() As Boolean

        ''' <summary>
        ''' Filled only by LoadSettings from HEADNAME1 to HEADNAME20, and neither copied between h
        ''' and SettingsEdit nor saved.
        ''' </summary>
        <Category("HEADS_PANEL"), Browsable(True), DisplayName("Name"), Description("Name")> _
        Public Property HeadsPanel_Name() As String() = New String(MAX_NUM_TOOLTABLE_PATH) {}

        <Category("SETTINGS"), Browsable(True), DisplayName("Follow CNC"), Description("OpPanel follow CNC window status")> _
        Public Property OpPanel_FollowCnc() As Boolean

        ''' <summary>
        ''' A size of (0, 0) means no forced size. LoadSettings also uses this value to choose the
        ''' font size for DefaultFont.
        ''' </summary>
        <Category("SETTINGS"), Browsable(True), DisplayName("Screen Size"), Description("Force custom Screen Size")> _
        Public Property OpPanel_ScreenSize() As Size = New Size(0, 0)

        ''' <summary>
        ''' Set by LoadSettings to True only when both SCREEN_WIDTH and SCREEN_HEIGHT are positive.
        ''' </summary>
        <Category("SETTINGS"), Browsable(False), DisplayName("Forced Screen Size"), Description("Screen Size is Forced from INI")> _
        Public Property OpPanel_ForcedScreenSize() As Boolean = False

        ''' <summary>
        ''' Nothing until LoadSettings builds it from OpPanel_ScreenSize, and it is not part of the
        ''' edit copy.
        ''' </summary>
        <Category("SETTINGS"), Browsable(False), DisplayName("Default Font"), Description("Type and size Font")> _
        Public Property DefaultFont() As Font

        <Category("SETTINGS"), Browsable(False), DisplayName("TCPSOCKET_IP"), Description("TCPSOCKET IP Address")> _
        Public Property TcpSocket_Ip() As String = "192.168.139.100"

        <Category("SETTINGS"), Browsable(False), DisplayName("TCPSOCKET_PORT"), Description("TCPSOCKET PORT Address")> _
        Public Property TcpSocket_Port() As Integer = 4999

        <Category("TOOLTABLE"), Browsable(True), DisplayName("REMOTE"), Description("ToolTable remote")> _
        Public Property ToolTable_Remote() As Boolean = False

        <Category("TOOLTABLE"), Browsable(True), DisplayName("PATH"), Description("PATH")> _
        Public Property ToolTable_Path() As String() = New String(MAX_NUM_TOOLTABLE_PATH) {}

        <Category("TOOLTABLE"), Browsable(True), DisplayName("DESCRIPTION"), Description("DESCRIPTION")> _
        Public Property ToolTable_Descr() As String() = New String(MAX_NUM_TOOLTABLE_PATH) {}

        ''' <summary>
        ''' Derived by LoadSettings from the PATH slots rather than read from the file, and not
        ''' recomputed by EditToSettings.
        ''' </summary>
        <Category("TOOLTABLE"), Browsable(True), DisplayName("CCOUNTPATHS"), Description("ToolTable paths number")> _
        Public Property ToolTable_CountPaths() As Integer = 0
    End Class
#End Region


    '**** settings var ****/
    Public Shared h As SettingsProperty
    ''' <summary>
    ''' A separate instance with its own arrays, so edits made in it reach h only through
    ''' EditToSettings.
    ''' </summary>
    Public Shared SettingsEdit As SettingsProperty
    ''' <summary>
    ''' The folder that holds the INI file, without a trailing separator, because a backslash is
    ''' appended. For example, "C:\App" gives "C:\App\&lt;AssemblyName&gt;.ini".
    ''' </summary>
    Public Shared sPathFile As String

    ''' <summary>
    ''' Allocates h and SettingsEdit only on the first call. Later calls reload into the same
    ''' instances, so references held elsewhere stay valid.
    ''' </summary>
    Public Shared Sub CreateSettings(sPathF As String, Optional bReadToolTable As Boolean = True)

        If h Is Nothing Then
            h = New SettingsProperty()
            SettingsEdit = New SettingsProperty()

        End If

        sPathFile = sPathF

        LoadSettings(bReadToolTable)

    End Sub

    ''' <summary>
    ''' Requires CreateSettings to have run, because h is dereferenced. If the file is missing, h
    ''' keeps its defaults or earlier values. When bReadToolTable is False, SERIALNUMBER and the
    ''' TOOLTABLE section are not read and their earlier values remain.
    ''' </summary>
    Public Shared Sub LoadSettings(Optional bReadToolTable As Boolean = True)

        Dim Value As Integer
        Dim FontSize As Single

        Dim sPathINIFile As String = sPathFile + "\" + My.Application.Info.AssemblyName + ".ini"
        If My.Computer.FileSystem.FileExists(sPathINIFile) = False Then Exit Sub

        Dim iniFile As Ini = New Ini(sPathINIFile)

        With h
            .Debug = iniFile.GetInteger("CONFIG", "DEBUG", 0)
            .Language = Trim(iniFile.GetString("CONFIG", "LANGUAGE", "English"))

            ' REMOTE is read further down, so this test sees the previous load's value. On a first
            ' load it is False and TYPE is read; a reload after REMOTE came back true forces DEMO.
            If h.ToolTable_Remote Then
                .TypeNC = NcType.DEMO
            Else
                .TypeNC = CType(iniFile.GetInteger("NC", "TYPE", 0), NcType)
            End If

            Value = iniFile.GetInteger("NC", "MEMORYMAPPING", 0)
            If Value <> 0 Then .MemoryMapping = CType(Value, MemoryMapping)

            If bReadToolTable Then
                .SerialNumber = iniFile.GetInteger("NC", "SERIALNUMBER", "0")
            End If

            ' The INI Boolean becomes -1 for true and 0 for false.
            .Hssb = CInt(iniFile.GetBoolean("FANUC", "HSSB", False))
            .IpFanuc = Trim(iniFile.GetString("FANUC", "IP", "192.168.1.1"))
            .PortIpFanuc = iniFile.GetInteger("FANUC", "PORT", "8193")
            .CncScreenHssb = iniFile.GetInteger("FANUC", "CNCSCREEN_HSSB", "0")

            .NcName = Trim(iniFile.GetString("OSAI", "NAME", "NC0000"))
            .OsaiCommType = Trim(iniFile.GetInteger("OSAI", "COMM_TYPE", "0"))
            .IpOsai = Trim(iniFile.GetString("OSAI", "IP", "192.168.1.1"))

            .DncPcPath = Trim(iniFile.GetString("OSAI", "DNC_PC_PATH", "C:\PARTPRG\"))
            .DncNcPath = Trim(iniFile.GetString("OSAI", "DNC_NC_PATH", "P:\"))
            .DncTimeout = iniFile.GetInteger("OSAI", "DNC_TIMEOUT", "20")

            ' A string is converted to Boolean here. "0" gives False, any other number gives True,
            ' "True" and "False" are accepted, and other text raises InvalidCastException.
            .AlwaysOnTop = iniFile.GetString("POSITION", "ALWAYSONTOP", "0")
            .HeadsPanel_ShowOnOpPanel = iniFile.GetString("HEADS_PANEL", "SHOW_ON_OPPANEL", "1")
            .HeadsPanel_ReverseOrder = iniFile.GetString("HEADS_PANEL", "REVERSE_ORDER", "0")

            Dim j As Integer
            ' Slot j is read from key HEADNAME(j+1). A missing key leaves an empty string, not
            ' Nothing.
            For j = 0 To MAX_NUM_TOOLTABLE_PATH
                .HeadsPanel_Name(j) = iniFile.GetString("HEADS_PANEL", "HEADNAME" + (j + 1).ToString, "")
            Next

            ' The four edges are read independently, so any missing key falls back to its own
            ' default among 80, 60, 800 and 600.
            .ControlPosition = New Rectangle(iniFile.GetInteger("POSITION", "LEFT", 80), iniFile.GetInteger("POSITION", "TOP", 60), _
                                             iniFile.GetInteger("POSITION", "WIDTH", 800), iniFile.GetInteger("POSITION", "HEIGHT", 600))


            .OpPanel_FollowCnc = iniFile.GetString("SETTINGS", "OPPANEL_FOLLOWCNC", "1")
            Dim width As Integer = iniFile.GetInteger("SETTINGS", "SCREEN_WIDTH", 0)
            Dim height As Integer = iniFile.GetInteger("SETTINGS", "SCREEN_HEIGHT", 0)
            ' Both dimensions must be positive to force a size. In the Else branch
            ' OpPanel_ScreenSize is not reset, so on a reload an earlier forced size still drives
            ' the font choice below.
            If (width > 0 And height > 0) Then
                .OpPanel_ScreenSize = New Size(width, height)
                .OpPanel_ForcedScreenSize = True
            Else
                .OpPanel_ForcedScreenSize = False
            End If

            ' Matches exact screen sizes. For example, 1366x768 gives 9.75 and 800x600 gives 6.75,
            ' while the unforced (0, 0) or any unlisted size falls to the 8.25 default.
            Select Case .OpPanel_ScreenSize
                Case New Size(800, 600)
                    FontSize = 6.75
                Case New Size(1024, 768), New Size(2048, 768)
                    FontSize = 8.25
                Case New Size(1280, 800), New Size(1366, 768), New Size(1280, 1024)
                    FontSize = 9.75
                Case Else
                    FontSize = 8.25
            End Select

            ' A new Font object replaces the previous one on every load.
            .DefaultFont = New Font("Tahoma", FontSize, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))

            .TcpSocket_Ip = Trim(iniFile.GetString("SETTINGS", "TCPSOCKET_IP", "192.168.139.100"))
            .TcpSocket_Port = iniFile.GetInteger("SETTINGS", "TCPSOCKET_PORT", "4999")

            If bReadToolTable Then
                .ToolTable_Remote = iniFile.GetBoolean("TOOLTABLE", "REMOTE", False)

                Dim iCount As Integer
                ' Reset before the scan so a reload with fewer paths lowers the count.
                .ToolTable_CountPaths = 0
                For iCount = 0 To MAX_NUM_TOOLTABLE_PATH
                    .ToolTable_Path(iCount) = iniFile.GetString("TOOLTABLE", "PATH" + (iCount + 1).ToString, "")
                    .ToolTable_Descr(iCount) = iniFile.GetString("TOOLTABLE", "DESCRIPTION" + (iCount + 1).ToString, "")
                    ' The count is one past the highest non-empty slot, so gaps are included. For
                    ' example, with only PATH2 and PATH5 set it becomes 5, and with none it is 0.
                    If .ToolTable_Path(iCount) <> "" Then .ToolTable_CountPaths = iCount + 1

                Next

            End If


        End With

    End Sub

    ''' <summary>
    ''' Writes from h, not from SettingsEdit, so edits must go through EditToSettings before saving.
    ''' Nothing is written when the INI file does not already exist. Keys outside the sections
    ''' written here keep their file values.
    ''' </summary>
    Public Shared Sub SaveToFile()


        Dim sPathINIFile As String = sPathFile + "\" + My.Application.Info.AssemblyName + ".ini"
        If My.Computer.FileSystem.FileExists(sPathINIFile) = False Then Exit Sub

        Dim iniFile As Ini = New Ini(sPathINIFile)

        With h
            iniFile.WriteInteger("CONFIG", "DEBUG", .Debug)
            iniFile.WriteString("CONFIG", "LANGUAGE", .Language)

            ' Booleans are stored as 1 or 0, which the String-to-Boolean conversion in
            ' LoadSettings reads back correctly.
            iniFile.WriteInteger("POSITION", "ALWAYSONTOP", IIf(.AlwaysOnTop, 1, 0))
            iniFile.WriteInteger("POSITION", "LEFT", .ControlPosition.Left)
            iniFile.WriteInteger("POSITION", "TOP", .ControlPosition.Top)
            iniFile.WriteInteger("POSITION", "WIDTH", .ControlPosition.Width)
            iniFile.WriteInteger("POSITION", "HEIGHT", .ControlPosition.Height)

            iniFile.WriteInteger("TOOLTABLE", "REMOTE", IIf(.ToolTable_Remote, 1, 0))
            Dim i As Integer
            For i = 0 To MAX_NUM_TOOLTABLE_PATH
                ' An empty slot is written only over a key the file still holds, so a path
                ' cleared in the editor is cleared in the file too.
                If .ToolTable_Path(i) <> "" Or iniFile.GetString("TOOLTABLE", "PATH" + (i + 1).ToString, "") <> "" Then
                    iniFile.WriteString("TOOLTABLE", "PATH" + (i + 1).ToString, .ToolTable_Path(i))
                End If
            Next
            ' Same rule as the paths: an empty description is written only to clear a key the file
            ' still holds.
            For i = 0 To MAX_NUM_TOOLTABLE_PATH
                If .ToolTable_Descr(i) <> "" Or iniFile.GetString("TOOLTABLE", "DESCRIPTION" + (i + 1).ToString, "") <> "" Then
                    iniFile.WriteString("TOOLTABLE", "DESCRIPTION" + (i + 1).ToString, .ToolTable_Descr(i))
                End If
            Next

        End With

    End Sub

    ''' <summary>
    ''' Refreshes the editor copy from h. Arrays are copied element by element so the two instances
    ''' never share array contents. A property added to SettingsProperty has to be added here and in
    ''' EditToSettings to take part in editing.
    ''' </summary>
    Public Shared Sub SettingsToEdit()

        With SettingsEdit
            .Debug = h.Debug
            .Language = h.Language
            .TypeNC = h.TypeNC
            .MemoryMapping = h.MemoryMapping
            .SerialNumber = h.SerialNumber
            .Hssb = h.Hssb
            .IpFanuc = h.IpFanuc
            .PortIpFanuc = h.PortIpFanuc
            .CncScreenHssb = h.CncScreenHssb

            .NcName = h.NcName
            .OsaiCommType = h.OsaiCommType
            .IpOsai = h.IpOsai

            .DncPcPath = h.DncPcPath
            .DncNcPath = h.DncNcPath
            .DncTimeout = h.DncTimeout

            .AlwaysOnTop = h.AlwaysOnTop
            .HeadsPanel_ShowOnOpPanel = h.HeadsPanel_ShowOnOpPanel
            .HeadsPanel_ReverseOrder = h.HeadsPanel_ReverseOrder
            .ControlPosition = New Rectangle(h.ControlPosition.X, h.ControlPosition.Y, h.ControlPosition.Width, h.ControlPosition.Height)
            .OpPanel_FollowCnc = h.OpPanel_FollowCnc

            .OpPanel_ScreenSize = New Size(h.OpPanel_ScreenSize.Width, h.OpPanel_ScreenSize.Height)

            .TcpSocket_Ip = h.TcpSocket_Ip
            .TcpSocket_Port = h.TcpSocket_Port

            .ToolTable_Remote = h.ToolTable_Remote
            Dim iCount As Integer
            For iCount = 0 To MAX_NUM_TOOLTABLE_PATH
                .ToolTable_Path(iCount) = h.ToolTable_Path(iCount)
                .ToolTable_Descr(iCount) = h.ToolTable_Descr(iCount)
            Next
        End With

    End Sub

    ''' <summary>
    ''' Copies the edited values into h but does not save them and does not rebuild DefaultFont or
    ''' ToolTable_CountPaths, which only LoadSettings derives.
    ''' </summary>
    Public Shared Sub EditToSettings()

        With h
            .Debug = SettingsEdit.Debug
            .Language = SettingsEdit.Language
            .TypeNC = SettingsEdit.TypeNC
            .MemoryMapping = SettingsEdit.MemoryMapping
            .SerialNumber = SettingsEdit.SerialNumber
            .Hssb = SettingsEdit.Hssb
            .IpFanuc = SettingsEdit.IpFanuc
            .PortIpFanuc = SettingsEdit.PortIpFanuc
            .CncScreenHssb = SettingsEdit.CncScreenHssb

            .NcName = SettingsEdit.NcName
            .OsaiCommType = SettingsEdit.OsaiCommType
            .IpOsai = SettingsEdit.IpOsai

            .DncPcPath = SettingsEdit.DncPcPath
            .DncNcPath = SettingsEdit.DncNcPath
            .DncTimeout = SettingsEdit.DncTimeout

            .AlwaysOnTop = SettingsEdit.AlwaysOnTop
            .HeadsPanel_ShowOnOpPanel = SettingsEdit.HeadsPanel_ShowOnOpPanel
            .HeadsPanel_ReverseOrder = SettingsEdit.HeadsPanel_ReverseOrder
            .ControlPosition = New Rectangle(SettingsEdit.ControlPosition.X, SettingsEdit.ControlPosition.Y, _
                                            SettingsEdit.ControlPosition.Width, SettingsEdit.ControlPosition.Height)
            .OpPanel_FollowCnc = SettingsEdit.OpPanel_FollowCnc

            .OpPanel_ScreenSize = New Size(SettingsEdit.OpPanel_ScreenSize.Width, SettingsEdit.OpPanel_ScreenSize.Height)

            .TcpSocket_Ip = SettingsEdit.TcpSocket_Ip
            .TcpSocket_Port = SettingsEdit.TcpSocket_Port

            .ToolTable_Remote = SettingsEdit.ToolTable_Remote
            Dim iCount As Integer
            For iCount = 0 To MAX_NUM_TOOLTABLE_PATH
                .ToolTable_Path(iCount) = SettingsEdit.ToolTable_Path(iCount)
                .ToolTable_Descr(iCount) = SettingsEdit.ToolTable_Descr(iCount)
            Next
        End With

        ' Raised after every field is copied, so handlers read the new values from h. A fresh
        ' Object is passed as sender because the event is shared and has no instance.
        RaiseEvent SettingsChanged(New Object(), New EventArgs())

    End Sub

    '********************************************************************************************
    '***** EVENTS
    '********************************************************************************************
    Public Shared Event SettingsChanged(ByVal sender As Object, ByVal e As EventArgs)

End Class
End Namespace
