Imports System.IO

''' <summary>
''' ASX's options, kept as "name=value" lines in ASX.cfg in the ASX application-data folder. When
''' ASX.cfg is missing, LoadOptions starts from DefaultOptions.cfg in the same folder.
''' </summary>
Public Class ASXOptionSet

    Private ReadOnly mOptions As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)

    ''' <summary>The option's value as text; Nothing when it is not set.</summary>
    Public ReadOnly Property Item(ByVal name As String) As String
        Get
            Dim value As String = Nothing
            SyncLock mOptions
                mOptions.TryGetValue(name, value)
            End SyncLock
            Return value
        End Get
    End Property

    Public Sub SetOption(ByVal name As String, ByVal value As Object)
        SyncLock mOptions
            mOptions(name) = CStr(value)
        End SyncLock
    End Sub

    Public Sub LoadOptions()
        Dim folder = FilesDB.Get_ASX_AppData_Folder()
        Dim optionsFile = folder & "ASX.cfg"
        If Not File.Exists(optionsFile) Then optionsFile = folder & "DefaultOptions.cfg"
        SyncLock mOptions
            mOptions.Clear()
            For Each line In File.ReadAllLines(optionsFile)
                Dim equals = line.IndexOf("="c)
                If equals > 0 Then mOptions(line.Substring(0, equals).Trim) = line.Substring(equals + 1).Trim
            Next
        End SyncLock
    End Sub

    Public Sub SaveOptions()
        Dim folder = FilesDB.Get_ASX_AppData_Folder()
        Directory.CreateDirectory(folder)
        SyncLock mOptions
            File.WriteAllLines(folder & "ASX.cfg", mOptions.Select(Function(o) o.Key & "=" & o.Value))
        End SyncLock
    End Sub
End Class
