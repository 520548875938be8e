<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm00MAIN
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm00MAIN))
        Me.AxOPOSCashChanger1 = New AxOposCashChanger_CCO.AxOPOSCashChanger()
        Me.timCashChanger = New System.Windows.Forms.Timer(Me.components)
        Me.chkFUSOKU = New System.Windows.Forms.CheckBox()
        CType(Me.AxOPOSCashChanger1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'AxOPOSCashChanger1
        '
        Me.AxOPOSCashChanger1.Enabled = True
        Me.AxOPOSCashChanger1.Location = New System.Drawing.Point(83, 3)
        Me.AxOPOSCashChanger1.Name = "AxOPOSCashChanger1"
        Me.AxOPOSCashChanger1.OcxState = CType(resources.GetObject("AxOPOSCashChanger1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxOPOSCashChanger1.Size = New System.Drawing.Size(192, 192)
        Me.AxOPOSCashChanger1.TabIndex = 10358
        '
        'timCashChanger
        '
        '
        'chkFUSOKU
        '
        Me.chkFUSOKU.AutoSize = True
        Me.chkFUSOKU.Location = New System.Drawing.Point(15, 11)
        Me.chkFUSOKU.Name = "chkFUSOKU"
        Me.chkFUSOKU.Size = New System.Drawing.Size(60, 16)
        Me.chkFUSOKU.TabIndex = 10359
        Me.chkFUSOKU.Text = "不足有"
        Me.chkFUSOKU.UseVisualStyleBackColor = True
        Me.chkFUSOKU.Visible = False
        '
        'frm00MAIN
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.ClientSize = New System.Drawing.Size(118, 35)
        Me.ControlBox = False
        Me.Controls.Add(Me.chkFUSOKU)
        Me.Controls.Add(Me.AxOPOSCashChanger1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(-100, -30)
        Me.Name = "frm00MAIN"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        CType(Me.AxOPOSCashChanger1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents AxOPOSCashChanger1 As AxOposCashChanger_CCO.AxOPOSCashChanger
    Friend WithEvents timCashChanger As System.Windows.Forms.Timer
    Friend WithEvents chkFUSOKU As System.Windows.Forms.CheckBox
End Class
