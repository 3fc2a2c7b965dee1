Namespace Global.XEngine_UI

    ''' <summary>
    ''' The start-up window: what XEngine is doing and how far it has got.
    ''' </summary>
    Public Class Splash
        Inherits Form

        Friend ReadOnly lbl_Status As New Label With {.Dock = DockStyle.Top, .Height = 40, .TextAlign = ContentAlignment.MiddleCenter, .Text = "Starting"}
        Friend ReadOnly pb_Progress As New ProgressBar With {.Dock = DockStyle.Bottom, .Height = 20, .Minimum = 0, .Maximum = 100}

        Public Sub New()
            Text = "XEngine"
            FormBorderStyle = FormBorderStyle.FixedToolWindow
            StartPosition = FormStartPosition.CenterScreen
            ClientSize = New Size(360, 70)
            TopMost = True
            Controls.Add(lbl_Status)
            Controls.Add(pb_Progress)
        End Sub

        Public Sub UpdateSplashItems(ByVal percent As Integer, ByVal text As String)
            ' ProgressBar.Value throws when set outside Minimum to Maximum, so the percentage is
            ' clamped first; 120 becomes 100 and -5 becomes 0.
            pb_Progress.Value = Math.Max(0, Math.Min(100, percent))
            lbl_Status.Text = text
            ' Repaints at once, since the UI thread may stay busy afterwards, such as when
            ' LoadModules runs right after the 99% update.
            lbl_Status.Refresh()
        End Sub
    End Class
End Namespace
