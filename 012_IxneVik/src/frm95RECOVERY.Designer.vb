<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm95RECOVERY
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm95RECOVERY))
        Me.btnFKEY01 = New System.Windows.Forms.Button()
        Me.txtSQL = New System.Windows.Forms.TextBox()
        Me.btnSQL1 = New System.Windows.Forms.Button()
        Me.lvwImportDataList = New System.Windows.Forms.ListView()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ContextMenu_INSERT = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenu_UPDATE = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenu_DELETE = New System.Windows.Forms.ToolStripMenuItem()
        Me.txtEDITSQL1 = New System.Windows.Forms.TextBox()
        Me.txtEDITSQL2 = New System.Windows.Forms.TextBox()
        Me.txtEDITSQL3 = New System.Windows.Forms.TextBox()
        Me.txtEDITSQL4 = New System.Windows.Forms.TextBox()
        Me.btnEXESQL2 = New System.Windows.Forms.Button()
        Me.btnEXESQL3 = New System.Windows.Forms.Button()
        Me.btnEXESQL4 = New System.Windows.Forms.Button()
        Me.btnEXESQL1 = New System.Windows.Forms.Button()
        Me.btnCLEAR1 = New System.Windows.Forms.Button()
        Me.btnCLEAR2 = New System.Windows.Forms.Button()
        Me.btnCLEAR3 = New System.Windows.Forms.Button()
        Me.btnCLEAR4 = New System.Windows.Forms.Button()
        Me.btnURIZAI = New System.Windows.Forms.Button()
        Me.txtEDATE = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnFKEY01
        '
        Me.btnFKEY01.BackColor = System.Drawing.Color.LightGray
        Me.btnFKEY01.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnFKEY01.Image = CType(resources.GetObject("btnFKEY01.Image"), System.Drawing.Image)
        Me.btnFKEY01.Location = New System.Drawing.Point(12, 10)
        Me.btnFKEY01.Name = "btnFKEY01"
        Me.btnFKEY01.Size = New System.Drawing.Size(125, 125)
        Me.btnFKEY01.TabIndex = 3894
        Me.btnFKEY01.Text = "レジ登録"
        Me.btnFKEY01.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnFKEY01.UseVisualStyleBackColor = False
        '
        'txtSQL
        '
        Me.txtSQL.Location = New System.Drawing.Point(143, 11)
        Me.txtSQL.Multiline = True
        Me.txtSQL.Name = "txtSQL"
        Me.txtSQL.Size = New System.Drawing.Size(1002, 48)
        Me.txtSQL.TabIndex = 3895
        '
        'btnSQL1
        '
        Me.btnSQL1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnSQL1.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSQL1.Location = New System.Drawing.Point(1151, 10)
        Me.btnSQL1.Name = "btnSQL1"
        Me.btnSQL1.Size = New System.Drawing.Size(121, 29)
        Me.btnSQL1.TabIndex = 3897
        Me.btnSQL1.Text = "SQL実行"
        Me.btnSQL1.UseVisualStyleBackColor = False
        '
        'lvwImportDataList
        '
        Me.lvwImportDataList.BackColor = System.Drawing.Color.White
        Me.lvwImportDataList.ContextMenuStrip = Me.ContextMenuStrip1
        Me.lvwImportDataList.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lvwImportDataList.FullRowSelect = True
        Me.lvwImportDataList.GridLines = True
        Me.lvwImportDataList.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lvwImportDataList.Location = New System.Drawing.Point(143, 66)
        Me.lvwImportDataList.Margin = New System.Windows.Forms.Padding(4)
        Me.lvwImportDataList.Name = "lvwImportDataList"
        Me.lvwImportDataList.Size = New System.Drawing.Size(1128, 221)
        Me.lvwImportDataList.TabIndex = 10176
        Me.lvwImportDataList.UseCompatibleStateImageBehavior = False
        Me.lvwImportDataList.View = System.Windows.Forms.View.Details
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ContextMenu_INSERT, Me.ContextMenu_UPDATE, Me.ContextMenu_DELETE})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(137, 88)
        '
        'ContextMenu_INSERT
        '
        Me.ContextMenu_INSERT.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ContextMenu_INSERT.Name = "ContextMenu_INSERT"
        Me.ContextMenu_INSERT.Size = New System.Drawing.Size(136, 28)
        Me.ContextMenu_INSERT.Text = "INSERT"
        '
        'ContextMenu_UPDATE
        '
        Me.ContextMenu_UPDATE.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ContextMenu_UPDATE.Name = "ContextMenu_UPDATE"
        Me.ContextMenu_UPDATE.Size = New System.Drawing.Size(136, 28)
        Me.ContextMenu_UPDATE.Text = "UPDATE"
        '
        'ContextMenu_DELETE
        '
        Me.ContextMenu_DELETE.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ContextMenu_DELETE.Name = "ContextMenu_DELETE"
        Me.ContextMenu_DELETE.Size = New System.Drawing.Size(136, 28)
        Me.ContextMenu_DELETE.Text = "DELETE"
        '
        'txtEDITSQL1
        '
        Me.txtEDITSQL1.Location = New System.Drawing.Point(143, 303)
        Me.txtEDITSQL1.Multiline = True
        Me.txtEDITSQL1.Name = "txtEDITSQL1"
        Me.txtEDITSQL1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtEDITSQL1.Size = New System.Drawing.Size(270, 295)
        Me.txtEDITSQL1.TabIndex = 10177
        '
        'txtEDITSQL2
        '
        Me.txtEDITSQL2.Location = New System.Drawing.Point(429, 303)
        Me.txtEDITSQL2.Multiline = True
        Me.txtEDITSQL2.Name = "txtEDITSQL2"
        Me.txtEDITSQL2.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtEDITSQL2.Size = New System.Drawing.Size(270, 295)
        Me.txtEDITSQL2.TabIndex = 10178
        '
        'txtEDITSQL3
        '
        Me.txtEDITSQL3.Location = New System.Drawing.Point(715, 303)
        Me.txtEDITSQL3.Multiline = True
        Me.txtEDITSQL3.Name = "txtEDITSQL3"
        Me.txtEDITSQL3.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtEDITSQL3.Size = New System.Drawing.Size(270, 295)
        Me.txtEDITSQL3.TabIndex = 10179
        '
        'txtEDITSQL4
        '
        Me.txtEDITSQL4.Location = New System.Drawing.Point(1001, 303)
        Me.txtEDITSQL4.Multiline = True
        Me.txtEDITSQL4.Name = "txtEDITSQL4"
        Me.txtEDITSQL4.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtEDITSQL4.Size = New System.Drawing.Size(270, 295)
        Me.txtEDITSQL4.TabIndex = 10180
        '
        'btnEXESQL2
        '
        Me.btnEXESQL2.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnEXESQL2.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnEXESQL2.Location = New System.Drawing.Point(578, 604)
        Me.btnEXESQL2.Name = "btnEXESQL2"
        Me.btnEXESQL2.Size = New System.Drawing.Size(121, 29)
        Me.btnEXESQL2.TabIndex = 10181
        Me.btnEXESQL2.Text = "SQL実行"
        Me.btnEXESQL2.UseVisualStyleBackColor = False
        '
        'btnEXESQL3
        '
        Me.btnEXESQL3.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnEXESQL3.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnEXESQL3.Location = New System.Drawing.Point(864, 604)
        Me.btnEXESQL3.Name = "btnEXESQL3"
        Me.btnEXESQL3.Size = New System.Drawing.Size(121, 29)
        Me.btnEXESQL3.TabIndex = 10182
        Me.btnEXESQL3.Text = "SQL実行"
        Me.btnEXESQL3.UseVisualStyleBackColor = False
        '
        'btnEXESQL4
        '
        Me.btnEXESQL4.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnEXESQL4.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnEXESQL4.Location = New System.Drawing.Point(1150, 604)
        Me.btnEXESQL4.Name = "btnEXESQL4"
        Me.btnEXESQL4.Size = New System.Drawing.Size(121, 29)
        Me.btnEXESQL4.TabIndex = 10183
        Me.btnEXESQL4.Text = "SQL実行"
        Me.btnEXESQL4.UseVisualStyleBackColor = False
        '
        'btnEXESQL1
        '
        Me.btnEXESQL1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnEXESQL1.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnEXESQL1.Location = New System.Drawing.Point(292, 604)
        Me.btnEXESQL1.Name = "btnEXESQL1"
        Me.btnEXESQL1.Size = New System.Drawing.Size(121, 29)
        Me.btnEXESQL1.TabIndex = 10184
        Me.btnEXESQL1.Text = "SQL実行"
        Me.btnEXESQL1.UseVisualStyleBackColor = False
        '
        'btnCLEAR1
        '
        Me.btnCLEAR1.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCLEAR1.Location = New System.Drawing.Point(143, 604)
        Me.btnCLEAR1.Name = "btnCLEAR1"
        Me.btnCLEAR1.Size = New System.Drawing.Size(58, 24)
        Me.btnCLEAR1.TabIndex = 10185
        Me.btnCLEAR1.Text = "CLEAR"
        Me.btnCLEAR1.UseVisualStyleBackColor = True
        '
        'btnCLEAR2
        '
        Me.btnCLEAR2.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCLEAR2.Location = New System.Drawing.Point(429, 604)
        Me.btnCLEAR2.Name = "btnCLEAR2"
        Me.btnCLEAR2.Size = New System.Drawing.Size(58, 24)
        Me.btnCLEAR2.TabIndex = 10186
        Me.btnCLEAR2.Text = "CLEAR"
        Me.btnCLEAR2.UseVisualStyleBackColor = True
        '
        'btnCLEAR3
        '
        Me.btnCLEAR3.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCLEAR3.Location = New System.Drawing.Point(715, 604)
        Me.btnCLEAR3.Name = "btnCLEAR3"
        Me.btnCLEAR3.Size = New System.Drawing.Size(58, 24)
        Me.btnCLEAR3.TabIndex = 10187
        Me.btnCLEAR3.Text = "CLEAR"
        Me.btnCLEAR3.UseVisualStyleBackColor = True
        '
        'btnCLEAR4
        '
        Me.btnCLEAR4.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCLEAR4.Location = New System.Drawing.Point(1001, 604)
        Me.btnCLEAR4.Name = "btnCLEAR4"
        Me.btnCLEAR4.Size = New System.Drawing.Size(58, 24)
        Me.btnCLEAR4.TabIndex = 10188
        Me.btnCLEAR4.Text = "CLEAR"
        Me.btnCLEAR4.UseVisualStyleBackColor = True
        '
        'btnURIZAI
        '
        Me.btnURIZAI.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnURIZAI.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnURIZAI.Location = New System.Drawing.Point(12, 162)
        Me.btnURIZAI.Name = "btnURIZAI"
        Me.btnURIZAI.Size = New System.Drawing.Size(124, 34)
        Me.btnURIZAI.TabIndex = 10189
        Me.btnURIZAI.Text = "売上 → 在庫ﾃﾞｰﾀ"
        Me.btnURIZAI.UseVisualStyleBackColor = False
        '
        'txtEDATE
        '
        Me.txtEDATE.Location = New System.Drawing.Point(62, 141)
        Me.txtEDATE.Name = "txtEDATE"
        Me.txtEDATE.Size = New System.Drawing.Size(74, 19)
        Me.txtEDATE.TabIndex = 10190
        Me.txtEDATE.Text = "99999999"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(16, 142)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(44, 18)
        Me.Label1.TabIndex = 10191
        Me.Label1.Text = "営業日"
        '
        'frm95RECOVERY
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.ClientSize = New System.Drawing.Size(1284, 661)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtEDATE)
        Me.Controls.Add(Me.btnURIZAI)
        Me.Controls.Add(Me.btnCLEAR4)
        Me.Controls.Add(Me.btnCLEAR3)
        Me.Controls.Add(Me.btnCLEAR2)
        Me.Controls.Add(Me.btnCLEAR1)
        Me.Controls.Add(Me.btnEXESQL1)
        Me.Controls.Add(Me.btnEXESQL4)
        Me.Controls.Add(Me.btnEXESQL3)
        Me.Controls.Add(Me.btnEXESQL2)
        Me.Controls.Add(Me.txtEDITSQL4)
        Me.Controls.Add(Me.txtEDITSQL3)
        Me.Controls.Add(Me.txtEDITSQL2)
        Me.Controls.Add(Me.txtEDITSQL1)
        Me.Controls.Add(Me.lvwImportDataList)
        Me.Controls.Add(Me.btnSQL1)
        Me.Controls.Add(Me.txtSQL)
        Me.Controls.Add(Me.btnFKEY01)
        Me.Name = "frm95RECOVERY"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "リカバリー画面"
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnFKEY01 As System.Windows.Forms.Button
    Friend WithEvents txtSQL As System.Windows.Forms.TextBox
    Friend WithEvents btnSQL1 As System.Windows.Forms.Button
    Friend WithEvents lvwImportDataList As System.Windows.Forms.ListView
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ContextMenu_INSERT As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenu_UPDATE As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenu_DELETE As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtEDITSQL1 As System.Windows.Forms.TextBox
    Friend WithEvents txtEDITSQL2 As System.Windows.Forms.TextBox
    Friend WithEvents txtEDITSQL3 As System.Windows.Forms.TextBox
    Friend WithEvents txtEDITSQL4 As System.Windows.Forms.TextBox
    Friend WithEvents btnEXESQL2 As System.Windows.Forms.Button
    Friend WithEvents btnEXESQL3 As System.Windows.Forms.Button
    Friend WithEvents btnEXESQL4 As System.Windows.Forms.Button
    Friend WithEvents btnEXESQL1 As System.Windows.Forms.Button
    Friend WithEvents btnCLEAR1 As System.Windows.Forms.Button
    Friend WithEvents btnCLEAR2 As System.Windows.Forms.Button
    Friend WithEvents btnCLEAR3 As System.Windows.Forms.Button
    Friend WithEvents btnCLEAR4 As System.Windows.Forms.Button
    Friend WithEvents btnURIZAI As System.Windows.Forms.Button
    Friend WithEvents txtEDATE As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
