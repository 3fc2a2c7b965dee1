<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WizardForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(WizardForm))
        Me.txt_Title = New System.Windows.Forms.Label
        Me.txt_detail = New System.Windows.Forms.Label
        Me.btn_Next = New System.Windows.Forms.Button
        Me.btn_Previous = New System.Windows.Forms.Button
        Me.rb_Append = New System.Windows.Forms.RadioButton
        Me.rb_Insert = New System.Windows.Forms.RadioButton
        Me.cb_WindowNumber = New System.Windows.Forms.ComboBox
        Me.lbl_WindowNumber = New System.Windows.Forms.Label
        Me.rb_Uninstall = New System.Windows.Forms.RadioButton
        Me.SuspendLayout()
        '
        'txt_Title
        '
        Me.txt_Title.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Title.Location = New System.Drawing.Point(76, 9)
        Me.txt_Title.Name = "txt_Title"
        Me.txt_Title.Size = New System.Drawing.Size(449, 43)
        Me.txt_Title.TabIndex = 0
        Me.txt_Title.Text = "Label1"
        '
        'txt_detail
        '
        Me.txt_detail.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_detail.Location = New System.Drawing.Point(76, 62)
        Me.txt_detail.Name = "txt_detail"
        Me.txt_detail.Size = New System.Drawing.Size(449, 186)
        Me.txt_detail.TabIndex = 1
        Me.txt_detail.Text = "Label2"
        '
        'btn_Next
        '
        Me.btn_Next.Location = New System.Drawing.Point(453, 312)
        Me.btn_Next.Name = "btn_Next"
        Me.btn_Next.Size = New System.Drawing.Size(76, 25)
        Me.btn_Next.TabIndex = 2
        Me.btn_Next.Text = "Next >"
        Me.btn_Next.UseVisualStyleBackColor = True
        '
        'btn_Previous
        '
        Me.btn_Previous.Location = New System.Drawing.Point(371, 312)
        Me.btn_Previous.Name = "btn_Previous"
        Me.btn_Previous.Size = New System.Drawing.Size(76, 25)
        Me.btn_Previous.TabIndex = 3
        Me.btn_Previous.Text = "< Previous"
        Me.btn_Previous.UseVisualStyleBackColor = True
        '
        'rb_Append
        '
        Me.rb_Append.AutoSize = True
        Me.rb_Append.Location = New System.Drawing.Point(189, 231)
        Me.rb_Append.Name = "rb_Append"
        Me.rb_Append.Size = New System.Drawing.Size(99, 17)
        Me.rb_Append.TabIndex = 4
        Me.rb_Append.TabStop = True
        Me.rb_Append.Text = "APPEND Mode"
        Me.rb_Append.UseVisualStyleBackColor = True
        '
        'rb_Insert
        '
        Me.rb_Insert.AutoSize = True
        Me.rb_Insert.Checked = True
        Me.rb_Insert.Location = New System.Drawing.Point(189, 254)
        Me.rb_Insert.Name = "rb_Insert"
        Me.rb_Insert.Size = New System.Drawing.Size(95, 17)
        Me.rb_Insert.TabIndex = 5
        Me.rb_Insert.TabStop = True
        Me.rb_Insert.Text = "INSERT Mode"
        Me.rb_Insert.UseVisualStyleBackColor = True
        '
        'cb_WindowNumber
        '
        Me.cb_WindowNumber.FormattingEnabled = True
        Me.cb_WindowNumber.Items.AddRange(New Object() {"2", "3", "4", "5", "6", "7", "8", "9"})
        Me.cb_WindowNumber.Location = New System.Drawing.Point(398, 253)
        Me.cb_WindowNumber.Name = "cb_WindowNumber"
        Me.cb_WindowNumber.Size = New System.Drawing.Size(48, 21)
        Me.cb_WindowNumber.TabIndex = 6
        '
        'lbl_WindowNumber
        '
        Me.lbl_WindowNumber.AutoSize = True
        Me.lbl_WindowNumber.Location = New System.Drawing.Point(303, 256)
        Me.lbl_WindowNumber.Name = "lbl_WindowNumber"
        Me.lbl_WindowNumber.Size = New System.Drawing.Size(89, 13)
        Me.lbl_WindowNumber.TabIndex = 7
        Me.lbl_WindowNumber.Text = "Window Number:"
        '
        'rb_Uninstall
        '
        Me.rb_Uninstall.AutoSize = True
        Me.rb_Uninstall.Location = New System.Drawing.Point(189, 277)
        Me.rb_Uninstall.Name = "rb_Uninstall"
        Me.rb_Uninstall.Size = New System.Drawing.Size(115, 17)
        Me.rb_Uninstall.TabIndex = 8
        Me.rb_Uninstall.Text = "UNINSTALL Mode"
        Me.rb_Uninstall.UseVisualStyleBackColor = True
        '
        'WizardForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(602, 341)
        Me.Controls.Add(Me.rb_Uninstall)
        Me.Controls.Add(Me.lbl_WindowNumber)
        Me.Controls.Add(Me.cb_WindowNumber)
        Me.Controls.Add(Me.rb_Insert)
        Me.Controls.Add(Me.rb_Append)
        Me.Controls.Add(Me.btn_Previous)
        Me.Controls.Add(Me.btn_Next)
        Me.Controls.Add(Me.txt_detail)
        Me.Controls.Add(Me.txt_Title)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "WizardForm"
        Me.Text = "XGauge Installation Wizard"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txt_Title As System.Windows.Forms.Label
    Friend WithEvents txt_detail As System.Windows.Forms.Label
    Friend WithEvents btn_Next As System.Windows.Forms.Button
    Friend WithEvents btn_Previous As System.Windows.Forms.Button
    Friend WithEvents rb_Append As System.Windows.Forms.RadioButton
    Friend WithEvents rb_Insert As System.Windows.Forms.RadioButton
    Friend WithEvents cb_WindowNumber As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_WindowNumber As System.Windows.Forms.Label
    Friend WithEvents rb_Uninstall As System.Windows.Forms.RadioButton

End Class
