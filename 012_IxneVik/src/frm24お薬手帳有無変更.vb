' Lets the user change four add-on point items on one dispensing record, recalculate the amounts
' and then print, preview or save the change. Load reads the record into DM_RZPT_PRT and
' DM_RZPT_BAK and saves four amounts in the W fields. It shows each item's stored value (D121x)
' and its current choice (D122x) as a pair of on/off images. Every toggle click calls
' HENKOU_KEISAN. HENKOU_KEISAN starts again from DM_RZPT_BAK, turns the visible images into
' D1220–D1226, and uses TENSU_HENKOU_KEISAN to fill the labels, D0090, D1230 and D1240. Print,
' Preview and Update first put back the saved amounts, so repeated clicks never add the changes
' twice.
Imports System.Drawing.Drawing2D
Public Class frm24お薬手帳有無変更

    ''' <summary>
    ''' Amounts from the record as loaded. Print, Preview and Update copy these back into D0090,
    ''' D0130, D0140 and D0180 before adding the differences, because HENKOU_KEISAN overwrites
    ''' D0090.
    ''' </summary>
    Private W0090 As Integer
    Private W0130 As Integer
    Private W0140 As Integer
    Private W0180 As Integer

    ''' <summary>
    ''' Birth date from DM_KNJA.D0050 rebuilt as yyyy/mm/dd for Date.TryParse. It is also shown in
    ''' the age message of the item 2 toggles.
    ''' </summary>
    Private strBDAY As String

    ''' <summary>
    ''' Fills the header labels and chooses item 1's point pair from the dispensing date. It lights
    ''' each item's toggle from its stored or changed value and runs HENKOU_KEISAN once. Last, it
    ''' stores the patient's age in both record variables.
    ''' </summary>
    Private Sub frm24お薬手帳算定_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        'ディスプレイ倍率が100%以外の場合 画面の再設定
        If SYS_BAI_RITSU <> 1 Then

            ' Each button image is scaled by the display factor before resizeForm rescales the
            ' whole form.
            btnCANCEL.Image = Magnify(btnCANCEL.Image, SYS_BAI_RITSU, InterpolationMode.HighQualityBicubic)
            btnPRINT.Image = Magnify(btnPRINT.Image, SYS_BAI_RITSU, InterpolationMode.HighQualityBicubic)
            btnPREVIEW.Image = Magnify(btnPREVIEW.Image, SYS_BAI_RITSU, InterpolationMode.HighQualityBicubic)
            btnUPDATE.Image = Magnify(btnUPDATE.Image, SYS_BAI_RITSU, InterpolationMode.HighQualityBicubic)

            resizeForm(frm00MAIN, Me, Me.Height, Me.Width)

        End If

        lblKANJA.Text = SYS_SANTEI_KANJA
        ' Takes SYS_SANTEI_CHDAT as eight yyyymmdd digits and slices it with Mid$ into year, month
        ' and day text.
        lblCDATE.Text = Mid$(SYS_SANTEI_CHDAT, 1, 4) & "年" & Mid$(SYS_SANTEI_CHDAT, 5, 2) & "月" & Mid$(SYS_SANTEI_CHDAT, 7, 2) & "日"
        lblUKENO.Text = SYS_SANTEI_UKENO
        lblIRYOKIKAN.Text = ""
        lblSINRYOKA.Text = ""

        picARI1_ON.Visible = False
        picNASHI1_ON.Visible = False

        DM_RZPT_PRT = GET_SYOHOU_TABLE_VALID(SYS_SANTEI_KANJA, SYS_SANTEI_SYNUM)
        ' DM_RZPT_BAK keeps the loaded record so HENKOU_KEISAN can reset DM_RZPT_PRT from it on
        ' every recalculation.
        DM_RZPT_BAK = DM_RZPT_PRT

        If DM_KNJA_GET(SYS_SANTEI_KANJA, "") Then
            DM_RZPT_PRT.KNAME = DM_KNJA.D0030
            DM_RZPT_BAK.KNAME = DM_KNJA.D0030
            lblKNAME.Text = DM_KNJA.D0030
        Else
            ' When the patient lookup fails, placeholder text is shown and the form keeps loading.
            lblKNAME.Text = "？？？？？？？？"
        End If

        If M_IKKN_GET(DM_RZPT_PRT.D1050) Then
            lblIRYOKIKAN.Text = M_IKKN.D0020
        End If

        If M_SRKA_GET(DM_RZPT_PRT.D1060) Then
            lblSINRYOKA.Text = M_SRKA.D0020
        End If

        'WORKの保存
        W0090 = DM_RZPT_PRT.D0090 '管理料
        W0130 = DM_RZPT_PRT.D0130 '合計
        W0140 = DM_RZPT_PRT.D0140 '負担金
        W0180 = DM_RZPT_PRT.D0180 '変更金額

        'フラグ
        DM_RZPT_PRT.FUTA2 = 0

        ' D0060 is compared as a string. For fixed-length yyyymmdd digits, text order equals date
        ' order, so records before the cutoff get 43/57 and later ones get 45/59.
        If DM_RZPT_PRT.D0060 < "20230401" Then
            SANTEI_TEN1_ARI = 43
            SANTEI_TEN1_NSI = 57
        Else
            SANTEI_TEN1_ARI = 45
            SANTEI_TEN1_NSI = 59
        End If

        lblARI1.Text = "（" & SANTEI_TEN1_ARI & "点）"
        lblNASHI1.Text = "（" & SANTEI_TEN1_NSI & "点）"

        '１：６ヶ月以内再度調剤
        Select Case DM_RZPT_PRT.D1210
            ' Only a D1210 equal to one of the two pair values counts as set. Any other value,
            ' including 0, is shown as not applicable.
            Case SANTEI_TEN1_ARI
                lblJYOTAI1.Text = "あり（" & SANTEI_TEN1_ARI & "点）"
            Case SANTEI_TEN1_NSI
                lblJYOTAI1.Text = "なし（" & SANTEI_TEN1_NSI & "点）"
            Case Else
                lblJYOTAI1.Text = "対象外（0点）"
        End Select

        ' A D1220 of 0 means no changed value has been saved, so the stored D1210 decides which
        ' image is lit. If neither value matches the pair, both images stay hidden and
        ' HENKOU_KEISAN sets D1220 to 0.
        If DM_RZPT_PRT.D1220 = 0 Then
            '現在の設定
            Select Case DM_RZPT_PRT.D1210
                Case SANTEI_TEN1_ARI
                    picARI1_ON.Visible = True
                    picNASHI1_ON.Visible = False
                Case SANTEI_TEN1_NSI
                    picARI1_ON.Visible = False
                    picNASHI1_ON.Visible = True
            End Select
        Else
            '現在の設定
            Select Case DM_RZPT_PRT.D1220
                Case SANTEI_TEN1_ARI
                    picARI1_ON.Visible = True
                    picNASHI1_ON.Visible = False
                Case SANTEI_TEN1_NSI
                    picARI1_ON.Visible = False
                    picNASHI1_ON.Visible = True
            End Select
        End If

        '２：乳幼児服薬指導加算
        If DM_RZPT_PRT.D1212 = 0 Then
            '初期表示
            lblJYOTAI2.Text = "なし（  0点）"
            ' A D1222 other than 0 or 12 leaves both item 2 images as the designer set them. The
            ' lblTENSU texts set in this section are replaced when HENKOU_KEISAN runs at the end
            ' of Load.
            If DM_RZPT_PRT.D1222 = 0 Then
                picARI2_ON.Visible = False
                picNASHI2_ON.Visible = True
                lblTENSU2.Text = ""
            ElseIf DM_RZPT_PRT.D1222 = 12 Then
                picARI2_ON.Visible = True
                picNASHI2_ON.Visible = False
                lblTENSU2.Text = "12点"
            End If
        Else
            '初期表示
            lblJYOTAI2.Text = "あり（12点）"
            If DM_RZPT_PRT.D1222 = 0 Then
                picARI2_ON.Visible = False
                picNASHI2_ON.Visible = True
            ElseIf DM_RZPT_PRT.D1222 = 12 Then
                picARI2_ON.Visible = True
                picNASHI2_ON.Visible = False
            End If
        End If

        '３：特定薬剤管理指導加算　１０点
        If DM_RZPT_PRT.D1214 = 0 Then
            lblJYOTAI3.Text = "なし（  0点）"
            '現在の設定
            If DM_RZPT_PRT.D1224 = 0 Then
                picARI3_ON.Visible = False
                picNASHI3_ON.Visible = True
                lblTENSU3.Text = ""
            ElseIf DM_RZPT_PRT.D1224 = 10 Then
                picARI3_ON.Visible = True
                picNASHI3_ON.Visible = False
                lblTENSU3.Text = "10点"
            End If
        Else
            lblJYOTAI3.Text = "あり（10点）"
            '現在の設定
            If DM_RZPT_PRT.D1224 = 0 Then
                picARI3_ON.Visible = False
                picNASHI3_ON.Visible = True
                ' Stored 10 points that the current choice removes are shown as a negative
                ' difference.
                lblTENSU3.Text = "-10点"
            ElseIf DM_RZPT_PRT.D1224 = 10 Then
                picARI3_ON.Visible = True
                picNASHI3_ON.Visible = False
                lblTENSU3.Text = ""
            End If
        End If

        '吸入薬指導加算
        If DM_RZPT_PRT.D1216 = 0 Then
            lblJYOTAI4.Text = "なし（  0点）"
            '現在の設定
            If DM_RZPT_PRT.D1226 = 0 Then
                picARI4_ON.Visible = False
                picNASHI4_ON.Visible = True
                lblTENSU4.Text = ""
            ElseIf DM_RZPT_PRT.D1226 = 30 Then
                picARI4_ON.Visible = True
                picNASHI4_ON.Visible = False
                lblTENSU4.Text = "30点"
            End If
        Else
            lblJYOTAI4.Text = "あり（20点）"
            '現在の設定
            If DM_RZPT_PRT.D1226 = 0 Then
                picARI4_ON.Visible = False
                picNASHI4_ON.Visible = True
                lblTENSU4.Text = "-20点"
            ElseIf DM_RZPT_PRT.D1226 = 20 OrElse DM_RZPT_PRT.D1226 = 30 Then
                picARI4_ON.Visible = True
                picNASHI4_ON.Visible = False
                lblTENSU4.Text = ""
            End If
        End If

        ' The first recalculation sets D1220–D1226 from the images just lit and fills every amount
        ' label before the user does anything.
        HENKOU_KEISAN()

        '-------------------------------------------------------------------------------
        '   変更年月日を保存
        '-------------------------------------------------------------------------------

        '変更年月
        Dim dtHenkouYMD As Date = Mid$(DM_RZPT_PRT.D0060, 1, 4) & "/" & Mid$(DM_RZPT_PRT.D0060, 5, 2) & "/" & Mid$(DM_RZPT_PRT.D0060, 7, 2)

        '保険証の生年月日を編集
        strBDAY = Mid$(DM_KNJA.D0050, 1, 4) & "/" & Mid$(DM_KNJA.D0050, 5, 2) & "/" & Mid$(DM_KNJA.D0050, 7, 2)

        '生年月日をセット
        Dim dtBDAY As Date
        ' If the birth date does not parse, D1030 keeps whatever the record already held.
        If Date.TryParse(strBDAY, dtBDAY) Then

            '年齢（歳）を計算
            Dim intAGE As Integer = dtHenkouYMD.Year - dtBDAY.Year
            ' Subtracts one when this year's birthday has not yet come. Example: born in May,
            ' dispensed in March six years later gives 6 - 1 = 5.
            If dtHenkouYMD < dtBDAY.AddYears(intAGE) Then intAGE -= 1

            '算定レコードへ保存
            DM_RZPT_PRT.D1030 = intAGE
            ' The age is also written to DM_RZPT_BAK so it survives the reset at the start of
            ' HENKOU_KEISAN, which the item 2 toggles depend on.
            DM_RZPT_BAK.D1030 = intAGE
        End If

    End Sub

    ''' <summary>
    ''' Escape cancels, F5 previews, and F12 or the numeric-pad plus key updates. No key is bound to
    ''' Print.
    ''' </summary>
    Private Sub frm24お薬手帳有無変更_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyData
            Case Keys.Escape
                btnCANCEL_Click(sender, e)
            Case Keys.F5
                btnPREVIEW_Click(sender, e)
            Case Keys.F12, Keys.Add
                btnUPDATE_Click(sender, e)
        End Select
    End Sub

    Private Sub btnPRINT_Click(sender As Object, e As EventArgs) Handles btnPRINT.Click

        ' Restoring from the W fields first means a second print adds the differences to the
        ' loaded amounts again, not on top of the first print.
        DM_RZPT_PRT.D0090 = W0090 '管理料
        DM_RZPT_PRT.D0130 = W0130 '合計
        DM_RZPT_PRT.D0140 = W0140 '負担金
        DM_RZPT_PRT.D0180 = W0180 '変更金額

        ' Differences are applied only when HENKOU_KEISAN produced a nonzero D1240. Example: D1220
        ' 45 against D1210 59 lowers D0090 by 14.
        If DM_RZPT_PRT.D1240 <> 0 Then
            DM_RZPT_PRT.D0090 += DM_RZPT_PRT.D1220 - DM_RZPT_PRT.D1210 '１：☆☆☆＊１２ヶ月以内再度調剤
            DM_RZPT_PRT.D0090 += DM_RZPT_PRT.D1222 - DM_RZPT_PRT.D1212 '２：乳幼児服薬指導加算 
            DM_RZPT_PRT.D0090 += DM_RZPT_PRT.D1224 - DM_RZPT_PRT.D1214 '３：特定薬剤管理指導加算
            DM_RZPT_PRT.D0090 += DM_RZPT_PRT.D1226 - DM_RZPT_PRT.D1216 '吸入薬指導加算      30
            DM_RZPT_PRT.D0130 += DM_RZPT_PRT.D1230 '８：合計金額 
            DM_RZPT_PRT.D0140 += DM_RZPT_PRT.D1240 '９：負担金　
            DM_RZPT_PRT.D0180 += DM_RZPT_PRT.D1240 '１０：変更金額　
        End If

        ' SYS_CHOZAIN_PRINT tells the receipt form whether to print or to preview.
        SYS_CHOZAIN_PRINT = "PRINT"
        frm25調剤領収証印刷.ShowDialog()

    End Sub

    Private Sub btnPREVIEW_Click(sender As Object, e As EventArgs) Handles btnPREVIEW.Click

        DM_RZPT_PRT.D0090 = W0090 '管理料
        DM_RZPT_PRT.D0130 = W0130 '合計
        DM_RZPT_PRT.D0140 = W0140 '負担金
        DM_RZPT_PRT.D0180 = W0180 '変更金額

        If DM_RZPT_PRT.D1240 <> 0 Then
            DM_RZPT_PRT.D0090 += DM_RZPT_PRT.D1220 - DM_RZPT_PRT.D1210 '１：☆☆☆＊１２ヶ月以内再度調剤
            DM_RZPT_PRT.D0090 += DM_RZPT_PRT.D1222 - DM_RZPT_PRT.D1212 '２：乳幼児服薬指導加算 
            DM_RZPT_PRT.D0090 += DM_RZPT_PRT.D1224 - DM_RZPT_PRT.D1214 '３：特定薬剤管理指導加算
            DM_RZPT_PRT.D0090 += DM_RZPT_PRT.D1226 - DM_RZPT_PRT.D1216 '吸入薬指導加算      30
            DM_RZPT_PRT.D0130 += DM_RZPT_PRT.D1230 '８：合計金額 
            DM_RZPT_PRT.D0140 += DM_RZPT_PRT.D1240 '９：負担金　
            DM_RZPT_PRT.D0180 += DM_RZPT_PRT.D1240 '１０：変更金額　
        End If

        SYS_CHOZAIN_PRINT = "PREVIEW"
        frm25調剤領収証印刷.ShowDialog()


    End Sub

    ''' <summary>
    ''' Writes the four chosen point values and the two recalculated amounts back to DM_RZPT for the
    ''' row matched by D0010 and D0020. The saved amounts are restored first.
    ''' </summary>
    Private Sub btnUPDATE_Click(sender As Object, e As EventArgs) Handles btnUPDATE.Click

        Try

            DM_RZPT_PRT.D0090 = W0090 '管理料
            DM_RZPT_PRT.D0130 = W0130 '合計
            DM_RZPT_PRT.D0140 = W0140 '負担金
            DM_RZPT_PRT.D0180 = W0180 '変更金額

            Dim SQL As String = ""
            SQL += "UPDATE DM_RZPT"

            SQL += "   Set D1220 =  " & DM_RZPT_PRT.D1220 '１：☆☆☆＊１２ヶ月以内再度調剤
            SQL += "     , D1222 =  " & DM_RZPT_PRT.D1222 '２：乳幼児服薬指導加算 
            SQL += "     , D1224 =  " & DM_RZPT_PRT.D1224 '３：特定薬剤管理指導加算
            SQL += "     , D1226 =  " & DM_RZPT_PRT.D1226 '吸入薬指導加算      30
            SQL += "     , D1230 =  " & DM_RZPT_PRT.D1230 '８：合計金額 
            SQL += "     , D1240 =  " & DM_RZPT_PRT.D1240 '９：負担金　

            SQL += " WHERE D0010 =  " & DM_RZPT_PRT.D0010
            ' D0020 is quoted as text with its single quotes doubled; D0010 is put in the SQL
            ' unquoted.
            SQL += "   And D0020 = '" & Replace(DM_RZPT_PRT.D0020, "'", "''") & "'"

            MSTDB.Execute(SQL)

            ' SYS_SANTEI_KEKKA tells the calling form whether anything was saved. Cancel clears it
            ' to an empty string.
            SYS_SANTEI_KEKKA = "変更"

            frm91KAKUNIN_TITLE = "確認"
            frm91KAKUNIN_MSG1 = "お薬手帳の有無を変更しました。"
            frm91KAKUNIN_MSG2 = ""
            frm91KAKUNIN_MSG3 = ""
            ' The confirmation dialog is shown through frm01BACKFORM, which opens the form named
            ' in SYS_BLACKBACK_FORM using the message globals set above.
            SYS_BLACKBACK_FORM = "frm91KAKUNIN"

            Dim frm01 As New frm01BACKFORM
            frm01.ShowDialog()

            Me.Close()

        Catch ex As Exception
            ' On any failure the error is reported and the form stays open. SYS_SANTEI_KEKKA is
            ' not set to the changed value here.
            ERROR_MESSAGE("", "M_YSAN_UPD", ex.Message)
        End Try

    End Sub

    Private Sub btnCANCEL_Click(sender As Object, e As EventArgs) Handles btnCANCEL.Click

        SYS_SANTEI_KEKKA = ""
        Me.Close()

    End Sub

    Private Sub picARI1_OFF_Click(sender As Object, e As EventArgs) Handles picARI1_OFF.Click

        lblERRMSG.Text = ""

        ' Item 1 cannot be changed when D1250 holds either of these codes or is empty. The images
        ' stay as they were and no recalculation runs.
        Select Case DM_RZPT_PRT.D1250
            Case "440006910", "440007210"
                lblERRMSG.Text = "６月以内再度処方箋ではないので変更できません。"
                Exit Sub
            Case ""
                lblERRMSG.Text = "対象外なので変更できません。"
                Exit Sub
        End Select

        '１：☆☆☆＊１２ヶ月以内再度調剤
        picARI1_ON.Visible = True
        picNASHI1_ON.Visible = False

        HENKOU_KEISAN()

    End Sub

    Private Sub picNASHI1_OFF_Click(sender As Object, e As EventArgs) Handles picNASHI1_OFF.Click

        lblERRMSG.Text = ""

        Select Case DM_RZPT_PRT.D1250
            Case "440006910", "440007210"
                lblERRMSG.Text = "６月以内再度処方箋ではないので変更できません。"
                Exit Sub
            Case ""
                lblERRMSG.Text = "対象外なので変更できません。"
                Exit Sub
        End Select

        '１：☆☆☆＊１２ヶ月以内再度調剤
        picARI1_ON.Visible = False
        picNASHI1_ON.Visible = True

        HENKOU_KEISAN()

    End Sub

    Private Sub picARI2_OFF_Click(sender As Object, e As EventArgs) Handles picARI2_OFF.Click

        lblERRMSG.Text = ""

        ' D1030 is set at load to the age in completed years on the dispensing date.
        If DM_RZPT_PRT.D1030 < 6 Then
            '２：乳幼児服薬指導加算 
            picARI2_ON.Visible = True
            picNASHI2_ON.Visible = False
            HENKOU_KEISAN()
        Else
            lblERRMSG.Text = "６歳未満ではないので変更できません。（生年月日" & strBDAY & "：" & DM_RZPT_PRT.D1030 & "歳）"
        End If

    End Sub

    Private Sub picNASHI2_OFF_Click(sender As Object, e As EventArgs) Handles picNASHI2_OFF.Click

        lblERRMSG.Text = ""

        ' Both item 2 toggles use the age stored by Load, so age 6 or over blocks turning the item
        ' on or off.
        If DM_RZPT_PRT.D1030 < 6 Then
            '２：乳幼児服薬指導加算 
            picARI2_ON.Visible = False
            picNASHI2_ON.Visible = True
            HENKOU_KEISAN()
        Else
            lblERRMSG.Text = "６歳未満ではないので変更できません。（生年月日" & strBDAY & "：" & DM_RZPT_PRT.D1030 & "歳）"
        End If

    End Sub

    ''' <summary>
    ''' Items 3 and 4 have no guard: any click switches the images and recalculates.
    ''' </summary>
    Private Sub picARI3_OFF_Click(sender As Object, e As EventArgs) Handles picARI3_OFF.Click

        lblERRMSG.Text = ""

        '３：特定薬剤管理指導加算　１０点
        picARI3_ON.Visible = True
        picNASHI3_ON.Visible = False

        HENKOU_KEISAN()

    End Sub

    Private Sub picNASHI3_OFF_Click(sender As Object, e As EventArgs) Handles picNASHI3_OFF.Click

        lblERRMSG.Text = ""

        '３：特定薬剤管理指導加算　１０点
        picARI3_ON.Visible = False
        picNASHI3_ON.Visible = True

        HENKOU_KEISAN()

    End Sub

    Private Sub picARI4_OFF_Click(sender As Object, e As EventArgs) Handles picARI4_OFF.Click

        lblERRMSG.Text = ""

        '吸入薬指導加算 30
        picARI4_ON.Visible = True
        picNASHI4_ON.Visible = False

        HENKOU_KEISAN()

    End Sub

    Private Sub picNASHI4_OFF_Click(sender As Object, e As EventArgs) Handles picNASHI4_OFF.Click

        lblERRMSG.Text = ""

        '吸入薬指導加算 30
        picARI4_ON.Visible = False
        picNASHI4_ON.Visible = True

        HENKOU_KEISAN()

    End Sub

    Private Sub HENKOU_KEISAN()

        ' Resets the working record so every field below comes only from the current image state,
        ' not from an earlier recalculation.
        DM_RZPT_PRT = DM_RZPT_BAK

        ' The values for item 1 come from the pair chosen at load. If neither image is visible,
        ' D1220 becomes 0.
        If picARI1_ON.Visible = True Then
            '１：☆☆☆＊１２ヶ月以内再度調剤
            DM_RZPT_PRT.D1220 = SANTEI_TEN1_ARI
        ElseIf picNASHI1_ON.Visible = True Then
            '１：☆☆☆＊１２ヶ月以内再度調剤
            DM_RZPT_PRT.D1220 = SANTEI_TEN1_NSI
        Else
            DM_RZPT_PRT.D1220 = 0
        End If

        If picARI2_ON.Visible = True Then
            '２：乳幼児服薬指導加算 
            DM_RZPT_PRT.D1222 = 12
        Else
            DM_RZPT_PRT.D1222 = 0
        End If

        If picARI3_ON.Visible = True Then
            '３：特定薬剤管理指導加算　１０点
            DM_RZPT_PRT.D1224 = 10
        Else
            DM_RZPT_PRT.D1224 = 0
        End If

        If picARI4_ON.Visible = True Then
            '吸入薬指導加算 30
            DM_RZPT_PRT.D1226 = 30
        Else
            DM_RZPT_PRT.D1226 = 0
        End If

        'レセプト項目関連の表示項目
        lblRES_GOKEI.Text = DM_RZPT_PRT.D0130.ToString("#,0") & "円"
        lblRES_RITSU.Text = DM_RZPT_PRT.D0040 & "%"

        ' D0040 is the rate as text; a rate of "0" sets the burden to 0 before the point
        ' calculation runs.
        If DM_RZPT_PRT.D0040 = "0" Then
            DM_RZPT_PRT.D0140 = 0
        End If

        'レセコン連動（レセプト関連項目）
        Call TENSU_HENKOU_KEISAN(DM_RZPT_PRT)

        'レセコン連動（レセプト関連項目）
        lblTENSU1.Text = W_RZPT_HENK1.ToString("#,0") & "点"
        lblTENSU2.Text = W_RZPT_HENK2.ToString("#,0") & "点"
        lblTENSU3.Text = W_RZPT_HENK3.ToString("#,0") & "点"
        lblTENSU4.Text = W_RZPT_HENK4.ToString("#,0") & "点"

        ' For the receipt system configured in system table entry 286, the shown burden also
        ' includes D0170.
        If M_SYSF_TB(286).PARA1 = RESECON_PH Then
            lblRES_FUTAN.Text = (DM_RZPT_PRT.D0140 + DM_RZPT_PRT.D0170).ToString("#,0") & "円"
        Else
            lblRES_FUTAN.Text = DM_RZPT_PRT.D0140.ToString("#,0") & "円"
        End If

        'レセコン連動（変更項目）
        lblHEN_GOKEI.Text = W_RZPT_GOKEI.ToString("#,0") & "円"
        lblHEN_FUTAN.Text = W_RZPT_FUTAN.ToString("#,0") & "円"
        lblHEN_HENKO.Text = W_RZPT_HENKO.ToString("#,0") & "円"

        ' These results are what Print, Preview and Update read from DM_RZPT_PRT: D1240 decides
        ' whether the differences are applied, and D1230 and D1240 are saved.
        DM_RZPT_PRT.D0090 = W_RZPT_KANRI    '管理料
        DM_RZPT_PRT.D1230 = W_RZPT_HENKN    '合計
        DM_RZPT_PRT.D1240 = W_RZPT_HENKO    '負担金

    End Sub

    Private Sub picHELP_Click(sender As Object, e As EventArgs) Handles picHELP.Click
        ' Opens the help document for this screen, passing the form title.
        Call HELP_GAMEN(lblTITLE.Text, "H01_51.pdf")
    End Sub

    ''' <summary>
    ''' The status label click handlers have empty bodies.
    ''' </summary>
    Private Sub lblJYOTAI2_Click(sender As Object, e As EventArgs) Handles lblJYOTAI2.Click

    End Sub

    Private Sub lblJYOTAI3_Click(sender As Object, e As EventArgs) Handles lblJYOTAI3.Click

    End Sub

    Private Sub lblJYOTAI4_Click(sender As Object, e As EventArgs) Handles lblJYOTAI4.Click

    End Sub

End Class
