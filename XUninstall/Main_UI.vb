''' <summary>
''' Form that shows the uninstall header with the application name from XUninstall_Data and creates
''' XUninstall_Main on load; Cancel ends the process immediately.
''' </summary>
Public Class Main_UI

    'Variables
    Private mXUninstallMain As XUninstall_Main

    Private Sub Main_UI_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        lbl_Header.Text = "Uninstalling " & XUninstall_Data.AppName
        mXUninstallMain = New XUninstall_Main

    End Sub
    Private Sub btn_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Cancel.Click
        End
    End Sub

End Class
