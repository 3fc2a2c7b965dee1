Imports Utility
Imports System.IO
Imports Microsoft.Win32

''' <summary>
''' What the tests lay out as the installer and the simulator would: folders, registry values and a
''' log for Utility.Logging.
''' </summary>
Public Module Stand

    Public Const XEngineKey As String = "Software\DraroFen\XEngine"

    Public Function NewFolder() As String
        Dim folder = Path.Combine(Path.GetTempPath(), "xengine-test-" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(folder)
        Logging.Init(Path.Combine(folder, "test.log"))
        Return folder
    End Function

    ''' <summary>Sets (or with Nothing deletes) a value under HKCU\key, or under hive\key; returns the value it had.</summary>
    Public Function SetValue(ByVal key As String, ByVal name As String, ByVal value As String, Optional ByVal hive As RegistryKey = Nothing) As String
        Using k = If(hive, Registry.CurrentUser).CreateSubKey(key)
            Dim old = CStr(k.GetValue(name))
            If value Is Nothing Then k.DeleteValue(name, False) Else k.SetValue(name, value)
            Return old
        End Using
    End Function

    ''' <summary>Writes a file, making its folder first.</summary>
    Public Sub WriteFile(ByVal filePath As String, ByVal content As Byte())
        Directory.CreateDirectory(Path.GetDirectoryName(filePath))
        File.WriteAllBytes(filePath, content)
    End Sub
End Module
