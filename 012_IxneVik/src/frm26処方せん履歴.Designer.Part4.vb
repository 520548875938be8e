Partial Class frm26処方せん履歴
    Inherits System.Windows.Forms.Form

    'InitializeComponent の続き（Part2・Part3 の後）：変更履歴明細の1～5行目、ページ送り、変更前後、
    'ボタン、表示切替、フォーム本体の配置
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm26処方せん履歴))
        Me.lblREKDAT06.TabIndex = 4022
        Me.lblREKDAT06.Text = "9999/99/99"
        Me.lblREKDAT06.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblREKKBN05
        '
        Me.lblREKKBN05.BackColor = System.Drawing.Color.White
        Me.lblREKKBN05.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblREKKBN05.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblREKKBN05.Location = New System.Drawing.Point(-1, 156)
        Me.lblREKKBN05.Name = "lblREKKBN05"
        Me.lblREKKBN05.Size = New System.Drawing.Size(76, 34)
        Me.lblREKKBN05.TabIndex = 3997
        Me.lblREKKBN05.Text = "負担金"
        Me.lblREKKBN05.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblREKKAK05
        '
        Me.lblREKKAK05.BackColor = System.Drawing.Color.White
        Me.lblREKKAK05.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblREKKAK05.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblREKKAK05.Location = New System.Drawing.Point(566, 156)
        Me.lblREKKAK05.Name = "lblREKKAK05"
        Me.lblREKKAK05.Size = New System.Drawing.Size(120, 34)
        Me.lblREKKAK05.TabIndex = 3996
        Me.lblREKKAK05.Text = "9"
        Me.lblREKKAK05.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblREKNYU05
        '
        Me.lblREKNYU05.BackColor = System.Drawing.Color.White
        Me.lblREKNYU05.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblREKNYU05.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblREKNYU05.Location = New System.Drawing.Point(447, 156)
        Me.lblREKNYU05.Name = "lblREKNYU05"
        Me.lblREKNYU05.Size = New System.Drawing.Size(120, 34)
        Me.lblREKNYU05.TabIndex = 3995
        Me.lblREKNYU05.Text = "9,999,999"
        Me.lblREKNYU05.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblREKTIM05
        '
        Me.lblREKTIM05.BackColor = System.Drawing.Color.White
        Me.lblREKTIM05.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblREKTIM05.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblREKTIM05.Location = New System.Drawing.Point(259, 156)
        Me.lblREKTIM05.Name = "lblREKTIM05"
        Me.lblREKTIM05.Size = New System.Drawing.Size(70, 34)
        Me.lblREKTIM05.TabIndex = 3994
        Me.lblREKTIM05.Text = "99:99"
        Me.lblREKTIM05.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblREKFTN05
        '
        Me.lblREKFTN05.BackColor = System.Drawing.Color.White
        Me.lblREKFTN05.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblREKFTN05.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblREKFTN05.Location = New System.Drawing.Point(328, 156)
        Me.lblREKFTN05.Name = "lblREKFTN05"
        Me.lblREKFTN05.Size = New System.Drawing.Size(120, 34)
        Me.lblREKFTN05.TabIndex = 3993
        Me.lblREKFTN05.Text = "9,999,999"
        Me.lblREKFTN05.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblREKDAT05
        '
        Me.lblREKDAT05.BackColor = System.Drawing.Color.White
        Me.lblREKDAT05.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblREKDAT05.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblREKDAT05.Location = New System.Drawing.Point(152, 156)
        Me.lblREKDAT05.Name = "lblREKDAT05"
        Me.lblREKDAT05.Size = New System.Drawing.Size(108, 34)
        Me.lblREKDAT05.TabIndex = 3992
        Me.lblREKDAT05.Text = "9999/99/99"
        Me.lblREKDAT05.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblREKKBN04
        '
        Me.lblREKKBN04.BackColor = System.Drawing.Color.White
        Me.lblREKKBN04.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblREKKBN04.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblREKKBN04.Location = New System.Drawing.Point(-1, 123)
        Me.lblREKKBN04.Name = "lblREKKBN04"
        Me.lblREKKBN04.Size = New System.Drawing.Size(76, 34)
        Me.lblREKKBN04.TabIndex = 3991
        Me.lblREKKBN04.Text = "負担金"
        Me.lblREKKBN04.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblREKKAK04
        '
        Me.lblREKKAK04.BackColor = System.Drawing.Color.White
        Me.lblREKKAK04.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblREKKAK04.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblREKKAK04.Location = New System.Drawing.Point(566, 123)
        Me.lblREKKAK04.Name = "lblREKKAK04"
        Me.lblREKKAK04.Size = New System.Drawing.Size(120, 34)
        Me.lblREKKAK04.TabIndex = 3990
        Me.lblREKKAK04.Text = "9"
        Me.lblREKKAK04.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblREKNYU04
        '
        Me.lblREKNYU04.BackColor = System.Drawing.Color.White
        Me.lblREKNYU04.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblREKNYU04.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblREKNYU04.Location = New System.Drawing.Point(447, 123)
        Me.lblREKNYU04.Name = "lblREKNYU04"
        Me.lblREKNYU04.Size = New System.Drawing.Size(120, 34)
        Me.lblREKNYU04.TabIndex = 3989
        Me.lblREKNYU04.Text = "9,999,999"
        Me.lblREKNYU04.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblREKTIM04
        '
        Me.lblREKTIM04.BackColor = System.Drawing.Color.White
        Me.lblREKTIM04.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblREKTIM04.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblREKTIM04.Location = New System.Drawing.Point(259, 123)
        Me.lblREKTIM04.Name = "lblREKTIM04"
        Me.lblREKTIM04.Size = New System.Drawing.Size(70, 34)
        Me.lblREKTIM04.TabIndex = 3988
        Me.lblREKTIM04.Text = "99:99"
        Me.lblREKTIM04.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblREKFTN04
        '
        Me.lblREKFTN04.BackColor = System.Drawing.Color.White
        Me.lblREKFTN04.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblREKFTN04.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblREKFTN04.Location = New System.Drawing.Point(328, 123)
        Me.lblREKFTN04.Name = "lblREKFTN04"
        Me.lblREKFTN04.Size = New System.Drawing.Size(120, 34)
        Me.lblREKFTN04.TabIndex = 3987
        Me.lblREKFTN04.Text = "9,999,999"
        Me.lblREKFTN04.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblREKDAT04
        '
        Me.lblREKDAT04.BackColor = System.Drawing.Color.White
        Me.lblREKDAT04.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblREKDAT04.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblREKDAT04.Location = New System.Drawing.Point(152, 123)
        Me.lblREKDAT04.Name = "lblREKDAT04"
        Me.lblREKDAT04.Size = New System.Drawing.Size(108, 34)
        Me.lblREKDAT04.TabIndex = 3986
        Me.lblREKDAT04.Text = "9999/99/99"
        Me.lblREKDAT04.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblREKKBN03
        '
        Me.lblREKKBN03.BackColor = System.Drawing.Color.White
        Me.lblREKKBN03.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblREKKBN03.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblREKKBN03.Location = New System.Drawing.Point(-1, 90)
        Me.lblREKKBN03.Name = "lblREKKBN03"
        Me.lblREKKBN03.Size = New System.Drawing.Size(76, 34)
        Me.lblREKKBN03.TabIndex = 3985
        Me.lblREKKBN03.Text = "負担金"
        Me.lblREKKBN03.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblREKKAK03
        '
        Me.lblREKKAK03.BackColor = System.Drawing.Color.White
        Me.lblREKKAK03.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblREKKAK03.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblREKKAK03.Location = New System.Drawing.Point(566, 90)
        Me.lblREKKAK03.Name = "lblREKKAK03"
        Me.lblREKKAK03.Size = New System.Drawing.Size(120, 34)
        Me.lblREKKAK03.TabIndex = 3984
        Me.lblREKKAK03.Text = "9"
        Me.lblREKKAK03.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblREKNYU03
        '
        Me.lblREKNYU03.BackColor = System.Drawing.Color.White
        Me.lblREKNYU03.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblREKNYU03.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblREKNYU03.Location = New System.Drawing.Point(447, 90)
        Me.lblREKNYU03.Name = "lblREKNYU03"
        Me.lblREKNYU03.Size = New System.Drawing.Size(120, 34)
        Me.lblREKNYU03.TabIndex = 3983
        Me.lblREKNYU03.Text = "9,999,999"
        Me.lblREKNYU03.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblREKTIM03
        '
        Me.lblREKTIM03.BackColor = System.Drawing.Color.White
        Me.lblREKTIM03.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblREKTIM03.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblREKTIM03.Location = New System.Drawing.Point(259, 90)
        Me.lblREKTIM03.Name = "lblREKTIM03"
        Me.lblREKTIM03.Size = New System.Drawing.Size(70, 34)
        Me.lblREKTIM03.TabIndex = 3982
        Me.lblREKTIM03.Text = "99:99"
        Me.lblREKTIM03.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblREKFTN03
        '
        Me.lblREKFTN03.BackColor = System.Drawing.Color.White
        Me.lblREKFTN03.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblREKFTN03.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblREKFTN03.Location = New System.Drawing.Point(328, 90)
        Me.lblREKFTN03.Name = "lblREKFTN03"
        Me.lblREKFTN03.Size = New System.Drawing.Size(120, 34)
        Me.lblREKFTN03.TabIndex = 3981
        Me.lblREKFTN03.Text = "9,999,999"
        Me.lblREKFTN03.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblREKDAT03
        '
        Me.lblREKDAT03.BackColor = System.Drawing.Color.White
        Me.lblREKDAT03.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblREKDAT03.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblREKDAT03.Location = New System.Drawing.Point(152, 90)
        Me.lblREKDAT03.Name = "lblREKDAT03"
        Me.lblREKDAT03.Size = New System.Drawing.Size(108, 34)
        Me.lblREKDAT03.TabIndex = 3980
        Me.lblREKDAT03.Text = "9999/99/99"
        Me.lblREKDAT03.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblREKKBN02
        '
        Me.lblREKKBN02.BackColor = System.Drawing.Color.White
        Me.lblREKKBN02.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblREKKBN02.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblREKKBN02.Location = New System.Drawing.Point(-1, 57)
        Me.lblREKKBN02.Name = "lblREKKBN02"
        Me.lblREKKBN02.Size = New System.Drawing.Size(76, 34)
        Me.lblREKKBN02.TabIndex = 3979
        Me.lblREKKBN02.Text = "負担金"
        Me.lblREKKBN02.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblREKKAK02
        '
        Me.lblREKKAK02.BackColor = System.Drawing.Color.White
        Me.lblREKKAK02.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblREKKAK02.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblREKKAK02.Location = New System.Drawing.Point(566, 57)
        Me.lblREKKAK02.Name = "lblREKKAK02"
        Me.lblREKKAK02.Size = New System.Drawing.Size(120, 34)
        Me.lblREKKAK02.TabIndex = 3978
        Me.lblREKKAK02.Text = "9"
        Me.lblREKKAK02.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblREKNYU02
        '
        Me.lblREKNYU02.BackColor = System.Drawing.Color.White
        Me.lblREKNYU02.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblREKNYU02.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblREKNYU02.Location = New System.Drawing.Point(447, 57)
        Me.lblREKNYU02.Name = "lblREKNYU02"
        Me.lblREKNYU02.Size = New System.Drawing.Size(120, 34)
        Me.lblREKNYU02.TabIndex = 3977
        Me.lblREKNYU02.Text = "9,999,999"
        Me.lblREKNYU02.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblREKTIM02
        '
        Me.lblREKTIM02.BackColor = System.Drawing.Color.White
        Me.lblREKTIM02.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblREKTIM02.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblREKTIM02.Location = New System.Drawing.Point(259, 57)
        Me.lblREKTIM02.Name = "lblREKTIM02"
        Me.lblREKTIM02.Size = New System.Drawing.Size(70, 34)
        Me.lblREKTIM02.TabIndex = 3976
        Me.lblREKTIM02.Text = "99:99"
        Me.lblREKTIM02.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblREKFTN02
        '
        Me.lblREKFTN02.BackColor = System.Drawing.Color.White
        Me.lblREKFTN02.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblREKFTN02.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblREKFTN02.Location = New System.Drawing.Point(328, 57)
        Me.lblREKFTN02.Name = "lblREKFTN02"
        Me.lblREKFTN02.Size = New System.Drawing.Size(120, 34)
        Me.lblREKFTN02.TabIndex = 3975
        Me.lblREKFTN02.Text = "9,999,999"
        Me.lblREKFTN02.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblREKDAT02
        '
        Me.lblREKDAT02.BackColor = System.Drawing.Color.White
        Me.lblREKDAT02.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblREKDAT02.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblREKDAT02.Location = New System.Drawing.Point(152, 57)
        Me.lblREKDAT02.Name = "lblREKDAT02"
        Me.lblREKDAT02.Size = New System.Drawing.Size(108, 34)
        Me.lblREKDAT02.TabIndex = 3974
        Me.lblREKDAT02.Text = "9999/99/99"
        Me.lblREKDAT02.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblREKKBN01
        '
        Me.lblREKKBN01.BackColor = System.Drawing.Color.White
        Me.lblREKKBN01.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblREKKBN01.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblREKKBN01.Location = New System.Drawing.Point(-1, 24)
        Me.lblREKKBN01.Name = "lblREKKBN01"
        Me.lblREKKBN01.Size = New System.Drawing.Size(76, 34)
        Me.lblREKKBN01.TabIndex = 3973
        Me.lblREKKBN01.Text = "負担金"
        Me.lblREKKBN01.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblREKKAK01
        '
        Me.lblREKKAK01.BackColor = System.Drawing.Color.White
        Me.lblREKKAK01.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblREKKAK01.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblREKKAK01.Location = New System.Drawing.Point(566, 24)
        Me.lblREKKAK01.Name = "lblREKKAK01"
        Me.lblREKKAK01.Size = New System.Drawing.Size(120, 34)
        Me.lblREKKAK01.TabIndex = 3972
        Me.lblREKKAK01.Text = "9"
        Me.lblREKKAK01.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblREKNYU01
        '
        Me.lblREKNYU01.BackColor = System.Drawing.Color.White
        Me.lblREKNYU01.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblREKNYU01.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblREKNYU01.Location = New System.Drawing.Point(447, 24)
        Me.lblREKNYU01.Name = "lblREKNYU01"
        Me.lblREKNYU01.Size = New System.Drawing.Size(120, 34)
        Me.lblREKNYU01.TabIndex = 3971
        Me.lblREKNYU01.Text = "9,999,999"
        Me.lblREKNYU01.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblREKTIM01
        '
        Me.lblREKTIM01.BackColor = System.Drawing.Color.White
        Me.lblREKTIM01.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblREKTIM01.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblREKTIM01.Location = New System.Drawing.Point(259, 24)
        Me.lblREKTIM01.Name = "lblREKTIM01"
        Me.lblREKTIM01.Size = New System.Drawing.Size(70, 34)
        Me.lblREKTIM01.TabIndex = 3970
        Me.lblREKTIM01.Text = "99:99"
        Me.lblREKTIM01.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblREKFTN01
        '
        Me.lblREKFTN01.BackColor = System.Drawing.Color.White
        Me.lblREKFTN01.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblREKFTN01.Font = New System.Drawing.Font("ＭＳ ゴシック", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblREKFTN01.Location = New System.Drawing.Point(328, 24)
        Me.lblREKFTN01.Name = "lblREKFTN01"
        Me.lblREKFTN01.Size = New System.Drawing.Size(120, 34)
        Me.lblREKFTN01.TabIndex = 3969
        Me.lblREKFTN01.Text = "9,999,999"
        Me.lblREKFTN01.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblREKDAT01
        '
        Me.lblREKDAT01.BackColor = System.Drawing.Color.White
        Me.lblREKDAT01.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblREKDAT01.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblREKDAT01.Location = New System.Drawing.Point(152, 24)
        Me.lblREKDAT01.Name = "lblREKDAT01"
        Me.lblREKDAT01.Size = New System.Drawing.Size(108, 34)
        Me.lblREKDAT01.TabIndex = 3968
        Me.lblREKDAT01.Text = "9999/99/99"
        Me.lblREKDAT01.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.PaleGreen
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(-1, -1)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(76, 24)
        Me.Label6.TabIndex = 10250
        Me.Label6.Text = "区分"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.PaleGreen
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label12.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(566, -1)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(120, 24)
        Me.Label12.TabIndex = 10251
        Me.Label12.Text = "売掛金"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.PaleGreen
        Me.Label14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label14.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(447, -1)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(120, 24)
        Me.Label14.TabIndex = 10252
        Me.Label14.Text = "入金額"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.PaleGreen
        Me.Label29.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label29.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.Black
        Me.Label29.Location = New System.Drawing.Point(152, -1)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(177, 24)
        Me.Label29.TabIndex = 10253
        Me.Label29.Text = "更新日時"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.PaleGreen
        Me.Label30.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label30.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.Black
        Me.Label30.Location = New System.Drawing.Point(328, -1)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(120, 24)
        Me.Label30.TabIndex = 10254
        Me.Label30.Text = "負担金"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.Gainsboro
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.lblPAGE)
        Me.Panel5.Controls.Add(Me.btnUP)
        Me.Panel5.Controls.Add(Me.btnDOWN)
        Me.Panel5.Location = New System.Drawing.Point(1160, 545)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(190, 92)
        Me.Panel5.TabIndex = 10290
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.Gainsboro
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Controls.Add(Me.lblPAGE2)
        Me.Panel6.Controls.Add(Me.btnUP2)
        Me.Panel6.Controls.Add(Me.btnDOWN2)
        Me.Panel6.Location = New System.Drawing.Point(1160, 545)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(190, 92)
        Me.Panel6.TabIndex = 10291
        Me.Panel6.Visible = False
        '
        'lblPAGE2
        '
        Me.lblPAGE2.BackColor = System.Drawing.Color.Gainsboro
        Me.lblPAGE2.Font = New System.Drawing.Font("MS UI Gothic", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblPAGE2.ForeColor = System.Drawing.Color.Black
        Me.lblPAGE2.Location = New System.Drawing.Point(10, 5)
        Me.lblPAGE2.Name = "lblPAGE2"
        Me.lblPAGE2.Size = New System.Drawing.Size(170, 22)
        Me.lblPAGE2.TabIndex = 10292
        Me.lblPAGE2.Text = "1 / 2"
        Me.lblPAGE2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnUP2
        '
        Me.btnUP2.BackColor = System.Drawing.Color.LightBlue
        Me.btnUP2.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnUP2.ForeColor = System.Drawing.Color.Black
        Me.btnUP2.Location = New System.Drawing.Point(100, 30)
        Me.btnUP2.Name = "btnUP2"
        Me.btnUP2.Size = New System.Drawing.Size(80, 56)
        Me.btnUP2.TabIndex = 10293
        Me.btnUP2.Text = "▲"
        Me.btnUP2.UseVisualStyleBackColor = False
        '
        'btnDOWN2
        '
        Me.btnDOWN2.BackColor = System.Drawing.Color.LightBlue
        Me.btnDOWN2.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnDOWN2.ForeColor = System.Drawing.Color.Black
        Me.btnDOWN2.Location = New System.Drawing.Point(8, 30)
        Me.btnDOWN2.Name = "btnDOWN2"
        Me.btnDOWN2.Size = New System.Drawing.Size(80, 56)
        Me.btnDOWN2.TabIndex = 10294
        Me.btnDOWN2.Text = "▼"
        Me.btnDOWN2.UseVisualStyleBackColor = False
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.Label76)
        Me.Panel4.Controls.Add(Me.Label77)
        Me.Panel4.Controls.Add(Me.Label78)
        Me.Panel4.Controls.Add(Me.Label79)
        Me.Panel4.Controls.Add(Me.Label55)
        Me.Panel4.Controls.Add(Me.Label44)
        Me.Panel4.Controls.Add(Me.Label33)
        Me.Panel4.Controls.Add(Me.Label56)
        Me.Panel4.Controls.Add(Me.Label57)
        Me.Panel4.Controls.Add(Me.lblCYODT_MOTO)
        Me.Panel4.Controls.Add(Me.lblCYODT_SAKI)
        Me.Panel4.Controls.Add(Me.lblUKENO_MOTO)
        Me.Panel4.Controls.Add(Me.lblUKENO_SAKI)
        Me.Panel4.Controls.Add(Me.lblUKEDT_MOTO)
        Me.Panel4.Controls.Add(Me.lblUKEDT_SAKI)
        Me.Panel4.Controls.Add(Me.lblUKETM_MOTO)
        Me.Panel4.Controls.Add(Me.lblUKETM_SAKI)
        Me.Panel4.Controls.Add(Me.lblFUTAN_MOTO)
        Me.Panel4.Controls.Add(Me.lblFUTAN_SAKI)
        Me.Panel4.Controls.Add(Me.lblNYUKN_MOTO)
        Me.Panel4.Controls.Add(Me.lblNYUKN_SAKI)
        Me.Panel4.Controls.Add(Me.lblMISYU_MOTO)
        Me.Panel4.Controls.Add(Me.lblMISYU_SAKI)
        Me.Panel4.Location = New System.Drawing.Point(342, 586)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(806, 92)
        Me.Panel4.TabIndex = 10300
        Me.Panel4.Visible = False
        '
        'Label76
        '
        Me.Label76.BackColor = System.Drawing.Color.PaleGreen
        Me.Label76.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label76.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label76.ForeColor = System.Drawing.Color.Black
        Me.Label76.Location = New System.Drawing.Point(-1, -1)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(85, 24)
        Me.Label76.TabIndex = 10301
        Me.Label76.Text = "調剤日"
        Me.Label76.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label77
        '
        Me.Label77.BackColor = System.Drawing.Color.PaleGreen
        Me.Label77.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label77.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label77.ForeColor = System.Drawing.Color.Black
        Me.Label77.Location = New System.Drawing.Point(83, -1)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(70, 24)
        Me.Label77.TabIndex = 10302
        Me.Label77.Text = "受付番号"
        Me.Label77.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label78
        '
        Me.Label78.BackColor = System.Drawing.Color.PaleGreen
        Me.Label78.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label78.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label78.ForeColor = System.Drawing.Color.Black
        Me.Label78.Location = New System.Drawing.Point(152, -1)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(177, 24)
        Me.Label78.TabIndex = 10303
        Me.Label78.Text = "最終更新日時"
        Me.Label78.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label79
        '
        Me.Label79.BackColor = System.Drawing.Color.PaleGreen
        Me.Label79.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label79.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label79.ForeColor = System.Drawing.Color.Black
        Me.Label79.Location = New System.Drawing.Point(328, -1)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(120, 24)
        Me.Label79.TabIndex = 10304
        Me.Label79.Text = "調剤負担金"
        Me.Label79.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label55
        '
        Me.Label55.BackColor = System.Drawing.Color.PaleGreen
        Me.Label55.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label55.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label55.ForeColor = System.Drawing.Color.Black
        Me.Label55.Location = New System.Drawing.Point(447, -1)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(120, 24)
        Me.Label55.TabIndex = 10305
        Me.Label55.Text = "入金額"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label44
        '
        Me.Label44.BackColor = System.Drawing.Color.PaleGreen
        Me.Label44.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label44.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label44.ForeColor = System.Drawing.Color.Black
        Me.Label44.Location = New System.Drawing.Point(566, -1)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(120, 24)
        Me.Label44.TabIndex = 10306
        Me.Label44.Text = "未収金"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label33
        '
        Me.Label33.BackColor = System.Drawing.Color.PaleGreen
        Me.Label33.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label33.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.Black
        Me.Label33.Location = New System.Drawing.Point(685, -1)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(120, 24)
        Me.Label33.TabIndex = 10307
        Me.Label33.Text = "変更"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label56
        '
        Me.Label56.BackColor = System.Drawing.Color.PaleGreen
        Me.Label56.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label56.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label56.ForeColor = System.Drawing.Color.Black
        Me.Label56.Location = New System.Drawing.Point(685, 23)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(120, 34)
        Me.Label56.TabIndex = 10308
        Me.Label56.Text = "変更前"
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label57
        '
        Me.Label57.BackColor = System.Drawing.Color.PaleGreen
        Me.Label57.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label57.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label57.ForeColor = System.Drawing.Color.Black
        Me.Label57.Location = New System.Drawing.Point(685, 56)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(120, 34)
        Me.Label57.TabIndex = 10309
        Me.Label57.Text = "変更後"
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCYODT_MOTO
        '
        Me.lblCYODT_MOTO.BackColor = System.Drawing.Color.White
        Me.lblCYODT_MOTO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCYODT_MOTO.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCYODT_MOTO.Location = New System.Drawing.Point(-1, 23)
        Me.lblCYODT_MOTO.Name = "lblCYODT_MOTO"
        Me.lblCYODT_MOTO.Size = New System.Drawing.Size(85, 34)
        Me.lblCYODT_MOTO.TabIndex = 10310
        Me.lblCYODT_MOTO.Text = "9999/99/99"
        Me.lblCYODT_MOTO.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCYODT_SAKI
        '
        Me.lblCYODT_SAKI.BackColor = System.Drawing.Color.White
        Me.lblCYODT_SAKI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCYODT_SAKI.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblCYODT_SAKI.Location = New System.Drawing.Point(-1, 56)
        Me.lblCYODT_SAKI.Name = "lblCYODT_SAKI"
        Me.lblCYODT_SAKI.Size = New System.Drawing.Size(85, 34)
        Me.lblCYODT_SAKI.TabIndex = 10311
        Me.lblCYODT_SAKI.Text = "9999/99/99"
        Me.lblCYODT_SAKI.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUKENO_MOTO
        '
        Me.lblUKENO_MOTO.BackColor = System.Drawing.Color.White
        Me.lblUKENO_MOTO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUKENO_MOTO.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUKENO_MOTO.Location = New System.Drawing.Point(83, 23)
        Me.lblUKENO_MOTO.Name = "lblUKENO_MOTO"
        Me.lblUKENO_MOTO.Size = New System.Drawing.Size(70, 34)
        Me.lblUKENO_MOTO.TabIndex = 10312
        Me.lblUKENO_MOTO.Text = "9999"
        Me.lblUKENO_MOTO.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUKENO_SAKI
        '
        Me.lblUKENO_SAKI.BackColor = System.Drawing.Color.White
        Me.lblUKENO_SAKI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUKENO_SAKI.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUKENO_SAKI.Location = New System.Drawing.Point(83, 56)
        Me.lblUKENO_SAKI.Name = "lblUKENO_SAKI"
        Me.lblUKENO_SAKI.Size = New System.Drawing.Size(70, 34)
        Me.lblUKENO_SAKI.TabIndex = 10313
        Me.lblUKENO_SAKI.Text = "9999"
        Me.lblUKENO_SAKI.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUKEDT_MOTO
        '
        Me.lblUKEDT_MOTO.BackColor = System.Drawing.Color.White
        Me.lblUKEDT_MOTO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUKEDT_MOTO.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUKEDT_MOTO.Location = New System.Drawing.Point(152, 23)
        Me.lblUKEDT_MOTO.Name = "lblUKEDT_MOTO"
        Me.lblUKEDT_MOTO.Size = New System.Drawing.Size(108, 34)
        Me.lblUKEDT_MOTO.TabIndex = 10314
        Me.lblUKEDT_MOTO.Text = "9999/99/99"
        Me.lblUKEDT_MOTO.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUKEDT_SAKI
        '
        Me.lblUKEDT_SAKI.BackColor = System.Drawing.Color.White
        Me.lblUKEDT_SAKI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUKEDT_SAKI.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUKEDT_SAKI.Location = New System.Drawing.Point(152, 56)
        Me.lblUKEDT_SAKI.Name = "lblUKEDT_SAKI"
        Me.lblUKEDT_SAKI.Size = New System.Drawing.Size(108, 34)
        Me.lblUKEDT_SAKI.TabIndex = 10315
        Me.lblUKEDT_SAKI.Text = "9999/99/99"
        Me.lblUKEDT_SAKI.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUKETM_MOTO
        '
        Me.lblUKETM_MOTO.BackColor = System.Drawing.Color.White
        Me.lblUKETM_MOTO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUKETM_MOTO.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUKETM_MOTO.Location = New System.Drawing.Point(259, 23)
        Me.lblUKETM_MOTO.Name = "lblUKETM_MOTO"
        Me.lblUKETM_MOTO.Size = New System.Drawing.Size(70, 34)
        Me.lblUKETM_MOTO.TabIndex = 10316
        Me.lblUKETM_MOTO.Text = "99:99"
        Me.lblUKETM_MOTO.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblUKETM_SAKI
        '
        Me.lblUKETM_SAKI.BackColor = System.Drawing.Color.White
        Me.lblUKETM_SAKI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUKETM_SAKI.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblUKETM_SAKI.Location = New System.Drawing.Point(259, 56)
        Me.lblUKETM_SAKI.Name = "lblUKETM_SAKI"
        Me.lblUKETM_SAKI.Size = New System.Drawing.Size(70, 34)
        Me.lblUKETM_SAKI.TabIndex = 10317
        Me.lblUKETM_SAKI.Text = "99:99"
        Me.lblUKETM_SAKI.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFUTAN_MOTO
        '
        Me.lblFUTAN_MOTO.BackColor = System.Drawing.Color.White
        Me.lblFUTAN_MOTO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblFUTAN_MOTO.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblFUTAN_MOTO.Location = New System.Drawing.Point(328, 23)
        Me.lblFUTAN_MOTO.Name = "lblFUTAN_MOTO"
        Me.lblFUTAN_MOTO.Size = New System.Drawing.Size(120, 34)
        Me.lblFUTAN_MOTO.TabIndex = 10318
        Me.lblFUTAN_MOTO.Text = "9,999,999"
        Me.lblFUTAN_MOTO.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblFUTAN_SAKI
        '
        Me.lblFUTAN_SAKI.BackColor = System.Drawing.Color.White
        Me.lblFUTAN_SAKI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblFUTAN_SAKI.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblFUTAN_SAKI.Location = New System.Drawing.Point(328, 56)
        Me.lblFUTAN_SAKI.Name = "lblFUTAN_SAKI"
        Me.lblFUTAN_SAKI.Size = New System.Drawing.Size(120, 34)
        Me.lblFUTAN_SAKI.TabIndex = 10319
        Me.lblFUTAN_SAKI.Text = "9,999,999"
        Me.lblFUTAN_SAKI.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblNYUKN_MOTO
        '
        Me.lblNYUKN_MOTO.BackColor = System.Drawing.Color.White
        Me.lblNYUKN_MOTO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNYUKN_MOTO.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNYUKN_MOTO.Location = New System.Drawing.Point(447, 23)
        Me.lblNYUKN_MOTO.Name = "lblNYUKN_MOTO"
        Me.lblNYUKN_MOTO.Size = New System.Drawing.Size(120, 34)
        Me.lblNYUKN_MOTO.TabIndex = 10320
        Me.lblNYUKN_MOTO.Text = "9,999,999"
        Me.lblNYUKN_MOTO.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblNYUKN_SAKI
        '
        Me.lblNYUKN_SAKI.BackColor = System.Drawing.Color.White
        Me.lblNYUKN_SAKI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNYUKN_SAKI.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblNYUKN_SAKI.Location = New System.Drawing.Point(447, 56)
        Me.lblNYUKN_SAKI.Name = "lblNYUKN_SAKI"
        Me.lblNYUKN_SAKI.Size = New System.Drawing.Size(120, 34)
        Me.lblNYUKN_SAKI.TabIndex = 10321
        Me.lblNYUKN_SAKI.Text = "9,999,999"
        Me.lblNYUKN_SAKI.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMISYU_MOTO
        '
        Me.lblMISYU_MOTO.BackColor = System.Drawing.Color.White
        Me.lblMISYU_MOTO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMISYU_MOTO.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMISYU_MOTO.Location = New System.Drawing.Point(566, 23)
        Me.lblMISYU_MOTO.Name = "lblMISYU_MOTO"
        Me.lblMISYU_MOTO.Size = New System.Drawing.Size(120, 34)
        Me.lblMISYU_MOTO.TabIndex = 10322
        Me.lblMISYU_MOTO.Text = "9,999,999"
        Me.lblMISYU_MOTO.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblMISYU_SAKI
        '
        Me.lblMISYU_SAKI.BackColor = System.Drawing.Color.White
        Me.lblMISYU_SAKI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMISYU_SAKI.Font = New System.Drawing.Font("ＭＳ ゴシック", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMISYU_SAKI.Location = New System.Drawing.Point(566, 56)
        Me.lblMISYU_SAKI.Name = "lblMISYU_SAKI"
        Me.lblMISYU_SAKI.Size = New System.Drawing.Size(120, 34)
        Me.lblMISYU_SAKI.TabIndex = 10323
        Me.lblMISYU_SAKI.Text = "9,999,999"
        Me.lblMISYU_SAKI.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblHENKO_MSG
        '
        Me.lblHENKO_MSG.BackColor = System.Drawing.Color.Transparent
        Me.lblHENKO_MSG.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblHENKO_MSG.ForeColor = System.Drawing.Color.DarkRed
        Me.lblHENKO_MSG.Location = New System.Drawing.Point(342, 553)
        Me.lblHENKO_MSG.Name = "lblHENKO_MSG"
        Me.lblHENKO_MSG.Size = New System.Drawing.Size(806, 30)
        Me.lblHENKO_MSG.TabIndex = 10330
        Me.lblHENKO_MSG.Text = "処方せんの内容が変更されています。"
        Me.lblHENKO_MSG.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblHENKO_MSG.Visible = False
        '
        'lblGUIDE1
        '
        Me.lblGUIDE1.BackColor = System.Drawing.Color.Transparent
        Me.lblGUIDE1.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGUIDE1.ForeColor = System.Drawing.Color.Black
        Me.lblGUIDE1.Location = New System.Drawing.Point(16, 500)
        Me.lblGUIDE1.Name = "lblGUIDE1"
        Me.lblGUIDE1.Size = New System.Drawing.Size(312, 28)
        Me.lblGUIDE1.TabIndex = 10331
        Me.lblGUIDE1.Text = ""
        Me.lblGUIDE1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblGUIDE2
        '
        Me.lblGUIDE2.BackColor = System.Drawing.Color.Transparent
        Me.lblGUIDE2.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGUIDE2.ForeColor = System.Drawing.Color.Black
        Me.lblGUIDE2.Location = New System.Drawing.Point(16, 530)
        Me.lblGUIDE2.Name = "lblGUIDE2"
        Me.lblGUIDE2.Size = New System.Drawing.Size(312, 28)
        Me.lblGUIDE2.TabIndex = 10332
        Me.lblGUIDE2.Text = ""
        Me.lblGUIDE2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnMEMO
        '
        Me.btnMEMO.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.btnMEMO.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnMEMO.ForeColor = System.Drawing.Color.White
        Me.btnMEMO.Image = CType(resources.GetObject("btnMEMO.Image"), System.Drawing.Image)
        Me.btnMEMO.Location = New System.Drawing.Point(1200, 300)
        Me.btnMEMO.Name = "btnMEMO"
        Me.btnMEMO.Size = New System.Drawing.Size(120, 70)
        Me.btnMEMO.TabIndex = 10340
        Me.btnMEMO.Text = "メモ"
        Me.btnMEMO.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnMEMO.UseVisualStyleBackColor = False
        '
        'btnRZPT_TORIKESHI
        '
        Me.btnRZPT_TORIKESHI.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.btnRZPT_TORIKESHI.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnRZPT_TORIKESHI.ForeColor = System.Drawing.Color.White
        Me.btnRZPT_TORIKESHI.Location = New System.Drawing.Point(1200, 380)
        Me.btnRZPT_TORIKESHI.Name = "btnRZPT_TORIKESHI"
        Me.btnRZPT_TORIKESHI.Size = New System.Drawing.Size(120, 70)
        Me.btnRZPT_TORIKESHI.TabIndex = 10341
        Me.btnRZPT_TORIKESHI.Text = "処方せん取消"
        Me.btnRZPT_TORIKESHI.UseVisualStyleBackColor = False
        '
        'btnKAKE_RESET
        '
        Me.btnKAKE_RESET.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.btnKAKE_RESET.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKAKE_RESET.ForeColor = System.Drawing.Color.White
        Me.btnKAKE_RESET.Location = New System.Drawing.Point(1200, 380)
        Me.btnKAKE_RESET.Name = "btnKAKE_RESET"
        Me.btnKAKE_RESET.Size = New System.Drawing.Size(120, 70)
        Me.btnKAKE_RESET.TabIndex = 10342
        Me.btnKAKE_RESET.Text = "売掛解除"
        Me.btnKAKE_RESET.UseVisualStyleBackColor = False
        '
        'btnKAKE_KEIJYOU
        '
        Me.btnKAKE_KEIJYOU.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.btnKAKE_KEIJYOU.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKAKE_KEIJYOU.ForeColor = System.Drawing.Color.White
        Me.btnKAKE_KEIJYOU.Location = New System.Drawing.Point(1200, 460)
        Me.btnKAKE_KEIJYOU.Name = "btnKAKE_KEIJYOU"
        Me.btnKAKE_KEIJYOU.Size = New System.Drawing.Size(120, 70)
        Me.btnKAKE_KEIJYOU.TabIndex = 10343
        Me.btnKAKE_KEIJYOU.Text = "売掛計上"
        Me.btnKAKE_KEIJYOU.UseVisualStyleBackColor = False
        '
        'btnKAKE_RESET2
        '
        Me.btnKAKE_RESET2.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.btnKAKE_RESET2.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKAKE_RESET2.ForeColor = System.Drawing.Color.White
        Me.btnKAKE_RESET2.Location = New System.Drawing.Point(1200, 380)
        Me.btnKAKE_RESET2.Name = "btnKAKE_RESET2"
        Me.btnKAKE_RESET2.Size = New System.Drawing.Size(120, 70)
        Me.btnKAKE_RESET2.TabIndex = 10344
        Me.btnKAKE_RESET2.Text = "売掛取消"
        Me.btnKAKE_RESET2.UseVisualStyleBackColor = False
        Me.btnKAKE_RESET2.Visible = False
        '
        'btnKAKEDEL
        '
        Me.btnKAKEDEL.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.btnKAKEDEL.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKAKEDEL.ForeColor = System.Drawing.Color.White
        Me.btnKAKEDEL.Location = New System.Drawing.Point(1200, 380)
        Me.btnKAKEDEL.Name = "btnKAKEDEL"
        Me.btnKAKEDEL.Size = New System.Drawing.Size(120, 70)
        Me.btnKAKEDEL.TabIndex = 10345
        Me.btnKAKEDEL.Text = "明細削除"
        Me.btnKAKEDEL.UseVisualStyleBackColor = False
        Me.btnKAKEDEL.Visible = False
        '
        'btnNYUKIN_TORIKESHI
        '
        Me.btnNYUKIN_TORIKESHI.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.btnNYUKIN_TORIKESHI.Font = New System.Drawing.Font("メイリオ", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnNYUKIN_TORIKESHI.ForeColor = System.Drawing.Color.White
        Me.btnNYUKIN_TORIKESHI.Location = New System.Drawing.Point(1200, 380)
        Me.btnNYUKIN_TORIKESHI.Name = "btnNYUKIN_TORIKESHI"
        Me.btnNYUKIN_TORIKESHI.Size = New System.Drawing.Size(120, 70)
        Me.btnNYUKIN_TORIKESHI.TabIndex = 10346
        Me.btnNYUKIN_TORIKESHI.Text = "入金取消"
        Me.btnNYUKIN_TORIKESHI.UseVisualStyleBackColor = False
        Me.btnNYUKIN_TORIKESHI.Visible = False
        '
        'pnlHYOUJI
        '
        Me.pnlHYOUJI.BackColor = System.Drawing.Color.Gainsboro
        Me.pnlHYOUJI.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlHYOUJI.Controls.Add(Me.picHYOUJI_ON)
        Me.pnlHYOUJI.Controls.Add(Me.picHYOUJI_OFF)
        Me.pnlHYOUJI.Controls.Add(Me.Label21)
        Me.pnlHYOUJI.Location = New System.Drawing.Point(1160, 300)
        Me.pnlHYOUJI.Name = "pnlHYOUJI"
        Me.pnlHYOUJI.Size = New System.Drawing.Size(190, 56)
        Me.pnlHYOUJI.TabIndex = 10350
        Me.pnlHYOUJI.Visible = False
        '
        'picHYOUJI_ON
        '
        Me.picHYOUJI_ON.Image = CType(resources.GetObject("picHYOUJI_ON.Image"), System.Drawing.Image)
        Me.picHYOUJI_ON.Location = New System.Drawing.Point(6, 6)
        Me.picHYOUJI_ON.Name = "picHYOUJI_ON"
        Me.picHYOUJI_ON.Size = New System.Drawing.Size(42, 42)
        Me.picHYOUJI_ON.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picHYOUJI_ON.TabIndex = 10351
        Me.picHYOUJI_ON.TabStop = False
        Me.picHYOUJI_ON.Visible = False
        '
        'picHYOUJI_OFF
        '
        Me.picHYOUJI_OFF.Image = CType(resources.GetObject("picHYOUJI_OFF.Image"), System.Drawing.Image)
        Me.picHYOUJI_OFF.Location = New System.Drawing.Point(6, 6)
        Me.picHYOUJI_OFF.Name = "picHYOUJI_OFF"
        Me.picHYOUJI_OFF.Size = New System.Drawing.Size(42, 42)
        Me.picHYOUJI_OFF.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picHYOUJI_OFF.TabIndex = 10352
        Me.picHYOUJI_OFF.TabStop = False
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("メイリオ", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Black
        Me.Label21.Location = New System.Drawing.Point(54, 6)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(130, 42)
        Me.Label21.TabIndex = 10353
        Me.Label21.Text = "削除分も表示"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'timMEMO
        '
        Me.timMEMO.Interval = 500
        '
        'frm26処方せん履歴
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.ClientSize = New System.Drawing.Size(1364, 766)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnNYUKIN_TORIKESHI)
        Me.Controls.Add(Me.btnKAKEDEL)
        Me.Controls.Add(Me.btnKAKE_RESET2)
        Me.Controls.Add(Me.btnKAKE_KEIJYOU)
        Me.Controls.Add(Me.btnKAKE_RESET)
        Me.Controls.Add(Me.btnRZPT_TORIKESHI)
        Me.Controls.Add(Me.btnMEMO)
        Me.Controls.Add(Me.pnlHYOUJI)
        Me.Controls.Add(Me.lblGUIDE2)
        Me.Controls.Add(Me.lblGUIDE1)
        Me.Controls.Add(Me.lblHENKO_MSG)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.lblKAKE)
        Me.Controls.Add(Me.btnRIREKI)
        Me.Controls.Add(Me.pnlKANJYA)
        Me.Controls.Add(Me.pnlSISETSU)
        Me.Controls.Add(Me.btnFOCUS)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.btnCLOSE)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Name = "frm26処方せん履歴"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "処方せん履歴照会"
        Me.Panel1.ResumeLayout(False)
        CType(Me.picHELP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.pnlSISETSU.ResumeLayout(False)
        Me.pnlKANJYA.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.pnlHYOUJI.ResumeLayout(False)
        CType(Me.picHYOUJI_ON, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHYOUJI_OFF, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
