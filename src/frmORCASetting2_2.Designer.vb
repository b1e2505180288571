<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmORCASetting2_2
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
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

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblIPAddress = New System.Windows.Forms.Label()
        Me.txtIPAddress = New System.Windows.Forms.TextBox()
        Me.lblPort = New System.Windows.Forms.Label()
        Me.txtPort = New System.Windows.Forms.TextBox()
        Me.lblDBName = New System.Windows.Forms.Label()
        Me.txtDBName = New System.Windows.Forms.TextBox()
        Me.lblUser = New System.Windows.Forms.Label()
        Me.txtUser = New System.Windows.Forms.TextBox()
        Me.lblPasswd = New System.Windows.Forms.Label()
        Me.txtPasswd = New System.Windows.Forms.TextBox()
        Me.lblKanjyaKeta = New System.Windows.Forms.Label()
        Me.txtKanjyaKeta = New System.Windows.Forms.TextBox()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblIPAddress
        '
        Me.lblIPAddress.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblIPAddress.Location = New System.Drawing.Point(12, 18)
        Me.lblIPAddress.Name = "lblIPAddress"
        Me.lblIPAddress.Size = New System.Drawing.Size(130, 20)
        Me.lblIPAddress.TabIndex = 0
        Me.lblIPAddress.Text = "サーバー"
        '
        'txtIPAddress
        '
        Me.txtIPAddress.Location = New System.Drawing.Point(150, 15)
        Me.txtIPAddress.Name = "txtIPAddress"
        Me.txtIPAddress.Size = New System.Drawing.Size(200, 22)
        Me.txtIPAddress.TabIndex = 1
        '
        'lblPort
        '
        Me.lblPort.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblPort.Location = New System.Drawing.Point(12, 50)
        Me.lblPort.Name = "lblPort"
        Me.lblPort.Size = New System.Drawing.Size(130, 20)
        Me.lblPort.TabIndex = 2
        Me.lblPort.Text = "ポート"
        '
        'txtPort
        '
        Me.txtPort.Location = New System.Drawing.Point(150, 47)
        Me.txtPort.Name = "txtPort"
        Me.txtPort.Size = New System.Drawing.Size(200, 22)
        Me.txtPort.TabIndex = 3
        '
        'lblDBName
        '
        Me.lblDBName.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblDBName.Location = New System.Drawing.Point(12, 82)
        Me.lblDBName.Name = "lblDBName"
        Me.lblDBName.Size = New System.Drawing.Size(130, 20)
        Me.lblDBName.TabIndex = 4
        Me.lblDBName.Text = "データベース"
        '
        'txtDBName
        '
        Me.txtDBName.Location = New System.Drawing.Point(150, 79)
        Me.txtDBName.Name = "txtDBName"
        Me.txtDBName.Size = New System.Drawing.Size(200, 22)
        Me.txtDBName.TabIndex = 5
        '
        'lblUser
        '
        Me.lblUser.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblUser.Location = New System.Drawing.Point(12, 114)
        Me.lblUser.Name = "lblUser"
        Me.lblUser.Size = New System.Drawing.Size(130, 20)
        Me.lblUser.TabIndex = 6
        Me.lblUser.Text = "ユーザー"
        '
        'txtUser
        '
        Me.txtUser.Location = New System.Drawing.Point(150, 111)
        Me.txtUser.Name = "txtUser"
        Me.txtUser.Size = New System.Drawing.Size(200, 22)
        Me.txtUser.TabIndex = 7
        '
        'lblPasswd
        '
        Me.lblPasswd.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblPasswd.Location = New System.Drawing.Point(12, 146)
        Me.lblPasswd.Name = "lblPasswd"
        Me.lblPasswd.Size = New System.Drawing.Size(130, 20)
        Me.lblPasswd.TabIndex = 8
        Me.lblPasswd.Text = "パスワード"
        '
        'txtPasswd
        '
        Me.txtPasswd.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPasswd.Location = New System.Drawing.Point(150, 143)
        Me.txtPasswd.Name = "txtPasswd"
        Me.txtPasswd.Size = New System.Drawing.Size(200, 22)
        Me.txtPasswd.TabIndex = 9
        '
        'lblKanjyaKeta
        '
        Me.lblKanjyaKeta.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblKanjyaKeta.Location = New System.Drawing.Point(12, 178)
        Me.lblKanjyaKeta.Name = "lblKanjyaKeta"
        Me.lblKanjyaKeta.Size = New System.Drawing.Size(130, 20)
        Me.lblKanjyaKeta.TabIndex = 10
        Me.lblKanjyaKeta.Text = "患者番号桁数"
        '
        'txtKanjyaKeta
        '
        Me.txtKanjyaKeta.Location = New System.Drawing.Point(150, 175)
        Me.txtKanjyaKeta.Name = "txtKanjyaKeta"
        Me.txtKanjyaKeta.Size = New System.Drawing.Size(200, 22)
        Me.txtKanjyaKeta.TabIndex = 11
        '
        'cmdOK
        '
        Me.cmdOK.Location = New System.Drawing.Point(174, 215)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(84, 32)
        Me.cmdOK.TabIndex = 12
        Me.cmdOK.Text = "OK"
        Me.cmdOK.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(266, 215)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(84, 32)
        Me.cmdCancel.TabIndex = 13
        Me.cmdCancel.Text = "キャンセル"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'frmORCASetting2_2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AcceptButton = Me.cmdOK
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(364, 259)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.txtKanjyaKeta)
        Me.Controls.Add(Me.lblKanjyaKeta)
        Me.Controls.Add(Me.txtPasswd)
        Me.Controls.Add(Me.lblPasswd)
        Me.Controls.Add(Me.txtUser)
        Me.Controls.Add(Me.lblUser)
        Me.Controls.Add(Me.txtDBName)
        Me.Controls.Add(Me.lblDBName)
        Me.Controls.Add(Me.txtPort)
        Me.Controls.Add(Me.lblPort)
        Me.Controls.Add(Me.txtIPAddress)
        Me.Controls.Add(Me.lblIPAddress)
        Me.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmORCASetting2_2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "ORCA設定"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblIPAddress As System.Windows.Forms.Label
    Friend WithEvents txtIPAddress As System.Windows.Forms.TextBox
    Friend WithEvents lblPort As System.Windows.Forms.Label
    Friend WithEvents txtPort As System.Windows.Forms.TextBox
    Friend WithEvents lblDBName As System.Windows.Forms.Label
    Friend WithEvents txtDBName As System.Windows.Forms.TextBox
    Friend WithEvents lblUser As System.Windows.Forms.Label
    Friend WithEvents txtUser As System.Windows.Forms.TextBox
    Friend WithEvents lblPasswd As System.Windows.Forms.Label
    Friend WithEvents txtPasswd As System.Windows.Forms.TextBox
    Friend WithEvents lblKanjyaKeta As System.Windows.Forms.Label
    Friend WithEvents txtKanjyaKeta As System.Windows.Forms.TextBox
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
End Class
