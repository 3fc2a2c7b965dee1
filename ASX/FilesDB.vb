''' <summary>
''' Where ASX keeps its files.
''' </summary>
Public Class FilesDB

    ''' <summary>The user's application data plus "DraroFen\XEngine\ASX\", where XUninstall looks for it.</summary>
    Public Shared Function Get_ASX_AppData_Folder() As String
        Return Utility.Misc.Get_AppData_Folder() & "DraroFen\XEngine\ASX\"
    End Function
End Class
