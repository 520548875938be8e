<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm74MNT_商品_履歴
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm74MNT_商品_履歴))
        Me.btnCANCEL = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblTANKA_TTL = New System.Windows.Forms.Label()
        Me.lblHINMEI_TTL = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.lvwJISSEKIList = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lblJANCD = New System.Windows.Forms.Label()
        Me.lblHINMEI = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.picHELP = New System.Windows.Forms.PictureBox()
        Me.lblTITLE = New System.Windows.Forms.Label()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lblERRMSG = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Panel3.SuspendLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnCANCEL
        '
        Me.btnCANCEL.BackColor = System.Drawing.SystemColors.Control
        Me.btnCANCEL.Image = CType(resources.GetObject("btnCANCEL.Image"), System.Drawing.Image)
        Me.btnCANCEL.Location = New System.Drawing.Point(512, 402)
        Me.btnCANCEL.Name = "btnCANCEL"
        Me.btnCANCEL.Size = New System.Drawing.Size(120, 70)
        Me.btnCANCEL.TabIndex = 10165
        Me.btnCANCEL.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.DarkGray
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(221, 134)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(1, 339)
        Me.Label3.TabIndex = 10172
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTANKA_TTL
        '
        Me.lblTANKA_TTL.BackColor = System.Drawing.SystemColors.Control
        Me.lblTANKA_TTL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTANKA_TTL.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTANKA_TTL.ForeColor = System.Drawing.Color.Black
        Me.lblTANKA_TTL.Location = New System.Drawing.Point(221, 113)
        Me.lblTANKA_TTL.Name = "lblTANKA_TTL"
        Me.lblTANKA_TTL.Size = New System.Drawing.Size(272, 22)
        Me.lblTANKA_TTL.TabIndex = 10171
        Me.lblTANKA_TTL.Text = "購入者"
        Me.lblTANKA_TTL.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblHINMEI_TTL
        '
        Me.lblHINMEI_TTL.BackColor = System.Drawing.SystemColors.Control
        Me.lblHINMEI_TTL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHINMEI_TTL.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHINMEI_TTL.ForeColor = System.Drawing.Color.Black
        Me.lblHINMEI_TTL.Location = New System.Drawing.Point(133, 113)
        Me.lblHINMEI_TTL.Name = "lblHINMEI_TTL"
        Me.lblHINMEI_TTL.Size = New System.Drawing.Size(89, 22)
        Me.lblHINMEI_TTL.TabIndex = 10170
        Me.lblHINMEI_TTL.Text = "販売数量"
        Me.lblHINMEI_TTL.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(12, 113)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(122, 22)
        Me.Label1.TabIndex = 10169
        Me.Label1.Text = "販売日"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.Color.DarkGray
        Me.Label28.ForeColor = System.Drawing.Color.White
        Me.Label28.Location = New System.Drawing.Point(133, 135)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(1, 339)
        Me.Label28.TabIndex = 10167
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.DarkGray
        Me.Label30.ForeColor = System.Drawing.Color.White
        Me.Label30.Location = New System.Drawing.Point(471, 135)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(1, 339)
        Me.Label30.TabIndex = 10168
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lvwJISSEKIList
        '
        Me.lvwJISSEKIList.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lvwJISSEKIList.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4})
        Me.lvwJISSEKIList.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lvwJISSEKIList.FullRowSelect = True
        Me.lvwJISSEKIList.GridLines = True
        Me.lvwJISSEKIList.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lvwJISSEKIList.Location = New System.Drawing.Point(12, 134)
        Me.lvwJISSEKIList.Name = "lvwJISSEKIList"
        Me.lvwJISSEKIList.Size = New System.Drawing.Size(481, 340)
        Me.lvwJISSEKIList.TabIndex = 10166
        Me.lvwJISSEKIList.UseCompatibleStateImageBehavior = False
        Me.lvwJISSEKIList.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Width = 0
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "日付"
        Me.ColumnHeader2.Width = 120
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "販売数量"
        Me.ColumnHeader3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader3.Width = 88
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Width = 250
        '
        'lblJANCD
        '
        Me.lblJANCD.BackColor = System.Drawing.Color.LightGray
        Me.lblJANCD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblJANCD.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblJANCD.ForeColor = System.Drawing.Color.Black
        Me.lblJANCD.Location = New System.Drawing.Point(13, 69)
        Me.lblJANCD.Name = "lblJANCD"
        Me.lblJANCD.Size = New System.Drawing.Size(158, 30)
        Me.lblJANCD.TabIndex = 10174
        Me.lblJANCD.Text = "1234567890123456"
        Me.lblJANCD.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblHINMEI
        '
        Me.lblHINMEI.BackColor = System.Drawing.Color.LightGray
        Me.lblHINMEI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHINMEI.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHINMEI.ForeColor = System.Drawing.Color.Black
        Me.lblHINMEI.Location = New System.Drawing.Point(173, 69)
        Me.lblHINMEI.Name = "lblHINMEI"
        Me.lblHINMEI.Size = New System.Drawing.Size(369, 30)
        Me.lblHINMEI.TabIndex = 10175
        Me.lblHINMEI.Text = "商品コード"
        Me.lblHINMEI.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Panel3.Controls.Add(Me.picHELP)
        Me.Panel3.Controls.Add(Me.lblTITLE)
        Me.Panel3.Location = New System.Drawing.Point(-1, 10)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(650, 45)
        Me.Panel3.TabIndex = 10176
        '
        'picHELP
        '
        Me.picHELP.Image = CType(resources.GetObject("picHELP.Image"), System.Drawing.Image)
        Me.picHELP.Location = New System.Drawing.Point(593, 3)
        Me.picHELP.Name = "picHELP"
        Me.picHELP.Size = New System.Drawing.Size(40, 40)
        Me.picHELP.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picHELP.TabIndex = 4015
        Me.picHELP.TabStop = False
        '
        'lblTITLE
        '
        Me.lblTITLE.Font = New System.Drawing.Font("メイリオ", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblTITLE.ForeColor = System.Drawing.Color.White
        Me.lblTITLE.Location = New System.Drawing.Point(50, 7)
        Me.lblTITLE.Name = "lblTITLE"
        Me.lblTITLE.Size = New System.Drawing.Size(242, 36)
        Me.lblTITLE.TabIndex = 0
        Me.lblTITLE.Text = "商品販売履歴"
        Me.lblTITLE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblERRMSG})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 508)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(648, 30)
        Me.StatusStrip1.TabIndex = 10177
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'lblERRMSG
        '
        Me.lblERRMSG.AutoSize = False
        Me.lblERRMSG.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblERRMSG.ForeColor = System.Drawing.Color.Red
        Me.lblERRMSG.Name = "lblERRMSG"
        Me.lblERRMSG.Size = New System.Drawing.Size(500, 25)
        Me.lblERRMSG.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frm74MNT_商品_履歴
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.ClientSize = New System.Drawing.Size(648, 538)
        Me.ControlBox = False
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.lblHINMEI)
        Me.Controls.Add(Me.lblJANCD)
        Me.Controls.Add(Me.btnCANCEL)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblTANKA_TTL)
        Me.Controls.Add(Me.lblHINMEI_TTL)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.lvwJISSEKIList)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frm74MNT_商品_履歴"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnCANCEL As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblTANKA_TTL As System.Windows.Forms.Label
    Friend WithEvents lblHINMEI_TTL As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents lvwJISSEKIList As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lblJANCD As System.Windows.Forms.Label
    Friend WithEvents lblHINMEI As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents picHELP As System.Windows.Forms.PictureBox
    Friend WithEvents lblTITLE As System.Windows.Forms.Label
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents lblERRMSG As System.Windows.Forms.ToolStripStatusLabel
End Class
