''' <summary>
''' What XEngine and the modules it loads share: the loaded modules, the install folder, the link
''' to the simulator and the shutdown flag.
''' </summary>
Public Module GlobalData
    Public ModuleList() As String
    ''' <summary>"True" or "False" per module, in ModuleList's order.</summary>
    Public ModuleTrigger() As String
    Public ModuleInstance() As Module_Interface
    ''' <summary>XEngine's install folder, ending in a separator.</summary>
    Public GlobalRootFolder As String
    Public FSIO As FSInterface.MainInterface
    Public ForceShutDown As Boolean = False
    Public currDPIValue As Single
    Public autoScaleSize As Single
    Public appPath As String
    Public teststring As String
    Public WMMObject As WorldData.WMM
    ''' <summary>A module to trigger in place of module 0; -1 for none.</summary>
    Public StraightToModuleNumber As Integer = -1
    ''' <summary>The first radius (nautical miles) the closest-station scan tries; it doubles until a station is in range.</summary>
    Public ForcedScanRange As Integer = 50
End Module
