''' <summary>
''' Collects a license key typed or pasted into four text boxes and hands it back through public
''' fields. Typing moves focus forward when a box reaches 6 characters or a hyphen is pressed in one
''' of the first three boxes. Text longer than 10 characters in the first box is treated as a whole
''' key and split across the boxes. OK uppercases the parts, joins them with hyphens into ThisKey
''' and closes the form; Cancel only sets Cancel and closes.
''' </summary>
Public Class LicenseEntry

    Public ThisKey As String = Nothing
    Public Cancel As Boolean = False

    ''' <summary>
    ''' Set while a pasted key is being split, so that writing TextBox1 inside its own TextChanged
    ''' handler does not start another split or an auto-advance.
    ''' </summary>
    Private bPastingLicense As Boolean
    Private licArray() As String

    Public Sub New()

        Me.InitializeComponent()

    End Sub

    ''' <summary>
    ''' Splits on hyphens and fills all four boxes only when there are exactly four parts, for
    ''' example "ab12cd-ef34gh-ij56kl-mn78op"; any other count leaves the boxes untouched and
    ''' returns False.
    ''' </summary>
    Private Function pasteLicense(ByVal value As String) As Boolean
        'This logic will be used when a string greater than 10 characters long is pasted into the license textbox1. This string will be broken up into separate groups and put in the appropriate box
        licArray = value.Split(New Char() {"-"c})

        If Not licArray Is Nothing Then
            If licArray.Length = 4 Then
                Me.TextBox1.Text = licArray(0).Trim
                Me.TextBox2.Text = licArray(1).Trim
                Me.TextBox3.Text = licArray(2).Trim
                Me.TextBox4.Text = licArray(3).Trim
                Return True
            Else
                Return False
            End If
        Else
            Return False
        End If
    End Function

    Private Sub LicenseEntry_KeyPress1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        ' A hyphen moves focus to the next box and is replaced by a null character, so it is not
        ' typed into this box.
        If e.KeyChar = "-" Then
            Me.SelectNextControl(Me.TextBox1, True, True, False, True)
            e.KeyChar = Nothing
        End If
    End Sub

    Private Sub LicenseEntry_KeyPress2(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox2.KeyPress
        If e.KeyChar = "-" Then
            Me.SelectNextControl(Me.TextBox2, True, True, False, True)
            e.KeyChar = Nothing
        End If
    End Sub

    Private Sub LicenseEntry_KeyPress3(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox3.KeyPress
        If e.KeyChar = "-" Then
            Me.SelectNextControl(Me.TextBox3, True, True, False, True)
            e.KeyChar = Nothing
        End If
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        If Not bPastingLicense Then
            ' Six typed characters never reach 11, so only a paste can reach this branch.
            If Me.TextBox1.Text.Length > 10 Then
                'I assume they are trying to paste a full license into the box. Kick off the paste.
                Me.bPastingLicense = True

                Dim b As Boolean = pasteLicense(Me.TextBox1.Text.Trim)

                ' On a failed split, only the first 6 characters of the pasted text stay in
                ' TextBox1 and the other three boxes are cleared.
                If Not b Then
                    'fail on the paste
                    Me.TextBox1.Text = Mid(Me.TextBox1.Text, 1, 6)
                    Me.TextBox2.Text = ""
                    Me.TextBox3.Text = ""
                    Me.TextBox4.Text = ""
                End If

                Me.bPastingLicense = False
            ElseIf Me.TextBox1.Text.Length = 6 Then
                '6 characters have been typed. Move to the next tb
                Me.SelectNextControl(Me.TextBox1, True, True, False, True)
            End If
        End If
    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        If Me.TextBox2.Text.Length = 6 Then
            Me.SelectNextControl(Me.TextBox2, True, True, False, True)
        End If
    End Sub

    Private Sub TextBox3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged
        If Me.TextBox3.Text.Length = 6 Then
            Me.SelectNextControl(Me.TextBox3, True, True, False, True)
        End If
    End Sub

    Private Sub btn_ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ok.Click
        'convert all to upper case
        Me.TextBox1.Text = UCase(Me.TextBox1.Text)
        Me.TextBox2.Text = UCase(Me.TextBox2.Text)
        Me.TextBox3.Text = UCase(Me.TextBox3.Text)
        Me.TextBox4.Text = UCase(Me.TextBox4.Text)

        ' For example, parts "ab12cd", "ef34gh", "ij56kl" and "mn78op" give
        ' "AB12CD-EF34GH-IJ56KL-MN78OP".
        Me.ThisKey = Me.TextBox1.Text & "-" & Me.TextBox2.Text & "-" & Me.TextBox3.Text & "-" & Me.TextBox4.Text
        Me.Cancel = False
        Me.Close()
    End Sub

    Private Sub btn_cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_cancel.Click
        Me.Cancel = True
        Me.Close()
    End Sub
End Class
