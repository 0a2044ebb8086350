' Reads feature switches for the machine, maintenance, operator panel, launch, TCP socket and tool
' table from an INI file into one shared instance, which callers read through read-only
' properties. CreateOptions must run first: it stores the folder path in shared state, creates the
' instance on first use and then calls LoadOptions. LoadOptions reads every flag from the OPTIONS
' section, except the diameter flag, which comes from the CNC runtime type. When the remote
' tool-table setting is on, the remote and shared-database flags are forced off.
Namespace Config
Public Class Options
    ''' <summary>
    ''' Holds the one instance that CreateOptions builds; it stays Nothing until CreateOptions is
    ''' first called.
    ''' </summary>
    Public Shared CurrentOptions As Options
    ''' <summary>
    ''' Folder that holds the INI file, stored by CreateOptions and read by LoadOptions, so it must
    ''' be set before any load.
    ''' </summary>
    Public Shared sPathFile As String

    ''' <summary>
    ''' Until a load succeeds, each Boolean field holds the language default False, and the Integer
    ''' field holds 0.
    ''' </summary>
    Private _Machine_Enabled As Boolean
    Private _Maintenance_Enabled As Boolean
    Private _OpPanel_Enabled As Boolean
    Private _Launch_Enabled As Boolean
    Private _TcpSocket_Enabled As Boolean

    Private _ToolTable_Enabled As Boolean
    Private _ToolTable_Famiglie As Boolean
    Private _ToolTable_Vita As Boolean
    Private _ToolTable_Vita_S As Boolean
    Private _ToolTable_Vita_N As Boolean
    Private _ToolTable_Vita_M As Boolean
    Private _ToolTable_AttrezzaggioAutomatico As Boolean
    Private _ToolTable_PercorsoAutoadattativo As Boolean
    Private _ToolTable_Multiprofilo As Boolean
    Private _ToolTable_CompensazioneDinamica As Boolean
    Private _ToolTable_Offset As Boolean
    Private _ToolTable_FeedMax As Boolean
    Private _ToolTable_Gamme As Boolean
    Private _ToolTable_Manine As Boolean
    ''' <summary>
    ''' Read with GetInteger and a default of 0, unlike the other switches, which are Booleans.
    ''' </summary>
    Private _ToolTable_MaxToolsManaged As Integer
    Private _ToolTable_Inch As Boolean
    Private _ToolTable_Diameter As Boolean
    Private _ToolTable_AttrezzaggioInRun As Boolean
    Private _ToolTable_AttrezzaggioAssistito As Boolean
    Private _ToolTable_SharedDB As Boolean
    Private _ToolTable_AllowRemote As Boolean

    Public ReadOnly Property Machine_Enabled() As Boolean
        Get
            Return _Machine_Enabled
        End Get
    End Property
    Public ReadOnly Property Maintenance_Enabled() As Boolean
        Get
            Return _Maintenance_Enabled
        End Get
    End Property
    Public ReadOnly Property OpPanel_Enabled() As Boolean
        Get
            Return _OpPanel_Enabled
        End Get
    End Property
    Public ReadOnly Property Launch_Enabled() As Boolean
        Get
            Return _Launch_Enabled
        End Get
    End Property
    Public ReadOnly Property TcpSocket_Enabled() As Boolean
        Get
            Return _TcpSocket_Enabled
        End Get
    End Property

    Public ReadOnly Property ToolTable_Enabled() As Boolean
        Get
            Return _ToolTable_Enabled
        End Get
    End Property
    Public ReadOnly Property ToolTable_Famiglie() As Boolean
        Get
            Return _ToolTable_Famiglie
        End Get
    End Property
    Public ReadOnly Property ToolTable_Vita() As Boolean
        Get
            ' Computed rather than stored, so it is True when any of the three life flags S, N or
            ' M is set; with only TOOLTABLE_VITA_N on, it returns True.
            Return _ToolTable_Vita_S Or _ToolTable_Vita_N Or _ToolTable_Vita_M
        End Get
    End Property
    Public ReadOnly Property ToolTable_Vita_S() As Boolean
        Get
            Return _ToolTable_Vita_S
        End Get
    End Property
    Public ReadOnly Property ToolTable_Vita_N() As Boolean
        Get
            Return _ToolTable_Vita_N
        End Get
    End Property
    Public ReadOnly Property ToolTable_Vita_M() As Boolean
        Get
            Return _ToolTable_Vita_M
        End Get
    End Property
    Public ReadOnly Property ToolTable_AttrezzaggioAutomatico() As Boolean
        Get
            Return _ToolTable_AttrezzaggioAutomatico
        End Get
    End Property
    Public ReadOnly Property ToolTable_PercorsoAutoadattativo() As Boolean
        Get
            Return _ToolTable_PercorsoAutoadattativo
        End Get
    End Property
    Public ReadOnly Property ToolTable_Multiprofilo() As Boolean
        Get
            Return _ToolTable_Multiprofilo
        End Get
    End Property
    Public ReadOnly Property ToolTable_CompensazioneDinamica() As Boolean
        Get
            Return _ToolTable_CompensazioneDinamica
        End Get
    End Property
    Public ReadOnly Property ToolTable_Offset() As Boolean
        Get
            Return _ToolTable_Offset
        End Get
    End Property
    Public ReadOnly Property ToolTable_FeedMax() As Boolean
        Get
            Return _ToolTable_FeedMax
        End Get
    End Property
    Public ReadOnly Property ToolTable_Gamme() As Boolean
        Get
            Return _ToolTable_Gamme
        End Get
    End Property
    Public ReadOnly Property ToolTable_Manine() As Boolean
        Get
            Return _ToolTable_Manine
        End Get
    End Property
    Public ReadOnly Property ToolTable_MaxToolsManaged() As Integer
        Get
            Return _ToolTable_MaxToolsManaged
        End Get
    End Property
    Public ReadOnly Property ToolTable_Inch() As Boolean
        Get
            Return _ToolTable_Inch
        End Get
    End Property
    ''' <summary>
    ''' Set from the CNC runtime type, not from the INI file.
    ''' </summary>
    Public ReadOnly Property ToolTable_Diameter() As Boolean
        Get
            Return _ToolTable_Diameter
        End Get
    End Property
    Public ReadOnly Property ToolTable_AttrezzaggioInRun() As Boolean
        Get
            Return _ToolTable_AttrezzaggioInRun
        End Get
    End Property
    Public ReadOnly Property ToolTable_AttrezzaggioAssistito() As Boolean
        Get
            Return _ToolTable_AttrezzaggioAssistito
        End Get
    End Property
    ''' <summary>
    ''' Forced to False whenever the remote tool-table setting is on, whatever the INI file says.
    ''' </summary>
    Public ReadOnly Property ToolTable_SharedDB() As Boolean
        Get
            Return _ToolTable_SharedDB
        End Get
    End Property
    Public ReadOnly Property ToolTable_AllowRemote() As Boolean
        Get
            Return _ToolTable_AllowRemote
        End Get
    End Property

    ''' <summary>
    ''' Can be called more than once: later calls keep the same instance, replace the path and load
    ''' again into the existing fields.
    ''' </summary>
    Public Shared Sub CreateOptions(sPathF As String)
        ' Creates the instance only once, so references to CurrentOptions that callers already
        ' hold stay valid across reloads.
        If CurrentOptions Is Nothing Then
            CurrentOptions = New Options()
        End If
        ' The path must be stored before LoadOptions runs, because LoadOptions builds the file
        ' name from it.
        sPathFile = sPathF

        CurrentOptions.LoadOptions()
    End Sub

    ''' <summary>
    ''' When the file is missing, nothing is assigned, so the fields keep their previous values
    ''' (False and 0 on the first load).
    ''' </summary>
    Private Sub LoadOptions()
        ' Joins the folder, a backslash and the running assembly's name, so a folder of C:\Cfg and
        ' an assembly named App give C:\Cfg\App.ini; a folder path ending in a backslash would
        ' produce a doubled separator.
        Dim slicFile As String = sPathFile & "\" & My.Application.Info.AssemblyName & ".ini"
        ' Loading is skipped entirely, with no error, when the file is absent.
        If My.Computer.FileSystem.FileExists(slicFile) Then

            Dim ini As App.Native.Ini = New App.Native.Ini(slicFile)
            'Caricare nelle proprietà
            Me._Machine_Enabled = ini.GetBoolean("OPTIONS", "MACHINE_ENABLED", False)
            ' Every key is read from the OPTIONS section with False as the default passed to the
            ' reader.
            Me._Maintenance_Enabled = ini.GetBoolean("OPTIONS", "MAINTENANCE_ENABLED", False)
            Me._OpPanel_Enabled = ini.GetBoolean("OPTIONS", "OPPANEL_ENABLED", False)
            Me._Launch_Enabled = ini.GetBoolean("OPTIONS", "LAUNCH_ENABLED", False)
            Me._TcpSocket_Enabled = ini.GetBoolean("OPTIONS", "TCPSOCKET_ENABLED", False)

            Me._ToolTable_Enabled = ini.GetBoolean("OPTIONS", "TOOLTABLE_ENABLED", False)
            Me._ToolTable_Famiglie = ini.GetBoolean("OPTIONS", "TOOLTABLE_FAMIGLIE", False)
            Me._ToolTable_Vita_S = ini.GetBoolean("OPTIONS", "TOOLTABLE_VITA_S", False)
            Me._ToolTable_Vita_N = ini.GetBoolean("OPTIONS", "TOOLTABLE_VITA_N", False)
            Me._ToolTable_Vita_M = ini.GetBoolean("OPTIONS", "TOOLTABLE_VITA_M", False)
            Me._ToolTable_Multiprofilo = ini.GetBoolean("OPTIONS", "TOOLTABLE_MULTIPROFILO", False)
            Me._ToolTable_AttrezzaggioAutomatico = ini.GetBoolean("OPTIONS", "TOOLTABLE_ATTREZZAGGIOAUTOMATICO", False)
            Me._ToolTable_PercorsoAutoadattativo = ini.GetBoolean("OPTIONS", "TOOLTABLE_PERCORSOAUTOADATTATIVO", False)
            Me._ToolTable_CompensazioneDinamica = ini.GetBoolean("OPTIONS", "TOOLTABLE_COMPENSAZIONEDINAMICA", False)
            Me._ToolTable_Offset = ini.GetBoolean("OPTIONS", "TOOLTABLE_OFFSET", False)
            Me._ToolTable_FeedMax = ini.GetBoolean("OPTIONS", "TOOLTABLE_FEEDMAX", False)
            Me._ToolTable_Gamme = ini.GetBoolean("OPTIONS", "TOOLTABLE_GAMME", False)
            Me._ToolTable_Manine = ini.GetBoolean("OPTIONS", "TOOLTABLE_MANINE", False)
            ' A missing key is passed 0 as its default.
            Me._ToolTable_MaxToolsManaged = ini.GetInteger("OPTIONS", "TOOLTABLE_MAXTOOLSMANAGED", 0)
            Me._ToolTable_Inch = ini.GetBoolean("OPTIONS", "TOOLTABLE_INCH", False)
            ' Does not depend on the INI file: it is True only when the runtime NC type is
            ' OSAI_OPEN, so the CNC runtime must already be set up when the options load. Because
            ' this line sits inside the file-exists branch, the flag stays unchanged when the file
            ' is missing.
            Me._ToolTable_Diameter = IIf(CncLib.CNC.Runtime.NC.Type = CncLib.CNC.CNC.NcType.OSAI_OPEN, True, False)
            Me._ToolTable_AttrezzaggioInRun = ini.GetBoolean("OPTIONS", "TOOLTABLE_ATTREZZAGGIO_IN_RUN", False)
            Me._ToolTable_AttrezzaggioAssistito = ini.GetBoolean("OPTIONS", "TOOLTABLE_ATTREZZAGGIO_ASSISTITO", False)

            'Settings per la gestione della distinta utensili in Revolution
            If Settings.h.ToolTable_Remote = True Then
                'GESTIONE DISTINTA REMOTA
                Me._ToolTable_AllowRemote = False
                ' In remote mode, both flags are cleared regardless of the TOOLTABLE_ALLOWREMOTE
                ' and TOOLTABLE_SHAREDDB keys. This depends on Settings.h being readable at load
                ' time.
                Me._ToolTable_SharedDB = False
            Else
                'GESTIONE DISTINTA LOCALE
                Me._ToolTable_AllowRemote = ini.GetBoolean("OPTIONS", "TOOLTABLE_ALLOWREMOTE", False)
                ' In local mode, both flags come from the file, each defaulting to False when its
                ' key is absent.
                Me._ToolTable_SharedDB = ini.GetBoolean("OPTIONS", "TOOLTABLE_SHAREDDB", False)
            End If
        End If
    End Sub

    Private Sub CheckOptions()

    End Sub
End Class
End Namespace
