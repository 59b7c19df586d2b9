<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Flash_Radio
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Flash_Radio))
        Me.BTN_Flash_Radio = New System.Windows.Forms.Button()
        Me.BTN_radio_Browse = New System.Windows.Forms.Button()
        Me.lbl_radio_location = New System.Windows.Forms.Label()
        Me.TB_radio_Location = New System.Windows.Forms.TextBox()
        Me.TB_MD5 = New System.Windows.Forms.TextBox()
        Me.lbl_radio_md5 = New System.Windows.Forms.Label()
        Me.CB_MD5 = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        '
        'BTN_Flash_Radio
        '
        Me.BTN_Flash_Radio.Location = New System.Drawing.Point(228, 87)
        Me.BTN_Flash_Radio.Name = "BTN_Flash_Radio"
        Me.BTN_Flash_Radio.Size = New System.Drawing.Size(75, 23)
        Me.BTN_Flash_Radio.TabIndex = 0
        Me.BTN_Flash_Radio.Text = "Flash"
        Me.BTN_Flash_Radio.UseVisualStyleBackColor = True
        '
        'BTN_radio_Browse
        '
        Me.BTN_radio_Browse.Location = New System.Drawing.Point(228, 23)
        Me.BTN_radio_Browse.Name = "BTN_radio_Browse"
        Me.BTN_radio_Browse.Size = New System.Drawing.Size(75, 23)
        Me.BTN_radio_Browse.TabIndex = 5
        Me.BTN_radio_Browse.Text = "Browse"
        Me.BTN_radio_Browse.UseVisualStyleBackColor = True
        '
        'lbl_radio_location
        '
        Me.lbl_radio_location.AutoSize = True
        Me.lbl_radio_location.Location = New System.Drawing.Point(12, 9)
        Me.lbl_radio_location.Name = "lbl_radio_location"
        Me.lbl_radio_location.Size = New System.Drawing.Size(74, 13)
        Me.lbl_radio_location.TabIndex = 4
        Me.lbl_radio_location.Text = "radio Location"
        '
        'TB_radio_Location
        '
        Me.TB_radio_Location.Enabled = False
        Me.TB_radio_Location.Location = New System.Drawing.Point(12, 25)
        Me.TB_radio_Location.Name = "TB_radio_Location"
        Me.TB_radio_Location.Size = New System.Drawing.Size(210, 20)
        Me.TB_radio_Location.TabIndex = 3
        '
        'TB_MD5
        '
        Me.TB_MD5.Location = New System.Drawing.Point(12, 87)
        Me.TB_MD5.Name = "TB_MD5"
        Me.TB_MD5.Size = New System.Drawing.Size(210, 20)
        Me.TB_MD5.TabIndex = 6
        '
        'lbl_radio_md5
        '
        Me.lbl_radio_md5.AutoSize = True
        Me.lbl_radio_md5.Location = New System.Drawing.Point(12, 71)
        Me.lbl_radio_md5.Name = "lbl_radio_md5"
        Me.lbl_radio_md5.Size = New System.Drawing.Size(56, 13)
        Me.lbl_radio_md5.TabIndex = 4
        Me.lbl_radio_md5.Text = "radio MD5"
        '
        'CB_MD5
        '
        Me.CB_MD5.AutoSize = True
        Me.CB_MD5.Checked = True
        Me.CB_MD5.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CB_MD5.Location = New System.Drawing.Point(15, 51)
        Me.CB_MD5.Name = "CB_MD5"
        Me.CB_MD5.Size = New System.Drawing.Size(187, 17)
        Me.CB_MD5.TabIndex = 7
        Me.CB_MD5.Text = "Check MD5 before flashing radio?"
        Me.CB_MD5.UseVisualStyleBackColor = True
        '
        'Flash_Radio
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(318, 118)
        Me.Controls.Add(Me.CB_MD5)
        Me.Controls.Add(Me.TB_MD5)
        Me.Controls.Add(Me.BTN_radio_Browse)
        Me.Controls.Add(Me.lbl_radio_md5)
        Me.Controls.Add(Me.lbl_radio_location)
        Me.Controls.Add(Me.TB_radio_Location)
        Me.Controls.Add(Me.BTN_Flash_Radio)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Flash_Radio"
        Me.Text = "Flash Radio"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents BTN_Flash_Radio As System.Windows.Forms.Button
    Friend WithEvents BTN_radio_Browse As System.Windows.Forms.Button
    Friend WithEvents lbl_radio_location As System.Windows.Forms.Label
    Friend WithEvents TB_radio_Location As System.Windows.Forms.TextBox
    Friend WithEvents TB_MD5 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_radio_md5 As System.Windows.Forms.Label
    Friend WithEvents CB_MD5 As System.Windows.Forms.CheckBox
End Class
