<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm90DB切替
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm90DB切替))
        Me.cmbDBPATH = New System.Windows.Forms.ComboBox()
        Me.btnSTART = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnCANCEL = New System.Windows.Forms.Button()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lblERRMSG = New System.Windows.Forms.ToolStripStatusLabel()
        Me.txtEDATE = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.chkDEMO = New System.Windows.Forms.CheckBox()
        Me.chkOFFNAVI = New System.Windows.Forms.CheckBox()
        Me.chkNSIPS = New System.Windows.Forms.CheckBox()
        Me.chkPRINTER = New System.Windows.Forms.CheckBox()
        Me.chkSVRUPL = New System.Windows.Forms.CheckBox()
        Me.txtPOSNO = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmbDBPATH
        '
        Me.cmbDBPATH.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.cmbDBPATH.FormattingEnabled = True
        Me.cmbDBPATH.Location = New System.Drawing.Point(24, 81)
        Me.cmbDBPATH.Name = "cmbDBPATH"
        Me.cmbDBPATH.Size = New System.Drawing.Size(307, 24)
        Me.cmbDBPATH.TabIndex = 0
        '
        'btnSTART
        '
        Me.btnSTART.BackColor = System.Drawing.Color.DarkSlateGray
        Me.btnSTART.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSTART.ForeColor = System.Drawing.Color.White
        Me.btnSTART.Location = New System.Drawing.Point(253, 247)
        Me.btnSTART.Name = "btnSTART"
        Me.btnSTART.Size = New System.Drawing.Size(86, 53)
        Me.btnSTART.TabIndex = 1
        Me.btnSTART.Text = "開　始"
        Me.btnSTART.UseVisualStyleBackColor = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(25, 57)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(175, 23)
        Me.Label6.TabIndex = 4397
        Me.Label6.Text = "店舗を選んでください。"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Honeydew
        Me.Label1.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(2, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(357, 30)
        Me.Label1.TabIndex = 4398
        Me.Label1.Text = "開発モードで起動しています。"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnCANCEL
        '
        Me.btnCANCEL.BackColor = System.Drawing.Color.DarkSlateGray
        Me.btnCANCEL.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCANCEL.ForeColor = System.Drawing.Color.White
        Me.btnCANCEL.Location = New System.Drawing.Point(161, 247)
        Me.btnCANCEL.Name = "btnCANCEL"
        Me.btnCANCEL.Size = New System.Drawing.Size(86, 53)
        Me.btnCANCEL.TabIndex = 4400
        Me.btnCANCEL.Text = "中　止"
        Me.btnCANCEL.UseVisualStyleBackColor = False
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblERRMSG})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 308)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(360, 30)
        Me.StatusStrip1.TabIndex = 4411
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'lblERRMSG
        '
        Me.lblERRMSG.AutoSize = False
        Me.lblERRMSG.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblERRMSG.ForeColor = System.Drawing.Color.Red
        Me.lblERRMSG.Name = "lblERRMSG"
        Me.lblERRMSG.Size = New System.Drawing.Size(300, 25)
        Me.lblERRMSG.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtEDATE
        '
        Me.txtEDATE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEDATE.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtEDATE.Location = New System.Drawing.Point(126, 115)
        Me.txtEDATE.Name = "txtEDATE"
        Me.txtEDATE.Size = New System.Drawing.Size(100, 23)
        Me.txtEDATE.TabIndex = 4403
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(80, 118)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(44, 18)
        Me.Label2.TabIndex = 4402
        Me.Label2.Text = "営業日"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkDEMO
        '
        Me.chkDEMO.AutoSize = True
        Me.chkDEMO.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkDEMO.Location = New System.Drawing.Point(23, 117)
        Me.chkDEMO.Name = "chkDEMO"
        Me.chkDEMO.Size = New System.Drawing.Size(51, 22)
        Me.chkDEMO.TabIndex = 4401
        Me.chkDEMO.Text = "デモ"
        Me.chkDEMO.UseVisualStyleBackColor = True
        '
        'chkOFFNAVI
        '
        Me.chkOFFNAVI.AutoSize = True
        Me.chkOFFNAVI.Checked = True
        Me.chkOFFNAVI.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkOFFNAVI.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkOFFNAVI.Location = New System.Drawing.Point(23, 150)
        Me.chkOFFNAVI.Name = "chkOFFNAVI"
        Me.chkOFFNAVI.Size = New System.Drawing.Size(267, 22)
        Me.chkOFFNAVI.TabIndex = 4412
        Me.chkOFFNAVI.Text = "C:\IxneVik\DBM\offnavi.txt の設定で起動"
        Me.chkOFFNAVI.UseVisualStyleBackColor = True
        '
        'chkNSIPS
        '
        Me.chkNSIPS.AutoSize = True
        Me.chkNSIPS.Checked = True
        Me.chkNSIPS.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkNSIPS.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkNSIPS.Location = New System.Drawing.Point(23, 170)
        Me.chkNSIPS.Name = "chkNSIPS"
        Me.chkNSIPS.Size = New System.Drawing.Size(267, 22)
        Me.chkNSIPS.TabIndex = 4413
        Me.chkNSIPS.Text = "NSIPSフォルダを C:\NSIPS\SIPS1 で起動"
        Me.chkNSIPS.UseVisualStyleBackColor = True
        '
        'chkPRINTER
        '
        Me.chkPRINTER.AutoSize = True
        Me.chkPRINTER.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkPRINTER.Location = New System.Drawing.Point(23, 190)
        Me.chkPRINTER.Name = "chkPRINTER"
        Me.chkPRINTER.Size = New System.Drawing.Size(219, 22)
        Me.chkPRINTER.TabIndex = 4414
        Me.chkPRINTER.Text = "実際のレシートプリンタを使用する"
        Me.chkPRINTER.UseVisualStyleBackColor = True
        '
        'chkSVRUPL
        '
        Me.chkSVRUPL.AutoSize = True
        Me.chkSVRUPL.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.chkSVRUPL.Location = New System.Drawing.Point(23, 210)
        Me.chkSVRUPL.Name = "chkSVRUPL"
        Me.chkSVRUPL.Size = New System.Drawing.Size(255, 22)
        Me.chkSVRUPL.TabIndex = 4415
        Me.chkSVRUPL.Text = "本当のサーバアップロードチェーンを使う"
        Me.chkSVRUPL.UseVisualStyleBackColor = True
        '
        'txtPOSNO
        '
        Me.txtPOSNO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPOSNO.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtPOSNO.Location = New System.Drawing.Point(295, 115)
        Me.txtPOSNO.Name = "txtPOSNO"
        Me.txtPOSNO.Size = New System.Drawing.Size(36, 23)
        Me.txtPOSNO.TabIndex = 4417
        Me.txtPOSNO.Text = "1"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(236, 118)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(53, 18)
        Me.Label3.TabIndex = 4416
        Me.Label3.Text = "POS-No"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frm90DB切替
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.ClientSize = New System.Drawing.Size(360, 338)
        Me.ControlBox = False
        Me.Controls.Add(Me.txtPOSNO)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.chkSVRUPL)
        Me.Controls.Add(Me.chkPRINTER)
        Me.Controls.Add(Me.chkNSIPS)
        Me.Controls.Add(Me.chkOFFNAVI)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.txtEDATE)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.chkDEMO)
        Me.Controls.Add(Me.btnCANCEL)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.btnSTART)
        Me.Controls.Add(Me.cmbDBPATH)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frm90DB切替"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ONレジ　DB切替"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents cmbDBPATH As ComboBox
    Friend WithEvents btnSTART As Button
    Friend WithEvents Label6 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents btnCANCEL As Button
    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents lblERRMSG As ToolStripStatusLabel
    Friend WithEvents txtEDATE As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents chkDEMO As CheckBox
    Friend WithEvents chkOFFNAVI As CheckBox
    Friend WithEvents chkNSIPS As CheckBox
    Friend WithEvents chkPRINTER As CheckBox
    Friend WithEvents chkSVRUPL As CheckBox
    Friend WithEvents txtPOSNO As TextBox
    Friend WithEvents Label3 As Label
End Class
