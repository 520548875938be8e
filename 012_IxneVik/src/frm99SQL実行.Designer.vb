<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm99SQL実行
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
        Me.txtSQL_INPORT = New System.Windows.Forms.TextBox()
        Me.lvwISQLTBL = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader11 = New System.Windows.Forms.ColumnHeader()
        Me.btnSQL_SELECT = New System.Windows.Forms.Button()
        Me.btnSQL_JIKKO = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'txtSQL_INPORT
        '
        Me.txtSQL_INPORT.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtSQL_INPORT.Location = New System.Drawing.Point(26, 109)
        Me.txtSQL_INPORT.Multiline = True
        Me.txtSQL_INPORT.Name = "txtSQL_INPORT"
        Me.txtSQL_INPORT.Size = New System.Drawing.Size(947, 178)
        Me.txtSQL_INPORT.TabIndex = 0
        '
        'lvwISQLTBL
        '
        Me.lvwISQLTBL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lvwISQLTBL.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader11})
        Me.lvwISQLTBL.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lvwISQLTBL.GridLines = True
        Me.lvwISQLTBL.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lvwISQLTBL.Location = New System.Drawing.Point(26, 330)
        Me.lvwISQLTBL.MultiSelect = False
        Me.lvwISQLTBL.Name = "lvwISQLTBL"
        Me.lvwISQLTBL.Size = New System.Drawing.Size(947, 178)
        Me.lvwISQLTBL.TabIndex = 4363
        Me.lvwISQLTBL.UseCompatibleStateImageBehavior = False
        Me.lvwISQLTBL.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Width = 850
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = "コード"
        Me.ColumnHeader11.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader11.Width = 70
        '
        'btnSQL_SELECT
        '
        Me.btnSQL_SELECT.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSQL_SELECT.Location = New System.Drawing.Point(26, 293)
        Me.btnSQL_SELECT.Name = "btnSQL_SELECT"
        Me.btnSQL_SELECT.Size = New System.Drawing.Size(117, 31)
        Me.btnSQL_SELECT.TabIndex = 4364
        Me.btnSQL_SELECT.Text = "配列に変換"
        Me.btnSQL_SELECT.UseVisualStyleBackColor = True
        '
        'btnSQL_JIKKO
        '
        Me.btnSQL_JIKKO.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSQL_JIKKO.Location = New System.Drawing.Point(26, 514)
        Me.btnSQL_JIKKO.Name = "btnSQL_JIKKO"
        Me.btnSQL_JIKKO.Size = New System.Drawing.Size(117, 31)
        Me.btnSQL_JIKKO.TabIndex = 4365
        Me.btnSQL_JIKKO.Text = "ＳＱＬを実行"
        Me.btnSQL_JIKKO.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(27, 83)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(249, 23)
        Me.Label1.TabIndex = 4366
        Me.Label1.Text = "実行するSQL文をここに貼り付ける"
        '
        'frm99SQL実行
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(998, 598)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnSQL_JIKKO)
        Me.Controls.Add(Me.btnSQL_SELECT)
        Me.Controls.Add(Me.lvwISQLTBL)
        Me.Controls.Add(Me.txtSQL_INPORT)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frm99SQL実行"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "SQL実行"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents txtSQL_INPORT As TextBox
    Friend WithEvents lvwISQLTBL As ListView
    Friend WithEvents ColumnHeader1 As ColumnHeader
    Friend WithEvents ColumnHeader11 As ColumnHeader
    Friend WithEvents btnSQL_SELECT As Button
    Friend WithEvents btnSQL_JIKKO As Button
    Friend WithEvents Label1 As Label
End Class
