''' <summary>
''' Description: Used for instantiating data that is common across the application
''' </summary>
Friend Class XUninstall_Data

    'Booleans for special cases
    Friend Shared bUninstallXEngine As Boolean  'determines if XEngine Uninstall must be made

    Friend Shared XUninstallAppPath As String   'XUninstall Application Install Path!

    'DraroFen paths
    Friend Shared DraroFenPath As String            'Application install path - shared for all DraroFen Apps.
    Friend Shared DraroFenAppData As String         'Roaming appdata path - shared for all DraroFen apps.
    Friend Shared DraroFenLocalAppData As String    'Local appdata path - shared for all DraroFen apps.
    ''' <summary>
    ''' This ends with a separator when set. It is Nothing for every product except XGraphics.
    ''' </summary>
    Friend Shared DraroFenBackupFolderLocation As String

    'Strings used for data
    Friend Shared FSXPath As String
    ''' <summary>
    ''' This is set only during an ASX uninstall, which also adds the trailing separator.
    ''' </summary>
    Friend Shared FSXAppDataPath As String
    Friend Shared FSXName As String = "Microsoft Flight Simulator X"
    Friend Shared FsxExe As String = "fsx.exe"
    Friend Shared FsxCfg As String = "fsx.CFG"
    Friend Shared AsxDll As String = "ASX.DLL"
    Friend Shared XEngineExe As String = "XEngine.exe"
    Friend Shared XGraphicsExe As String = "XGraphicsEngine.exe"

    'Commonly used variables
    Friend Shared AppName As String 'Name of the application to uninstall

    Friend Shared mTimer As System.Windows.Forms.Timer
    ''' <summary>
    ''' Every LogError call adds one. Any non-zero value brings up the error dialog at the end.
    ''' </summary>
    Friend Shared ErrorCount As Int32

End Class
