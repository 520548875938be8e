<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm97カナキーボード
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm97カナキーボード))
        Me.btnKEY59 = New System.Windows.Forms.Button()
        Me.btnKEY53 = New System.Windows.Forms.Button()
        Me.btnKEY47 = New System.Windows.Forms.Button()
        Me.btnKEY41 = New System.Windows.Forms.Button()
        Me.btnKEY35 = New System.Windows.Forms.Button()
        Me.btnKEY29 = New System.Windows.Forms.Button()
        Me.btnKEY20 = New System.Windows.Forms.Button()
        Me.btnKEY15 = New System.Windows.Forms.Button()
        Me.btnKEY10 = New System.Windows.Forms.Button()
        Me.btnKEY5 = New System.Windows.Forms.Button()
        Me.btnKEY58 = New System.Windows.Forms.Button()
        Me.btnKEY52 = New System.Windows.Forms.Button()
        Me.btnKEY46 = New System.Windows.Forms.Button()
        Me.btnKEY40 = New System.Windows.Forms.Button()
        Me.btnKEY34 = New System.Windows.Forms.Button()
        Me.btnKEY28 = New System.Windows.Forms.Button()
        Me.btnKEY19 = New System.Windows.Forms.Button()
        Me.btnKEY14 = New System.Windows.Forms.Button()
        Me.btnKEY9 = New System.Windows.Forms.Button()
        Me.btnKEY4 = New System.Windows.Forms.Button()
        Me.btnKEY57 = New System.Windows.Forms.Button()
        Me.btnKEY51 = New System.Windows.Forms.Button()
        Me.btnKEY45 = New System.Windows.Forms.Button()
        Me.btnKEY39 = New System.Windows.Forms.Button()
        Me.btnKEY33 = New System.Windows.Forms.Button()
        Me.btnKEY23 = New System.Windows.Forms.Button()
        Me.btnKEY18 = New System.Windows.Forms.Button()
        Me.btnKEY13 = New System.Windows.Forms.Button()
        Me.btnKEY8 = New System.Windows.Forms.Button()
        Me.btnKEY3 = New System.Windows.Forms.Button()
        Me.btnKEY56 = New System.Windows.Forms.Button()
        Me.btnKEY50 = New System.Windows.Forms.Button()
        Me.btnKEY44 = New System.Windows.Forms.Button()
        Me.btnKEY38 = New System.Windows.Forms.Button()
        Me.btnKEY32 = New System.Windows.Forms.Button()
        Me.btnKEY22 = New System.Windows.Forms.Button()
        Me.btnKEY17 = New System.Windows.Forms.Button()
        Me.btnKEY12 = New System.Windows.Forms.Button()
        Me.btnKEY7 = New System.Windows.Forms.Button()
        Me.btnKEY2 = New System.Windows.Forms.Button()
        Me.btnKEY55 = New System.Windows.Forms.Button()
        Me.btnKEY49 = New System.Windows.Forms.Button()
        Me.btnKEY43 = New System.Windows.Forms.Button()
        Me.btnKEY37 = New System.Windows.Forms.Button()
        Me.btnKEY31 = New System.Windows.Forms.Button()
        Me.btnKEY21 = New System.Windows.Forms.Button()
        Me.btnKEY16 = New System.Windows.Forms.Button()
        Me.btnKEY11 = New System.Windows.Forms.Button()
        Me.btnKEY6 = New System.Windows.Forms.Button()
        Me.btnKEY1 = New System.Windows.Forms.Button()
        Me.txtINDATA = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.btnKEY74 = New System.Windows.Forms.Button()
        Me.btnKEY73 = New System.Windows.Forms.Button()
        Me.btnKAKUTEI = New System.Windows.Forms.Button()
        Me.btnABC123 = New System.Windows.Forms.Button()
        Me.btnKANA = New System.Windows.Forms.Button()
        Me.btnCANCEL = New System.Windows.Forms.Button()
        Me.btnSPACE = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'btnKEY59
        '
        Me.btnKEY59.BackColor = System.Drawing.Color.SkyBlue
        Me.btnKEY59.Font = New System.Drawing.Font("MS UI Gothic", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKEY59.Location = New System.Drawing.Point(12, 285)
        Me.btnKEY59.Name = "btnKEY59"
        Me.btnKEY59.Size = New System.Drawing.Size(75, 55)
        Me.btnKEY59.TabIndex = 2
        Me.btnKEY59.TabStop = False
        Me.btnKEY59.Text = "゜"
        Me.btnKEY59.UseVisualStyleBackColor = False
        '
        'btnKEY53
        '
        Me.btnKEY53.BackColor = System.Drawing.Color.SkyBlue
        Me.btnKEY53.Font = New System.Drawing.Font("MS UI Gothic", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKEY53.Location = New System.Drawing.Point(90, 285)
        Me.btnKEY53.Name = "btnKEY53"
        Me.btnKEY53.Size = New System.Drawing.Size(75, 55)
        Me.btnKEY53.TabIndex = 33
        Me.btnKEY53.TabStop = False
        Me.btnKEY53.Text = "ロ"
        Me.btnKEY53.UseVisualStyleBackColor = False
        '
        'btnKEY47
        '
        Me.btnKEY47.BackColor = System.Drawing.Color.SkyBlue
        Me.btnKEY47.Font = New System.Drawing.Font("MS UI Gothic", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKEY47.Location = New System.Drawing.Point(168, 285)
        Me.btnKEY47.Name = "btnKEY47"
        Me.btnKEY47.Size = New System.Drawing.Size(75, 55)
        Me.btnKEY47.TabIndex = 34
        Me.btnKEY47.TabStop = False
        Me.btnKEY47.Text = "ヨ"
        Me.btnKEY47.UseVisualStyleBackColor = False
        '
        'btnKEY41
        '
        Me.btnKEY41.BackColor = System.Drawing.Color.SkyBlue
        Me.btnKEY41.Font = New System.Drawing.Font("MS UI Gothic", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKEY41.Location = New System.Drawing.Point(246, 285)
        Me.btnKEY41.Name = "btnKEY41"
        Me.btnKEY41.Size = New System.Drawing.Size(75, 55)
        Me.btnKEY41.TabIndex = 35
        Me.btnKEY41.TabStop = False
        Me.btnKEY41.Text = "モ"
        Me.btnKEY41.UseVisualStyleBackColor = False
        '
        'btnKEY35
        '
        Me.btnKEY35.BackColor = System.Drawing.Color.SkyBlue
        Me.btnKEY35.Font = New System.Drawing.Font("MS UI Gothic", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKEY35.Location = New System.Drawing.Point(324, 285)
        Me.btnKEY35.Name = "btnKEY35"
        Me.btnKEY35.Size = New System.Drawing.Size(75, 55)
        Me.btnKEY35.TabIndex = 36
        Me.btnKEY35.TabStop = False
        Me.btnKEY35.Text = "ホ"
        Me.btnKEY35.UseVisualStyleBackColor = False
        '
        'btnKEY29
        '
        Me.btnKEY29.BackColor = System.Drawing.Color.SkyBlue
        Me.btnKEY29.Font = New System.Drawing.Font("MS UI Gothic", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKEY29.Location = New System.Drawing.Point(402, 285)
        Me.btnKEY29.Name = "btnKEY29"
        Me.btnKEY29.Size = New System.Drawing.Size(75, 55)
        Me.btnKEY29.TabIndex = 37
        Me.btnKEY29.TabStop = False
        Me.btnKEY29.Text = "ノ"
        Me.btnKEY29.UseVisualStyleBackColor = False
        '
        'btnKEY20
        '
        Me.btnKEY20.BackColor = System.Drawing.Color.SkyBlue
        Me.btnKEY20.Font = New System.Drawing.Font("MS UI Gothic", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKEY20.Location = New System.Drawing.Point(480, 285)
        Me.btnKEY20.Name = "btnKEY20"
        Me.btnKEY20.Size = New System.Drawing.Size(75, 55)
        Me.btnKEY20.TabIndex = 38
        Me.btnKEY20.TabStop = False
        Me.btnKEY20.Text = "ト"
        Me.btnKEY20.UseVisualStyleBackColor = False
        '
        'btnKEY15
        '
        Me.btnKEY15.BackColor = System.Drawing.Color.SkyBlue
        Me.btnKEY15.Font = New System.Drawing.Font("MS UI Gothic", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKEY15.Location = New System.Drawing.Point(558, 285)
        Me.btnKEY15.Name = "btnKEY15"
        Me.btnKEY15.Size = New System.Drawing.Size(75, 55)
        Me.btnKEY15.TabIndex = 39
        Me.btnKEY15.TabStop = False
        Me.btnKEY15.Text = "ソ"
        Me.btnKEY15.UseVisualStyleBackColor = False
        '
        'btnKEY10
        '
        Me.btnKEY10.BackColor = System.Drawing.Color.SkyBlue
        Me.btnKEY10.Font = New System.Drawing.Font("MS UI Gothic", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKEY10.Location = New System.Drawing.Point(636, 285)
        Me.btnKEY10.Name = "btnKEY10"
        Me.btnKEY10.Size = New System.Drawing.Size(75, 55)
        Me.btnKEY10.TabIndex = 40
        Me.btnKEY10.TabStop = False
        Me.btnKEY10.Text = "コ"
        Me.btnKEY10.UseVisualStyleBackColor = False
        '
        'btnKEY5
        '
        Me.btnKEY5.BackColor = System.Drawing.Color.SkyBlue
        Me.btnKEY5.Font = New System.Drawing.Font("MS UI Gothic", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKEY5.Location = New System.Drawing.Point(714, 285)
        Me.btnKEY5.Name = "btnKEY5"
        Me.btnKEY5.Size = New System.Drawing.Size(75, 55)
        Me.btnKEY5.TabIndex = 42
        Me.btnKEY5.TabStop = False
        Me.btnKEY5.Text = "オ"
        Me.btnKEY5.UseVisualStyleBackColor = False
        '
        'btnKEY58
        '
        Me.btnKEY58.BackColor = System.Drawing.Color.SkyBlue
        Me.btnKEY58.Font = New System.Drawing.Font("MS UI Gothic", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKEY58.Location = New System.Drawing.Point(12, 230)
        Me.btnKEY58.Name = "btnKEY58"
        Me.btnKEY58.Size = New System.Drawing.Size(75, 55)
        Me.btnKEY58.TabIndex = 43
        Me.btnKEY58.TabStop = False
        Me.btnKEY58.Text = "゛"
        Me.btnKEY58.UseVisualStyleBackColor = False
        '
        'btnKEY52
        '
        Me.btnKEY52.BackColor = System.Drawing.Color.SkyBlue
        Me.btnKEY52.Font = New System.Drawing.Font("MS UI Gothic", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKEY52.Location = New System.Drawing.Point(90, 230)
        Me.btnKEY52.Name = "btnKEY52"
        Me.btnKEY52.Size = New System.Drawing.Size(75, 55)
        Me.btnKEY52.TabIndex = 44
        Me.btnKEY52.TabStop = False
        Me.btnKEY52.Text = "レ"
        Me.btnKEY52.UseVisualStyleBackColor = False
        '
        'btnKEY46
        '
        Me.btnKEY46.BackColor = System.Drawing.Color.SkyBlue
        Me.btnKEY46.Font = New System.Drawing.Font("MS UI Gothic", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKEY46.Location = New System.Drawing.Point(168, 230)
        Me.btnKEY46.Name = "btnKEY46"
        Me.btnKEY46.Size = New System.Drawing.Size(75, 55)
        Me.btnKEY46.TabIndex = 46
        Me.btnKEY46.TabStop = False
        Me.btnKEY46.UseVisualStyleBackColor = False
        '
        'btnKEY40
        '
        Me.btnKEY40.BackColor = System.Drawing.Color.SkyBlue
        Me.btnKEY40.Font = New System.Drawing.Font("MS UI Gothic", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKEY40.Location = New System.Drawing.Point(246, 230)
        Me.btnKEY40.Name = "btnKEY40"
        Me.btnKEY40.Size = New System.Drawing.Size(75, 55)
        Me.btnKEY40.TabIndex = 59
        Me.btnKEY40.TabStop = False
        Me.btnKEY40.Text = "メ"
        Me.btnKEY40.UseVisualStyleBackColor = False
        '
        'btnKEY34
        '
        Me.btnKEY34.BackColor = System.Drawing.Color.SkyBlue
        Me.btnKEY34.Font = New System.Drawing.Font("MS UI Gothic", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKEY34.Location = New System.Drawing.Point(324, 230)
        Me.btnKEY34.Name = "btnKEY34"
        Me.btnKEY34.Size = New System.Drawing.Size(75, 55)
        Me.btnKEY34.TabIndex = 47
        Me.btnKEY34.TabStop = False
        Me.btnKEY34.Text = "ヘ"
        Me.btnKEY34.UseVisualStyleBackColor = False
        '
        'btnKEY28
        '
        Me.btnKEY28.BackColor = System.Drawing.Color.SkyBlue
        Me.btnKEY28.Font = New System.Drawing.Font("MS UI Gothic", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKEY28.Location = New System.Drawing.Point(402, 230)
        Me.btnKEY28.Name = "btnKEY28"
        Me.btnKEY28.Size = New System.Drawing.Size(75, 55)
        Me.btnKEY28.TabIndex = 48
        Me.btnKEY28.TabStop = False
        Me.btnKEY28.Text = "ネ"
        Me.btnKEY28.UseVisualStyleBackColor = False
        '
        'btnKEY19
        '
        Me.btnKEY19.BackColor = System.Drawing.Color.SkyBlue
        Me.btnKEY19.Font = New System.Drawing.Font("MS UI Gothic", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKEY19.Location = New System.Drawing.Point(480, 230)
        Me.btnKEY19.Name = "btnKEY19"
        Me.btnKEY19.Size = New System.Drawing.Size(75, 55)
        Me.btnKEY19.TabIndex = 49
        Me.btnKEY19.TabStop = False
        Me.btnKEY19.Text = "テ"
        Me.btnKEY19.UseVisualStyleBackColor = False
        '
        'btnKEY14
        '
        Me.btnKEY14.BackColor = System.Drawing.Color.SkyBlue
        Me.btnKEY14.Font = New System.Drawing.Font("MS UI Gothic", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKEY14.Location = New System.Drawing.Point(558, 230)
        Me.btnKEY14.Name = "btnKEY14"
        Me.btnKEY14.Size = New System.Drawing.Size(75, 55)
        Me.btnKEY14.TabIndex = 51
        Me.btnKEY14.TabStop = False
        Me.btnKEY14.Text = "セ"
        Me.btnKEY14.UseVisualStyleBackColor = False
        '
        'btnKEY9
        '
        Me.btnKEY9.BackColor = System.Drawing.Color.SkyBlue
        Me.btnKEY9.Font = New System.Drawing.Font("MS UI Gothic", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKEY9.Location = New System.Drawing.Point(636, 230)
        Me.btnKEY9.Name = "btnKEY9"
        Me.btnKEY9.Size = New System.Drawing.Size(75, 55)
        Me.btnKEY9.TabIndex = 53
        Me.btnKEY9.TabStop = False
        Me.btnKEY9.Text = "ケ"
        Me.btnKEY9.UseVisualStyleBackColor = False
        '
        'btnKEY4
        '
        Me.btnKEY4.BackColor = System.Drawing.Color.SkyBlue
        Me.btnKEY4.Font = New System.Drawing.Font("MS UI Gothic", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKEY4.Location = New System.Drawing.Point(714, 230)
        Me.btnKEY4.Name = "btnKEY4"
        Me.btnKEY4.Size = New System.Drawing.Size(75, 55)
        Me.btnKEY4.TabIndex = 54
        Me.btnKEY4.TabStop = False
        Me.btnKEY4.Text = "エ"
        Me.btnKEY4.UseVisualStyleBackColor = False
        '
        'btnKEY57
        '
        Me.btnKEY57.BackColor = System.Drawing.Color.SkyBlue
        Me.btnKEY57.Font = New System.Drawing.Font("MS UI Gothic", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKEY57.Location = New System.Drawing.Point(12, 175)
        Me.btnKEY57.Name = "btnKEY57"
        Me.btnKEY57.Size = New System.Drawing.Size(75, 55)
        Me.btnKEY57.TabIndex = 55
        Me.btnKEY57.TabStop = False
        Me.btnKEY57.Text = "ン"
        Me.btnKEY57.UseVisualStyleBackColor = False
        '
        'btnKEY51
        '
        Me.btnKEY51.BackColor = System.Drawing.Color.SkyBlue
        Me.btnKEY51.Font = New System.Drawing.Font("MS UI Gothic", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKEY51.Location = New System.Drawing.Point(90, 175)
        Me.btnKEY51.Name = "btnKEY51"
        Me.btnKEY51.Size = New System.Drawing.Size(75, 55)
        Me.btnKEY51.TabIndex = 56
        Me.btnKEY51.TabStop = False
        Me.btnKEY51.Text = "ル"
        Me.btnKEY51.UseVisualStyleBackColor = False
        '
        'btnKEY45
        '
        Me.btnKEY45.BackColor = System.Drawing.Color.SkyBlue
        Me.btnKEY45.Font = New System.Drawing.Font("MS UI Gothic", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKEY45.Location = New System.Drawing.Point(168, 175)
        Me.btnKEY45.Name = "btnKEY45"
        Me.btnKEY45.Size = New System.Drawing.Size(75, 55)
        Me.btnKEY45.TabIndex = 57
        Me.btnKEY45.TabStop = False
        Me.btnKEY45.Text = "ユ"
        Me.btnKEY45.UseVisualStyleBackColor = False
        '
        'btnKEY39
        '
        Me.btnKEY39.BackColor = System.Drawing.Color.SkyBlue
        Me.btnKEY39.Font = New System.Drawing.Font("MS UI Gothic", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKEY39.Location = New System.Drawing.Point(246, 175)
        Me.btnKEY39.Name = "btnKEY39"
        Me.btnKEY39.Size = New System.Drawing.Size(75, 55)
        Me.btnKEY39.TabIndex = 58
        Me.btnKEY39.TabStop = False
        Me.btnKEY39.Text = "ム"
        Me.btnKEY39.UseVisualStyleBackColor = False
        '
        'btnKEY33
        '
        Me.btnKEY33.BackColor = System.Drawing.Color.SkyBlue
        Me.btnKEY33.Font = New System.Drawing.Font("MS UI Gothic", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKEY33.Location = New System.Drawing.Point(324, 175)
        Me.btnKEY33.Name = "btnKEY33"
        Me.btnKEY33.Size = New System.Drawing.Size(75, 55)
        Me.btnKEY33.TabIndex = 32
        Me.btnKEY33.TabStop = False
        Me.btnKEY33.Text = "フ"
        Me.btnKEY33.UseVisualStyleBackColor = False
        '
        'btnKEY23
        '
        Me.btnKEY23.BackColor = System.Drawing.Color.SkyBlue
        Me.btnKEY23.Font = New System.Drawing.Font("MS UI Gothic", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKEY23.Location = New System.Drawing.Point(402, 175)
        Me.btnKEY23.Name = "btnKEY23"
        Me.btnKEY23.Size = New System.Drawing.Size(75, 55)
        Me.btnKEY23.TabIndex = 31
        Me.btnKEY23.TabStop = False
        Me.btnKEY23.Text = "ヌ"
        Me.btnKEY23.UseVisualStyleBackColor = False
        '
        'btnKEY18
        '
        Me.btnKEY18.BackColor = System.Drawing.Color.SkyBlue
        Me.btnKEY18.Font = New System.Drawing.Font("MS UI Gothic", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKEY18.Location = New System.Drawing.Point(480, 175)
        Me.btnKEY18.Name = "btnKEY18"
        Me.btnKEY18.Size = New System.Drawing.Size(75, 55)
        Me.btnKEY18.TabIndex = 30
        Me.btnKEY18.TabStop = False
        Me.btnKEY18.Text = "ツ"
        Me.btnKEY18.UseVisualStyleBackColor = False
        '
        'btnKEY13
        '
        Me.btnKEY13.BackColor = System.Drawing.Color.SkyBlue
        Me.btnKEY13.Font = New System.Drawing.Font("MS UI Gothic", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKEY13.Location = New System.Drawing.Point(558, 175)
        Me.btnKEY13.Name = "btnKEY13"
        Me.btnKEY13.Size = New System.Drawing.Size(75, 55)
        Me.btnKEY13.TabIndex = 3
        Me.btnKEY13.TabStop = False
        Me.btnKEY13.Text = "ス"
        Me.btnKEY13.UseVisualStyleBackColor = False
        '
        'btnKEY8
        '
        Me.btnKEY8.BackColor = System.Drawing.Color.SkyBlue
        Me.btnKEY8.Font = New System.Drawing.Font("MS UI Gothic", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKEY8.Location = New System.Drawing.Point(636, 175)
        Me.btnKEY8.Name = "btnKEY8"
        Me.btnKEY8.Size = New System.Drawing.Size(75, 55)
        Me.btnKEY8.TabIndex = 5
        Me.btnKEY8.TabStop = False
        Me.btnKEY8.Text = "ク"
        Me.btnKEY8.UseVisualStyleBackColor = False
        '
        'btnKEY3
        '
        Me.btnKEY3.BackColor = System.Drawing.Color.SkyBlue
        Me.btnKEY3.Font = New System.Drawing.Font("MS UI Gothic", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKEY3.Location = New System.Drawing.Point(714, 175)
        Me.btnKEY3.Name = "btnKEY3"
        Me.btnKEY3.Size = New System.Drawing.Size(75, 55)
        Me.btnKEY3.TabIndex = 6
        Me.btnKEY3.TabStop = False
        Me.btnKEY3.Text = "ウ"
        Me.btnKEY3.UseVisualStyleBackColor = False
        '
        'btnKEY56
        '
        Me.btnKEY56.BackColor = System.Drawing.Color.SkyBlue
        Me.btnKEY56.Font = New System.Drawing.Font("MS UI Gothic", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKEY56.Location = New System.Drawing.Point(12, 120)
        Me.btnKEY56.Name = "btnKEY56"
        Me.btnKEY56.Size = New System.Drawing.Size(75, 55)
        Me.btnKEY56.TabIndex = 7
        Me.btnKEY56.TabStop = False
        Me.btnKEY56.Text = "ヲ"
        Me.btnKEY56.UseVisualStyleBackColor = False
        '
        'btnKEY50
        '
        Me.btnKEY50.BackColor = System.Drawing.Color.SkyBlue
        Me.btnKEY50.Font = New System.Drawing.Font("MS UI Gothic", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKEY50.Location = New System.Drawing.Point(90, 120)
        Me.btnKEY50.Name = "btnKEY50"
        Me.btnKEY50.Size = New System.Drawing.Size(75, 55)
        Me.btnKEY50.TabIndex = 8
        Me.btnKEY50.TabStop = False
        Me.btnKEY50.Text = "リ"
        Me.btnKEY50.UseVisualStyleBackColor = False
        '
        'btnKEY44
        '
        Me.btnKEY44.BackColor = System.Drawing.Color.SkyBlue
        Me.btnKEY44.Font = New System.Drawing.Font("MS UI Gothic", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKEY44.Location = New System.Drawing.Point(168, 120)
        Me.btnKEY44.Name = "btnKEY44"
        Me.btnKEY44.Size = New System.Drawing.Size(75, 55)
        Me.btnKEY44.TabIndex = 9
        Me.btnKEY44.TabStop = False
        Me.btnKEY44.UseVisualStyleBackColor = False
        '
        'btnKEY38
        '
        Me.btnKEY38.BackColor = System.Drawing.Color.SkyBlue
        Me.btnKEY38.Font = New System.Drawing.Font("MS UI Gothic", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKEY38.Location = New System.Drawing.Point(246, 120)
        Me.btnKEY38.Name = "btnKEY38"
        Me.btnKEY38.Size = New System.Drawing.Size(75, 55)
        Me.btnKEY38.TabIndex = 10
        Me.btnKEY38.TabStop = False
        Me.btnKEY38.Text = "ミ"
        Me.btnKEY38.UseVisualStyleBackColor = False
        '
        'btnKEY32
        '
        Me.btnKEY32.BackColor = System.Drawing.Color.SkyBlue
        Me.btnKEY32.Font = New System.Drawing.Font("MS UI Gothic", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKEY32.Location = New System.Drawing.Point(324, 120)
        Me.btnKEY32.Name = "btnKEY32"
        Me.btnKEY32.Size = New System.Drawing.Size(75, 55)
        Me.btnKEY32.TabIndex = 11
        Me.btnKEY32.TabStop = False
        Me.btnKEY32.Text = "ヒ"
        Me.btnKEY32.UseVisualStyleBackColor = False
        '
        'btnKEY22
        '
        Me.btnKEY22.BackColor = System.Drawing.Color.SkyBlue
        Me.btnKEY22.Font = New System.Drawing.Font("MS UI Gothic", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKEY22.Location = New System.Drawing.Point(402, 120)
        Me.btnKEY22.Name = "btnKEY22"
        Me.btnKEY22.Size = New System.Drawing.Size(75, 55)
        Me.btnKEY22.TabIndex = 12
        Me.btnKEY22.TabStop = False
        Me.btnKEY22.Text = "ニ"
        Me.btnKEY22.UseVisualStyleBackColor = False
        '
        'btnKEY17
        '
        Me.btnKEY17.BackColor = System.Drawing.Color.SkyBlue
        Me.btnKEY17.Font = New System.Drawing.Font("MS UI Gothic", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKEY17.Location = New System.Drawing.Point(480, 120)
        Me.btnKEY17.Name = "btnKEY17"
        Me.btnKEY17.Size = New System.Drawing.Size(75, 55)
        Me.btnKEY17.TabIndex = 13
        Me.btnKEY17.TabStop = False
        Me.btnKEY17.Text = "チ"
        Me.btnKEY17.UseVisualStyleBackColor = False
        '
        'btnKEY12
        '
        Me.btnKEY12.BackColor = System.Drawing.Color.SkyBlue
        Me.btnKEY12.Font = New System.Drawing.Font("MS UI Gothic", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKEY12.Location = New System.Drawing.Point(558, 120)
        Me.btnKEY12.Name = "btnKEY12"
        Me.btnKEY12.Size = New System.Drawing.Size(75, 55)
        Me.btnKEY12.TabIndex = 16
        Me.btnKEY12.TabStop = False
        Me.btnKEY12.Text = "シ"
        Me.btnKEY12.UseVisualStyleBackColor = False
        '
        'btnKEY7
        '
        Me.btnKEY7.BackColor = System.Drawing.Color.SkyBlue
        Me.btnKEY7.Font = New System.Drawing.Font("MS UI Gothic", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKEY7.Location = New System.Drawing.Point(636, 120)
        Me.btnKEY7.Name = "btnKEY7"
        Me.btnKEY7.Size = New System.Drawing.Size(75, 55)
        Me.btnKEY7.TabIndex = 17
        Me.btnKEY7.TabStop = False
        Me.btnKEY7.Text = "キ"
        Me.btnKEY7.UseVisualStyleBackColor = False
        '
        'btnKEY2
        '
        Me.btnKEY2.BackColor = System.Drawing.Color.SkyBlue
        Me.btnKEY2.Font = New System.Drawing.Font("MS UI Gothic", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKEY2.Location = New System.Drawing.Point(714, 120)
        Me.btnKEY2.Name = "btnKEY2"
        Me.btnKEY2.Size = New System.Drawing.Size(75, 55)
        Me.btnKEY2.TabIndex = 18
        Me.btnKEY2.TabStop = False
        Me.btnKEY2.Text = "イ"
        Me.btnKEY2.UseVisualStyleBackColor = False
        '
        'btnKEY55
        '
        Me.btnKEY55.BackColor = System.Drawing.Color.SkyBlue
        Me.btnKEY55.Font = New System.Drawing.Font("MS UI Gothic", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKEY55.Location = New System.Drawing.Point(12, 65)
        Me.btnKEY55.Name = "btnKEY55"
        Me.btnKEY55.Size = New System.Drawing.Size(75, 55)
        Me.btnKEY55.TabIndex = 19
        Me.btnKEY55.TabStop = False
        Me.btnKEY55.Text = "ワ"
        Me.btnKEY55.UseVisualStyleBackColor = False
        '
        'btnKEY49
        '
        Me.btnKEY49.BackColor = System.Drawing.Color.SkyBlue
        Me.btnKEY49.Font = New System.Drawing.Font("MS UI Gothic", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKEY49.Location = New System.Drawing.Point(90, 65)
        Me.btnKEY49.Name = "btnKEY49"
        Me.btnKEY49.Size = New System.Drawing.Size(75, 55)
        Me.btnKEY49.TabIndex = 20
        Me.btnKEY49.TabStop = False
        Me.btnKEY49.Text = "ラ"
        Me.btnKEY49.UseVisualStyleBackColor = False
        '
        'btnKEY43
        '
        Me.btnKEY43.BackColor = System.Drawing.Color.SkyBlue
        Me.btnKEY43.Font = New System.Drawing.Font("MS UI Gothic", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKEY43.Location = New System.Drawing.Point(168, 65)
        Me.btnKEY43.Name = "btnKEY43"
        Me.btnKEY43.Size = New System.Drawing.Size(75, 55)
        Me.btnKEY43.TabIndex = 21
        Me.btnKEY43.TabStop = False
        Me.btnKEY43.Text = "ヤ"
        Me.btnKEY43.UseVisualStyleBackColor = False
        '
        'btnKEY37
        '
        Me.btnKEY37.BackColor = System.Drawing.Color.SkyBlue
        Me.btnKEY37.Font = New System.Drawing.Font("MS UI Gothic", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKEY37.Location = New System.Drawing.Point(246, 65)
        Me.btnKEY37.Name = "btnKEY37"
        Me.btnKEY37.Size = New System.Drawing.Size(75, 55)
        Me.btnKEY37.TabIndex = 22
        Me.btnKEY37.TabStop = False
        Me.btnKEY37.Text = "マ"
        Me.btnKEY37.UseVisualStyleBackColor = False
        '
        'btnKEY31
        '
        Me.btnKEY31.BackColor = System.Drawing.Color.SkyBlue
        Me.btnKEY31.Font = New System.Drawing.Font("MS UI Gothic", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKEY31.Location = New System.Drawing.Point(324, 65)
        Me.btnKEY31.Name = "btnKEY31"
        Me.btnKEY31.Size = New System.Drawing.Size(75, 55)
        Me.btnKEY31.TabIndex = 23
        Me.btnKEY31.TabStop = False
        Me.btnKEY31.Text = "ハ"
        Me.btnKEY31.UseVisualStyleBackColor = False
        '
        'btnKEY21
        '
        Me.btnKEY21.BackColor = System.Drawing.Color.SkyBlue
        Me.btnKEY21.Font = New System.Drawing.Font("MS UI Gothic", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKEY21.Location = New System.Drawing.Point(402, 65)
        Me.btnKEY21.Name = "btnKEY21"
        Me.btnKEY21.Size = New System.Drawing.Size(75, 55)
        Me.btnKEY21.TabIndex = 24
        Me.btnKEY21.TabStop = False
        Me.btnKEY21.Text = "ナ"
        Me.btnKEY21.UseVisualStyleBackColor = False
        '
        'btnKEY16
        '
        Me.btnKEY16.BackColor = System.Drawing.Color.SkyBlue
        Me.btnKEY16.Font = New System.Drawing.Font("MS UI Gothic", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKEY16.Location = New System.Drawing.Point(480, 65)
        Me.btnKEY16.Name = "btnKEY16"
        Me.btnKEY16.Size = New System.Drawing.Size(75, 55)
        Me.btnKEY16.TabIndex = 25
        Me.btnKEY16.TabStop = False
        Me.btnKEY16.Text = "タ"
        Me.btnKEY16.UseVisualStyleBackColor = False
        '
        'btnKEY11
        '
        Me.btnKEY11.BackColor = System.Drawing.Color.SkyBlue
        Me.btnKEY11.Font = New System.Drawing.Font("MS UI Gothic", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKEY11.Location = New System.Drawing.Point(558, 65)
        Me.btnKEY11.Name = "btnKEY11"
        Me.btnKEY11.Size = New System.Drawing.Size(75, 55)
        Me.btnKEY11.TabIndex = 27
        Me.btnKEY11.TabStop = False
        Me.btnKEY11.Text = "サ"
        Me.btnKEY11.UseVisualStyleBackColor = False
        '
        'btnKEY6
        '
        Me.btnKEY6.BackColor = System.Drawing.Color.SkyBlue
        Me.btnKEY6.Font = New System.Drawing.Font("MS UI Gothic", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKEY6.Location = New System.Drawing.Point(636, 65)
        Me.btnKEY6.Name = "btnKEY6"
        Me.btnKEY6.Size = New System.Drawing.Size(75, 55)
        Me.btnKEY6.TabIndex = 45
        Me.btnKEY6.TabStop = False
        Me.btnKEY6.Text = "カ"
        Me.btnKEY6.UseVisualStyleBackColor = False
        '
        'btnKEY1
        '
        Me.btnKEY1.BackColor = System.Drawing.Color.SkyBlue
        Me.btnKEY1.Font = New System.Drawing.Font("MS UI Gothic", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKEY1.Location = New System.Drawing.Point(714, 65)
        Me.btnKEY1.Name = "btnKEY1"
        Me.btnKEY1.Size = New System.Drawing.Size(75, 55)
        Me.btnKEY1.TabIndex = 60
        Me.btnKEY1.TabStop = False
        Me.btnKEY1.Text = "ア"
        Me.btnKEY1.UseVisualStyleBackColor = False
        '
        'txtINDATA
        '
        Me.txtINDATA.BackColor = System.Drawing.Color.Black
        Me.txtINDATA.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtINDATA.Font = New System.Drawing.Font("ＭＳ ゴシック", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtINDATA.ForeColor = System.Drawing.Color.LightGreen
        Me.txtINDATA.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtINDATA.Location = New System.Drawing.Point(18, 11)
        Me.txtINDATA.MaxLength = 15
        Me.txtINDATA.Name = "txtINDATA"
        Me.txtINDATA.Size = New System.Drawing.Size(456, 48)
        Me.txtINDATA.TabIndex = 3833
        Me.txtINDATA.Text = "ｱｲｳｴｵｶｷｸｹｺ"
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.Black
        Me.Label21.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label21.Font = New System.Drawing.Font("ＭＳ ゴシック", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Black
        Me.Label21.Location = New System.Drawing.Point(12, 7)
        Me.Label21.Name = "Label21"
        Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label21.Size = New System.Drawing.Size(465, 55)
        Me.Label21.TabIndex = 3834
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnKEY74
        '
        Me.btnKEY74.BackColor = System.Drawing.Color.SteelBlue
        Me.btnKEY74.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKEY74.ForeColor = System.Drawing.Color.White
        Me.btnKEY74.Location = New System.Drawing.Point(597, 9)
        Me.btnKEY74.Name = "btnKEY74"
        Me.btnKEY74.Size = New System.Drawing.Size(114, 51)
        Me.btnKEY74.TabIndex = 3835
        Me.btnKEY74.TabStop = False
        Me.btnKEY74.Text = "１文字" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "削除"
        Me.btnKEY74.UseVisualStyleBackColor = False
        '
        'btnKEY73
        '
        Me.btnKEY73.BackColor = System.Drawing.Color.SteelBlue
        Me.btnKEY73.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKEY73.ForeColor = System.Drawing.Color.White
        Me.btnKEY73.Location = New System.Drawing.Point(481, 9)
        Me.btnKEY73.Name = "btnKEY73"
        Me.btnKEY73.Size = New System.Drawing.Size(114, 51)
        Me.btnKEY73.TabIndex = 3836
        Me.btnKEY73.TabStop = False
        Me.btnKEY73.Text = "入力値" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "全クリア"
        Me.btnKEY73.UseVisualStyleBackColor = False
        '
        'btnKAKUTEI
        '
        Me.btnKAKUTEI.BackColor = System.Drawing.SystemColors.Control
        Me.btnKAKUTEI.Image = CType(resources.GetObject("btnKAKUTEI.Image"), System.Drawing.Image)
        Me.btnKAKUTEI.Location = New System.Drawing.Point(795, 269)
        Me.btnKAKUTEI.Name = "btnKAKUTEI"
        Me.btnKAKUTEI.Size = New System.Drawing.Size(120, 70)
        Me.btnKAKUTEI.TabIndex = 3837
        Me.btnKAKUTEI.UseVisualStyleBackColor = False
        '
        'btnABC123
        '
        Me.btnABC123.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnABC123.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnABC123.Location = New System.Drawing.Point(795, 65)
        Me.btnABC123.Name = "btnABC123"
        Me.btnABC123.Size = New System.Drawing.Size(122, 55)
        Me.btnABC123.TabIndex = 3839
        Me.btnABC123.TabStop = False
        Me.btnABC123.Text = "abc 123"
        Me.btnABC123.UseVisualStyleBackColor = False
        '
        'btnKANA
        '
        Me.btnKANA.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnKANA.Font = New System.Drawing.Font("メイリオ", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKANA.Location = New System.Drawing.Point(795, 121)
        Me.btnKANA.Name = "btnKANA"
        Me.btnKANA.Size = New System.Drawing.Size(122, 55)
        Me.btnKANA.TabIndex = 3840
        Me.btnKANA.TabStop = False
        Me.btnKANA.Text = "カナ小文字"
        Me.btnKANA.UseVisualStyleBackColor = False
        '
        'btnCANCEL
        '
        Me.btnCANCEL.BackColor = System.Drawing.SystemColors.Control
        Me.btnCANCEL.Image = CType(resources.GetObject("btnCANCEL.Image"), System.Drawing.Image)
        Me.btnCANCEL.Location = New System.Drawing.Point(795, 193)
        Me.btnCANCEL.Name = "btnCANCEL"
        Me.btnCANCEL.Size = New System.Drawing.Size(120, 70)
        Me.btnCANCEL.TabIndex = 3841
        Me.btnCANCEL.UseVisualStyleBackColor = False
        '
        'btnSPACE
        '
        Me.btnSPACE.BackColor = System.Drawing.Color.SkyBlue
        Me.btnSPACE.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnSPACE.Location = New System.Drawing.Point(714, 9)
        Me.btnSPACE.Name = "btnSPACE"
        Me.btnSPACE.Size = New System.Drawing.Size(75, 51)
        Me.btnSPACE.TabIndex = 3842
        Me.btnSPACE.TabStop = False
        Me.btnSPACE.Text = "空白"
        Me.btnSPACE.UseVisualStyleBackColor = False
        '
        'frm97カナキーボード
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkSlateGray
        Me.ClientSize = New System.Drawing.Size(928, 348)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnSPACE)
        Me.Controls.Add(Me.btnCANCEL)
        Me.Controls.Add(Me.btnKANA)
        Me.Controls.Add(Me.btnABC123)
        Me.Controls.Add(Me.btnKAKUTEI)
        Me.Controls.Add(Me.btnKEY74)
        Me.Controls.Add(Me.btnKEY73)
        Me.Controls.Add(Me.txtINDATA)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.btnKEY59)
        Me.Controls.Add(Me.btnKEY53)
        Me.Controls.Add(Me.btnKEY47)
        Me.Controls.Add(Me.btnKEY41)
        Me.Controls.Add(Me.btnKEY35)
        Me.Controls.Add(Me.btnKEY29)
        Me.Controls.Add(Me.btnKEY20)
        Me.Controls.Add(Me.btnKEY15)
        Me.Controls.Add(Me.btnKEY10)
        Me.Controls.Add(Me.btnKEY5)
        Me.Controls.Add(Me.btnKEY58)
        Me.Controls.Add(Me.btnKEY52)
        Me.Controls.Add(Me.btnKEY46)
        Me.Controls.Add(Me.btnKEY40)
        Me.Controls.Add(Me.btnKEY34)
        Me.Controls.Add(Me.btnKEY28)
        Me.Controls.Add(Me.btnKEY19)
        Me.Controls.Add(Me.btnKEY14)
        Me.Controls.Add(Me.btnKEY9)
        Me.Controls.Add(Me.btnKEY4)
        Me.Controls.Add(Me.btnKEY57)
        Me.Controls.Add(Me.btnKEY51)
        Me.Controls.Add(Me.btnKEY45)
        Me.Controls.Add(Me.btnKEY39)
        Me.Controls.Add(Me.btnKEY33)
        Me.Controls.Add(Me.btnKEY23)
        Me.Controls.Add(Me.btnKEY18)
        Me.Controls.Add(Me.btnKEY13)
        Me.Controls.Add(Me.btnKEY8)
        Me.Controls.Add(Me.btnKEY3)
        Me.Controls.Add(Me.btnKEY56)
        Me.Controls.Add(Me.btnKEY50)
        Me.Controls.Add(Me.btnKEY44)
        Me.Controls.Add(Me.btnKEY38)
        Me.Controls.Add(Me.btnKEY32)
        Me.Controls.Add(Me.btnKEY22)
        Me.Controls.Add(Me.btnKEY17)
        Me.Controls.Add(Me.btnKEY12)
        Me.Controls.Add(Me.btnKEY7)
        Me.Controls.Add(Me.btnKEY2)
        Me.Controls.Add(Me.btnKEY55)
        Me.Controls.Add(Me.btnKEY49)
        Me.Controls.Add(Me.btnKEY43)
        Me.Controls.Add(Me.btnKEY37)
        Me.Controls.Add(Me.btnKEY31)
        Me.Controls.Add(Me.btnKEY21)
        Me.Controls.Add(Me.btnKEY16)
        Me.Controls.Add(Me.btnKEY11)
        Me.Controls.Add(Me.btnKEY6)
        Me.Controls.Add(Me.btnKEY1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Name = "frm97カナキーボード"
        Me.ShowInTaskbar = False
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnKEY59 As Button
    Friend WithEvents btnKEY53 As Button
    Friend WithEvents btnKEY47 As Button
    Friend WithEvents btnKEY41 As Button
    Friend WithEvents btnKEY35 As Button
    Friend WithEvents btnKEY29 As Button
    Friend WithEvents btnKEY20 As Button
    Friend WithEvents btnKEY15 As Button
    Friend WithEvents btnKEY10 As Button
    Friend WithEvents btnKEY5 As Button
    Friend WithEvents btnKEY58 As Button
    Friend WithEvents btnKEY52 As Button
    Friend WithEvents btnKEY46 As Button
    Friend WithEvents btnKEY40 As Button
    Friend WithEvents btnKEY34 As Button
    Friend WithEvents btnKEY28 As Button
    Friend WithEvents btnKEY19 As Button
    Friend WithEvents btnKEY14 As Button
    Friend WithEvents btnKEY9 As Button
    Friend WithEvents btnKEY4 As Button
    Friend WithEvents btnKEY57 As Button
    Friend WithEvents btnKEY51 As Button
    Friend WithEvents btnKEY45 As Button
    Friend WithEvents btnKEY39 As Button
    Friend WithEvents btnKEY33 As Button
    Friend WithEvents btnKEY23 As Button
    Friend WithEvents btnKEY18 As Button
    Friend WithEvents btnKEY13 As Button
    Friend WithEvents btnKEY8 As Button
    Friend WithEvents btnKEY3 As Button
    Friend WithEvents btnKEY56 As Button
    Friend WithEvents btnKEY50 As Button
    Friend WithEvents btnKEY44 As Button
    Friend WithEvents btnKEY38 As Button
    Friend WithEvents btnKEY32 As Button
    Friend WithEvents btnKEY22 As Button
    Friend WithEvents btnKEY17 As Button
    Friend WithEvents btnKEY12 As Button
    Friend WithEvents btnKEY7 As Button
    Friend WithEvents btnKEY2 As Button
    Friend WithEvents btnKEY55 As Button
    Friend WithEvents btnKEY49 As Button
    Friend WithEvents btnKEY43 As Button
    Friend WithEvents btnKEY37 As Button
    Friend WithEvents btnKEY31 As Button
    Friend WithEvents btnKEY21 As Button
    Friend WithEvents btnKEY16 As Button
    Friend WithEvents btnKEY11 As Button
    Friend WithEvents btnKEY6 As Button
    Friend WithEvents btnKEY1 As Button
    Friend WithEvents txtINDATA As TextBox
    Public WithEvents Label21 As Label
    Friend WithEvents btnKEY74 As Button
    Friend WithEvents btnKEY73 As Button
    Friend WithEvents btnKAKUTEI As Button
    Friend WithEvents btnABC123 As Button
    Friend WithEvents btnKANA As Button
    Friend WithEvents btnCANCEL As Button
    Friend WithEvents btnSPACE As Button
End Class
