Partial Class frm23処方せん照会
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm23処方せん照会))
        Me.picBC_READER.TabStop = False
        Me.lblYOBIDASHI.BackColor = System.Drawing.Color.White
        Me.lblYOBIDASHI.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblYOBIDASHI.Location = New System.Drawing.Point(856, 191)
        Me.lblYOBIDASHI.Name = "lblYOBIDASHI"
        Me.lblYOBIDASHI.Size = New System.Drawing.Size(210, 28)
        Me.lblYOBIDASHI.TabIndex = 4342
        Me.lblYOBIDASHI.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Panel5.Controls.Add(Me.Label9)
        Me.Panel5.Location = New System.Drawing.Point(0, 10)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(1366, 100)
        Me.Panel5.TabIndex = 4341
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("メイリオ", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(64, 14)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(434, 62)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "セルフ精算機"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblGUIDE
        '
        Me.lblGUIDE.BackColor = System.Drawing.Color.White
        Me.lblGUIDE.Font = New System.Drawing.Font("メイリオ", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGUIDE.Location = New System.Drawing.Point(30, 150)
        Me.lblGUIDE.Name = "lblGUIDE"
        Me.lblGUIDE.Size = New System.Drawing.Size(820, 70)
        Me.lblGUIDE.TabIndex = 12
        Me.lblGUIDE.Text = " 受付票のバーコードを読ませてください。"
        Me.lblGUIDE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnSEIKYU
        '
        Me.btnSEIKYU.BackColor = System.Drawing.Color.MidnightBlue
        Me.btnSEIKYU.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSEIKYU.ForeColor = System.Drawing.Color.White
        Me.btnSEIKYU.Location = New System.Drawing.Point(1008, 635)
        Me.btnSEIKYU.Name = "btnSEIKYU"
        Me.btnSEIKYU.Size = New System.Drawing.Size(70, 70)
        Me.btnSEIKYU.TabIndex = 10318
        Me.btnSEIKYU.Text = "請求票" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "印刷"
        Me.btnSEIKYU.UseVisualStyleBackColor = False
        '
        'lblKAKUNIN1
        '
        Me.lblKAKUNIN1.BackColor = System.Drawing.Color.Gray
        Me.lblKAKUNIN1.Location = New System.Drawing.Point(833, 717)
        Me.lblKAKUNIN1.Name = "lblKAKUNIN1"
        Me.lblKAKUNIN1.Size = New System.Drawing.Size(8, 8)
        Me.lblKAKUNIN1.TabIndex = 10319
        '
        'frm23処方せん照会
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.ClientSize = New System.Drawing.Size(1364, 766)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblKAKUNIN1)
        Me.Controls.Add(Me.btnSEIKYU)
        Me.Controls.Add(Me.pnlSELF_MODE)
        Me.Controls.Add(Me.lblKOSIN)
        Me.Controls.Add(Me.pnlMEMOMSG)
        Me.Controls.Add(Me.btnICHIBU)
        Me.Controls.Add(Me.picSANT_ON)
        Me.Controls.Add(Me.picSANT_OFF)
        Me.Controls.Add(Me.btnREFRESH)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.picJYOEN0_ON)
        Me.Controls.Add(Me.picJYOKEN0_OFF)
        Me.Controls.Add(Me.lblSELKENSU)
        Me.Controls.Add(Me.txtFOCUS)
        Me.Controls.Add(Me.btnKENSAKU_KAIJO)
        Me.Controls.Add(Me.picMISYU_ON)
        Me.Controls.Add(Me.picMISYU_OFF)
        Me.Controls.Add(Me.picKAKO_ON)
        Me.Controls.Add(Me.picKAKO_OFF)
        Me.Controls.Add(Me.picTODAY_ON)
        Me.Controls.Add(Me.picTODAY_OFF)
        Me.Controls.Add(Me.lblKAKE)
        Me.Controls.Add(Me.lblREFRESH)
        Me.Controls.Add(Me.picURIKAKE_ON)
        Me.Controls.Add(Me.picURIKAKE_OFF)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.pnlUKETSUKE)
        Me.Controls.Add(Me.pnlJYOKEN)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.picNYUKIN_ON)
        Me.Controls.Add(Me.picNYUKIN_OFF)
        Me.Controls.Add(Me.Label64)
        Me.Controls.Add(Me.Label63)
        Me.Controls.Add(Me.picJYOEN2_ON)
        Me.Controls.Add(Me.picJYOEN2_OFF)
        Me.Controls.Add(Me.picJYOEN1_ON)
        Me.Controls.Add(Me.picJYOEN1_OFF)
        Me.Controls.Add(Me.btnCLOSE)
        Me.Controls.Add(Me.btnRIREKI)
        Me.Controls.Add(Me.btnSENTAKU)
        Me.Controls.Add(Me.lblPAGE)
        Me.Controls.Add(Me.btnDOWN)
        Me.Controls.Add(Me.btnUP)
        Me.Controls.Add(Me.btnKAKESET)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label229)
        Me.Controls.Add(Me.Label228)
        Me.Controls.Add(Me.picPINS6)
        Me.Controls.Add(Me.picPINS5)
        Me.Controls.Add(Me.picPINS4)
        Me.Controls.Add(Me.picPINS3)
        Me.Controls.Add(Me.picPINS2)
        Me.Controls.Add(Me.picPINS1)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.lblHYOUI)
        Me.Controls.Add(Me.btnMEMO)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm23処方せん照会"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        CType(Me.picPINS1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPINS2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPINS3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPINS4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPINS5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPINS6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.picDRWOPEN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picNYUKIN_ON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picNYUKIN_OFF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picJYOEN3_ON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picJYOEN3_OFF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picJYOEN2_ON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picJYOEN2_OFF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picJYOEN1_ON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picJYOEN1_OFF, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.pnlMEMO10.ResumeLayout(False)
        Me.pnlMEMO10.PerformLayout()
        CType(Me.picMEMO10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlMEMO9.ResumeLayout(False)
        Me.pnlMEMO9.PerformLayout()
        CType(Me.picMEMO9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlMEMO8.ResumeLayout(False)
        Me.pnlMEMO8.PerformLayout()
        CType(Me.picMEMO8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlMEMO7.ResumeLayout(False)
        Me.pnlMEMO7.PerformLayout()
        CType(Me.picMEMO7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlMEMO6.ResumeLayout(False)
        Me.pnlMEMO6.PerformLayout()
        CType(Me.picMEMO6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlMEMO5.ResumeLayout(False)
        Me.pnlMEMO5.PerformLayout()
        CType(Me.picMEMO5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlMEMO4.ResumeLayout(False)
        Me.pnlMEMO4.PerformLayout()
        CType(Me.picMEMO4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlMEMO3.ResumeLayout(False)
        Me.pnlMEMO3.PerformLayout()
        CType(Me.picMEMO3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlMEMO2.ResumeLayout(False)
        Me.pnlMEMO2.PerformLayout()
        CType(Me.picMEMO2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlMEMO1.ResumeLayout(False)
        Me.pnlMEMO1.PerformLayout()
        CType(Me.picMEMO1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTECYO10.ResumeLayout(False)
        Me.pnlTECYO10.PerformLayout()
        CType(Me.picTECYO10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTECYO9.ResumeLayout(False)
        Me.pnlTECYO9.PerformLayout()
        CType(Me.picTECYO9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTECYO8.ResumeLayout(False)
        Me.pnlTECYO8.PerformLayout()
        CType(Me.picTECYO8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTECYO7.ResumeLayout(False)
        Me.pnlTECYO7.PerformLayout()
        CType(Me.picTECYO7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTECYO6.ResumeLayout(False)
        Me.pnlTECYO6.PerformLayout()
        CType(Me.picTECYO6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTECYO5.ResumeLayout(False)
        Me.pnlTECYO5.PerformLayout()
        CType(Me.picTECYO5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTECYO4.ResumeLayout(False)
        Me.pnlTECYO4.PerformLayout()
        CType(Me.picTECYO4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTECYO3.ResumeLayout(False)
        Me.pnlTECYO3.PerformLayout()
        CType(Me.picTECYO3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTECYO2.ResumeLayout(False)
        Me.pnlTECYO2.PerformLayout()
        CType(Me.picTECYO2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTECYO1.ResumeLayout(False)
        Me.pnlTECYO1.PerformLayout()
        CType(Me.picTECYO1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.pnlJYOKEN.ResumeLayout(False)
        Me.pnlJYOKEN.PerformLayout()
        Me.pnlYYMM.ResumeLayout(False)
        Me.pnlYYMM.PerformLayout()
        Me.pnlUKETSUKE.ResumeLayout(False)
        Me.pnlUKETSUKE.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.picURIKAKE_ON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picURIKAKE_OFF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picTODAY_ON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picTODAY_OFF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picKAKO_ON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picKAKO_OFF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picMISYU_ON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picMISYU_OFF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picJYOEN0_ON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picJYOKEN0_OFF, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlMEMOMSG.ResumeLayout(False)
        Me.pnlMEMOMSG.PerformLayout()
        CType(Me.picSANT_OFF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSANT_ON, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSELF_MODE.ResumeLayout(False)
        Me.pnlSELF_MODE.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picUKETSUKE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBC_READER, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
