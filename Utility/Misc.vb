Imports System.Reflection

''' <summary>
''' Assembly and path helpers for XEngine's start-up.
''' </summary>
Public Class Misc

    ''' <summary>
    ''' True when an assembly of that name can be loaded and its version is exactly the one given.
    ''' </summary>
    Public Shared Function Verify_Assembly_Exists(ByVal name As String, ByVal version As String) As Boolean
        Try
            Dim found As Assembly = Assembly.Load(New AssemblyName(name) With {.Version = New Version(version)})
            Return found.GetName().Version.ToString = version
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' The user's application-data folder, ending in a path separator.
    ''' </summary>
    Public Shared Function Get_AppData_Folder() As String
        Return FormatPath(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData))
    End Function

    ''' <summary>
    ''' The path ending in a separator, so that names can be appended to it; Nothing stays Nothing.
    ''' </summary>
    Public Shared Function FormatPath(ByVal path As String) As String
        If path Is Nothing Then Return Nothing
        If path.EndsWith("\") OrElse path.EndsWith("/") Then Return path
        Return path & "\"
    End Function
End Class
