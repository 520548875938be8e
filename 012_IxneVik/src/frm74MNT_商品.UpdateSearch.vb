' Handles the product maintenance screen's save, delete, cancel and close buttons and the filters
' that fill its product list. A save checks the code, prices, department, loose-stock and case
' codes and remarks in a fixed order, stopping at the first failure with a message, then fills the
' shared M_ITEM record from the controls and inserts or updates it. After a successful save the
' record may be passed to the upload routines, and the screen is cleared. When frm74MNT_JAN is not
' empty, saving a new product or pressing cancel sets frm74MNT_RET and closes the form instead of
' clearing it. The list is rebuilt from the department or category combos or from a kana search,
' and the shared KENSAKU flag stops the combos' change handlers from reloading it while another
' handler resets them.
Option Strict Off
Option Explicit On

Partial Public Class frm74MNT_商品
    Inherits System.Windows.Forms.Form

    Private Sub btnUPDATE_Click(sender As System.Object, e As System.EventArgs) Handles btnUPDATE.Click

        Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)

        If Trim(txtNAME.Text) = "" Then
            Call SPKBEEP(4)
            Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "商品名が未入力です。", True)
            Exit Sub
        End If

        ' The code is normalised for both new and updated products, and the text box itself is
        ' rewritten. For example, "4901234" becomes "0000004901234" after left-padding to 13
        ' digits, and a 17-character entry keeps only its first 16.
        If txtCODE.Text.Length < 13 Then
            txtCODE.Text = Microsoft.VisualBasic.Right("0000000000000" & txtCODE.Text, 13)
        ElseIf txtCODE.Text.Length > 16 Then
            txtCODE.Text = Microsoft.VisualBasic.Left(txtCODE.Text, 16)
        End If

        ' Only a new registration checks for a duplicate code and a matching check digit. An
        ' update skips both checks.
        If lblUPDKBN.Text = "新規登録" Then
            If M_ITEM_GET(txtCODE.Text) Then
                Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "この商品コードは登録されています。", True)
                Exit Sub
            Else
                ' The digit from CALC_CHECK_DIGIT is shown in lblCD and must equal the last
                ' character of the padded code. If it does not, focus returns to the code box.
                lblCD.Text = CALC_CHECK_DIGIT(txtCODE.Text)
                If lblCD.Text <> Microsoft.VisualBasic.Right(txtCODE.Text, 1) Then
                    Call SPKBEEP(4)
                    Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "チェックディジットが違います。", True)
                    txtCODE.Focus()
                    Exit Sub
                End If
            End If
        End If

        If txtBAIKA.Text = "" Then
            Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "売価を設定してください。", True)
            Exit Sub
        End If

        If Not IsNumeric(txtBAIKA.Text) Then
            Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "売価の設定が不正です。", True)
            Exit Sub
        End If

        ' List price and cost may be left blank, but if they are filled in they must be numeric.
        If txtTEIKA.Text <> "" Then
            If Not IsNumeric(txtTEIKA.Text) Then
                Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "定価の設定が不正です。", True)
                Exit Sub
            End If
        End If

        If txtGENKA.Text <> "" Then
            If Not IsNumeric(txtGENKA.Text) Then
                Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "原価の設定が不正です。", True)
                Exit Sub
            End If
        End If


        If cmbBUMON.SelectedIndex < 0 Then
            Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "部門を選択してください。", True)
            Exit Sub
        End If


        ' A loose-stock code is padded or cut like the main code. It must differ from the main
        ' code and already exist, and the item it names must have an empty or "1" pack quantity in
        ' W_ITEM.D0160, read after the lookup. Once it is set, a numeric pack quantity is
        ' required. Without it, the pack quantity must stay empty.
        If txtBARA.Text <> "" Then

            If txtBARA.Text.Length < 13 Then
                txtBARA.Text = Microsoft.VisualBasic.Right("0000000000000" & txtBARA.Text, 13)
            ElseIf txtBARA.Text.Length > 16 Then
                txtBARA.Text = Microsoft.VisualBasic.Left(txtBARA.Text, 16)
            End If

            If txtBARA.Text = txtCODE.Text Then
                Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "在庫管理用商品コードが商品コードと同じです。", True)
                Exit Sub
            End If

            If Not M_ITEM_GET2(txtBARA.Text) Then
                Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "在庫管理用商品コードが未登録です。", True)
                Exit Sub
            End If

            If W_ITEM.D0160 <> "" And W_ITEM.D0160 <> "1" Then 'D0160:入数(店舗発注)
                Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "在庫管理用商品コードには入数のある商品は設定できません。", True)
                Exit Sub
            End If

            If txtIRISU.Text = "" Then
                Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "在庫管理用商品コードの登録には入数が必要です。", True)
                Exit Sub
            End If

            If Not IsNumeric(txtIRISU.Text) Then
                Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "入数が不正です。", True)
                Exit Sub
            End If

        Else
            If txtIRISU.Text <> "" Then
                Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "在庫管理用商品コードを登録しない場合は入数は入力できません。", True)
                Exit Sub
            End If
        End If

        ' A case-order code is the reverse of a loose-stock code: the item it names must have a
        ' pack quantity other than empty or "1".
        If txtHAKO.Text <> "" Then
            If Not M_ITEM_GET2(txtHAKO.Text) Then
                Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "箱発注用商品コードが未登録です。", True)
                Exit Sub
            Else
                If W_ITEM.D0160 = "" Or W_ITEM.D0160 = "1" Then 'D0160:入数(店舗発注)
                    Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "設定した箱発注用商品コードは入数の設定がありません。", True)
                    Exit Sub
                End If
            End If
        End If

        ' The error message counts this limit of 70 as 35 full-width characters.
        If LenB(txtBIKOU.Text) > 70 Then
            Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "備考のサイズが全角35文字を超えています。", True)
            Exit Sub
        End If

        ' These extra checks apply only when frm74MNT_JAN is set. A cost of empty or "0" is
        ' refused.
        If frm74MNT_JAN <> "" Then
            If txtGENKA.Text = "" Or txtGENKA.Text = "0" Then
                Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "原価を設定してください。", True)
                Exit Sub
            End If

            ' The loop's test does not use i, so its first pass decides: a supplier combo at index
            ' 0 or a supplier whose code differs from frm74MNT_SIR gives the error. If M_SIRE_CNT
            ' is 0, nothing is checked. The check is skipped when frm74MNT_SIR is 99999999.
            If frm74MNT_SIR <> 99999999 Then
                For i As Integer = 0 To M_SIRE_CNT - 1
                    If cmbSHIIRE.SelectedIndex > 0 AndAlso M_SIRE_TB(cmbSHIIRE.SelectedIndex - 1).D0010 = frm74MNT_SIR Then
                        Exit For
                    Else
                        Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "仕入先が仕入伝票登録で入力した値と異なります。", True)
                        Exit Sub
                    End If
                Next
            End If
        End If

        M_ITEM.D0010 = txtCODE.Text                                      'D0010:商品コード
        M_ITEM.D0020 = txtNAME.Text                                      'D0020:商品名
        M_ITEM.D0030 = ""                                                'D0030:日本語
        M_ITEM.D0040 = txtKANA.Text                                      'D0040:カナ名
        ' IsNumeric has already passed the sale price, so CLng only rounds it. For example,
        ' "120.6" is stored as 121.
        M_ITEM.D0050 = CLng(txtBAIKA.Text)                               'D0050:売価
        If txtGENKA.Text = "" Then
            M_ITEM.D0060 = 0                                             'D0060:原価
        Else
            M_ITEM.D0060 = CDbl(txtGENKA.Text)
        End If
        ' cmbBUMON indexes M_BUMN_TB directly, whereas the list filter combo cmbBUMON2 has "全て" at
        ' index 0 and subtracts one.
        M_ITEM.D0070 = M_BUMN_TB(cmbBUMON.SelectedIndex).D0010           'D0070:部門コード
        ' These early values of D0250 and D0260 are overwritten further down, before the record is
        ' saved.
        M_ITEM.D0250 = 0
        M_ITEM.D0260 = CStr(0)
        ' In each category combo, index 0 means no category and sets that level and every lower
        ' level to 0. Other indexes map to table row index minus one.
        If cmbBUNRUI.SelectedIndex = 0 Then
            M_ITEM.D0075 = 0
            M_ITEM.D0076 = 0
            M_ITEM.D0078 = 0
        Else
            M_ITEM.D0075 = M_BRUI_TB(cmbBUNRUI.SelectedIndex - 1).D0010  'D0075:分類１
            If cmbBUNRUI2.SelectedIndex = 0 Then
                M_ITEM.D0076 = 0
                M_ITEM.D0078 = 0
            Else
                ' The list's category filter loads its own second level into M_BRU2_TB, so the
                ' level of the category chosen here is read again.
                Call M_BRU2_GETALL(M_ITEM.D0075)
                M_ITEM.D0076 = M_BRU2_TB(cmbBUNRUI2.SelectedIndex - 1).D0020 'D0076:分類２
                If cmbBUNRUI3.SelectedIndex = 0 Then
                    M_ITEM.D0078 = 0
                Else
                    M_ITEM.D0078 = M_BRU3_TB(cmbBUNRUI3.SelectedIndex - 1).D0030 'D0078:分類３
                End If
            End If
        End If
        M_ITEM.D0080 = ""

        ' Empty function boxes are set to "0" on screen too, and the list refresh below compares
        ' txtKINOU02 with "0". The four values are joined and padded with twelve zeros. For
        ' example, "1", "20", "0" and "0" give "1200000000000000".
        If txtKINOU01.Text = "" Then txtKINOU01.Text = "0"
        If txtKINOU02.Text = "" Then txtKINOU02.Text = "0"
        If txtKINOU03.Text = "" Then txtKINOU03.Text = "0"
        If txtKINOU04.Text = "" Then txtKINOU04.Text = "0"
        M_ITEM.D0090 = ""
        M_ITEM.D0090 += txtKINOU01.Text
        M_ITEM.D0090 += txtKINOU02.Text
        M_ITEM.D0090 += txtKINOU03.Text
        M_ITEM.D0090 += txtKINOU04.Text
        M_ITEM.D0090 += "000000000000"

        M_ITEM.D0100 = dtpSDATE.Value.ToString("yyyyMMdd")               'D0100:発効日
        M_ITEM.D0110 = dtpEDATE.Value.ToString("yyyyMMdd")               'D0110:撤廃日
        M_ITEM.D0120 = Now.ToString("yyyyMMddHHmmss")                    'D0120:更新日時
        'D0130:利益率(未使用)
        'D0140:ラベル種類(未使用)
        If cmbSHIIRE.SelectedIndex <= 0 Then
            M_ITEM.D0150 = ""                                 'D0150:仕入先コード
        Else
            M_ITEM.D0150 = M_SIRE_TB(cmbSHIIRE.SelectedIndex - 1).D0010 'D0150:仕入先コード
        End If
        M_ITEM.D0160 = txtIRISU.Text                                     'D0160:入数
        M_ITEM.D0170 = txtHAKO.Text                                      'D0170:箱商品コード
        M_ITEM.D0180 = txtHACHUTEN.Text                                  'D0180:店舗発注数
        M_ITEM.D0190 = txtHACHUSU.Text                                    'D0190:出荷数
        M_ITEM.D0200 = ""                                                'D0200:仮重量
        M_ITEM.D0210 = txtBARA.Text                                      'D0210:在庫管理商品コード
        M_ITEM.D0220 = txtSETSUMEI.Text                                  'D0220:商品説明
        M_ITEM.D0230 = txtBIKOU.Text                                     'D0230:備考

        ' A blank or non-numeric list price is stored as 0.
        If txtTEIKA.Text = "" Then
            M_ITEM.D0240 = 0                                             'D0240:定価
        ElseIf Not IsNumeric(txtTEIKA.Text) Then
            M_ITEM.D0240 = 0
        Else
            M_ITEM.D0240 = txtTEIKA.Text
        End If

        If chkJYOGAI.Checked = True Then
            M_ITEM.D0250 = 1
        Else
            M_ITEM.D0250 = 0
        End If
        ' D0260 is rebuilt from the BAIHEN_ fields already held in M_ITEM, joined with "<>", and
        ' only when BAIHEN_HDATE is not empty. Otherwise it stays empty.
        M_ITEM.D0260 = ""
        If M_ITEM.BAIHEN_HDATE <> "" Then
            M_ITEM.D0260 &= M_ITEM.BAIHEN_HDATE & "<>"
            M_ITEM.D0260 &= M_ITEM.BAIHEN_BAIKA & "<>"
            M_ITEM.D0260 &= M_ITEM.BAIHEN_TEIKA & "<>"
            M_ITEM.D0260 &= M_ITEM.BAIHEN_GENKA
        End If

        If lblUPDKBN.Text = "新規登録" Then
            M_ITEM.D0130 = ""                                                'D0130:利益率(未使用)
            M_ITEM.D0140 = ""                                                'D0140:ラベル種類(未使用)
            If Not M_ITEM_INS() Then
                Call SPKBEEP(4)
                Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "商品の登録に失敗しました。", True)
                Exit Sub
            Else
                ' With frm74MNT_JAN set, the form returns "OK" and closes right after the insert.
                ' This skips the upload steps and the screen clear below.
                If frm74MNT_JAN <> "" Then
                    frm74MNT_RET = "OK"
                    Me.Close()
                    Exit Sub
                Else
                    Call SHOHIN_ICHIRAN_HYOUJI()
                End If
            End If
        Else
            If Not M_ITEM_UPD() Then
                Call SPKBEEP(4)
                Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "商品の更新に失敗しました。", True)
                Exit Sub
            Else
                ' After an update, the selected list row is refreshed in place instead of
                ' reloading the list. Column 4 is blank when the second function value is "0", and
                ' column 5 shows a mark only when the third value is "1".
                If SELIDX > -1 Then
                    lvwICHIRAN.Items(SELIDX).SubItems(2).Text = M_ITEM.D0020 '商品名
                    lvwICHIRAN.Items(SELIDX).SubItems(3).Text = M_ITEM.D0070 '部門
                    If txtKINOU02.Text = "0" Then
                        lvwICHIRAN.Items(SELIDX).SubItems(4).Text = "" '年齢確認
                    Else
                        lvwICHIRAN.Items(SELIDX).SubItems(4).Text = txtKINOU02.Text '年齢確認
                    End If

                    If txtKINOU03.Text = "1" Then
                        lvwICHIRAN.Items(SELIDX).SubItems(5).Text = "〇" '暴力団
                    Else
                        lvwICHIRAN.Items(SELIDX).SubItems(5).Text = "" '暴力団
                    End If
                End If
            End If
        End If

        '2020/07/15　マスタアップロードが有効な期間内の場合
        If SYS_MST_UPLOAD = True Then
            '新方式であれば　002.0.6.移行による修正
            If M_SYSF_TB(264).PARA3 = "1" Then
                'マスタ更新連番にシステム日付を設定　2020/11/18
                M_SYSF_UPD_MSTUPD(MSTUPD_ITEM, Now.ToString("yyyyMMddHHmmss"))
            Else
                ' Without the flag setting in M_SYSF_TB(264), the single-product upload is sent as
                ' "UPD" when SVD_SYOHIN_GET finds the code, and as "INS" otherwise.
                If SVD_SYOHIN_GET(txtCODE.Text) Then
                    '商品が既に登録されている時は更新処理
                    If Not M_SYOHIN_UPLORD_ONE("UPD") Then

                    End If
                Else
                    '商品がまだ未登録の時は追加処理
                    If Not M_SYOHIN_UPLORD_ONE("INS") Then

                    End If
                End If
            End If
        End If

        ' When both conditions hold, key fields are copied from M_ITEM into S_SYOHIN and sent. The
        ' department is copied only when HOUJUN_BUMON is 1 and is 0 otherwise, and the update date
        ' comes from SYS_EDATE.
        If S_SYOHIN_TOROKU = 0 Then
            '商品マスタ連携可能であれば
            If S_SYOHIN_UPLORD_CHECK(M_ITEM.D0010) Then
                S_SYOHIN.itmcode = M_ITEM.D0010
                S_SYOHIN.itmname = M_ITEM.D0020
                S_SYOHIN.itmkana = M_ITEM.D0040

                S_SYOHIN.itmusid = M_ONPOSUSR.USERID
                If HOUJUN_BUMON = 1 Then
                    S_SYOHIN.itmbumn = M_ITEM.D0070
                Else
                    S_SYOHIN.itmbumn = 0
                End If
                S_SYOHIN.itmkbn1 = ""
                S_SYOHIN.itmkbn2 = ""
                S_SYOHIN.itmupdt = SYS_EDATE
                Call S_SYOHIN_UPLORD_ONE()
            End If
        End If

        ' The screen is cleared after every save that reaches this point, whether it was an insert
        ' or an update.
        Call GAMEN_CLEAR()

    End Sub


    Private Sub btnDELETE_Click(sender As System.Object, e As System.EventArgs) Handles btnDELETE.Click

        ' The confirmation form reads these globals when frm01BACKFORM opens the form named in
        ' SYS_BLACKBACK_FORM. Its answer comes back in frm92KAKUNIN_STS, and it defaults to "NO".
        frm92KAKUNIN_DEFAULT = "NO"
        frm92KAKUNIN_TITLE = "確認"
        frm92KAKUNIN_MSG1 = "この商品を削除しますか？"
        frm92KAKUNIN_MSG2 = ""
        SYS_BLACKBACK_FORM = "frm92KAKUNIN"

        Dim frm_frm01BACKFORM As New frm01BACKFORM
        frm_frm01BACKFORM.ShowDialog()

        If frm92KAKUNIN_STS = "YES" Then
            M_ITEM.D0010 = txtCODE.Text
            'D0120:更新日時
            M_ITEM.D0120 = Now.ToString("yyyyMMddHHmmss")

            ' The delete upload, the list reload and the screen clear run only if M_ITEM_DEL
            ' succeeds.
            If M_ITEM_DEL(0) Then
                Call M_SYOHIN_UPLORD_ONE("DEL")
                Call SHOHIN_ICHIRAN_HYOUJI()
                Call GAMEN_CLEAR()
            Else
                Call SPKBEEP(4)
                Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "商品マスタの削除に失敗しました。", True)
                Exit Sub
            End If
        End If

    End Sub

    Private Sub btnCANCEL_Click(sender As System.Object, e As System.EventArgs) Handles btnCANCEL.Click
        ' When frm74MNT_JAN is set, cancel returns "CANCEL" to the caller and closes the form.
        ' Otherwise it only clears the screen.
        If frm74MNT_JAN <> "" Then
            frm74MNT_RET = "CANCEL"
            Me.Close()
            Exit Sub
        End If
        Call GAMEN_CLEAR()
    End Sub

    Private Sub btnCLOSE_Click(sender As System.Object, e As System.EventArgs) Handles btnCLOSE.Click

        Me.Close()

    End Sub

    Private Sub cmbBUMON2_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbBUMON2.SelectedIndexChanged
        ' While KENSAKU is 1, another handler is changing the combos, so this handler exits rather
        ' than reloading the list. Setting it here keeps the resets below from firing the category
        ' handlers.
        If KENSAKU = 1 Then Exit Sub
        KENSAKU = 1

        cmbBUNRUI20.SelectedIndex = -1
        cmbBUNRUI22.SelectedIndex = -1

        pnlBUNRUI22.Visible = False

        Call SHOHIN_ICHIRAN_HYOUJI()

        KENSAKU = 0

    End Sub

    ''' <summary>
    ''' The department filter takes precedence over the category filter. A "全て" choice passes "0"
    ''' values with no category, and a specific department passes "1" and its code. The category
    ''' filter passes the first-level code and, unless the second combo is empty or "全て", the
    ''' second-level code. If neither combo has text, the list is left as it is.
    ''' </summary>
    Private Sub SHOHIN_ICHIRAN_HYOUJI()

        txtKENSAKU.Text = ""
        lblKENSU.Text = ""

        If cmbBUMON2.Text <> "" Then
            If cmbBUMON2.Text = "全て" Then
                If M_ITEM_GET_JYOKEN("0", "0", "0", "", chkSYURYO.Checked, "", "", cmbJISSEKI.SelectedIndex) Then
                    Call ICHIRAN_HYOUJI()
                End If
            Else
                Dim W_BMON As Integer

                W_BMON = M_BUMN_TB(cmbBUMON2.SelectedIndex - 1).D0010
                If M_ITEM_GET_JYOKEN("0", "1", CStr(W_BMON), "", chkSYURYO.Checked, "", "", cmbJISSEKI.SelectedIndex) Then
                    Call ICHIRAN_HYOUJI()
                End If
            End If
        ElseIf cmbBUNRUI20.Text <> "" Then
            If cmbBUNRUI20.Text = "全て" Then
                If M_ITEM_GET_JYOKEN("0", "0", "0", "", chkSYURYO.Checked, "", "", cmbJISSEKI.SelectedIndex) Then
                    Call ICHIRAN_HYOUJI()
                End If
            Else
                Dim W_BRI1 As Integer, W_BRI2 As Integer

                W_BRI1 = M_BRUI_TB(cmbBUNRUI20.SelectedIndex - 1).D0010
                If cmbBUNRUI22.Text <> "" And cmbBUNRUI22.Text <> "全て" Then
                    W_BRI2 = M_BRU2_TB(cmbBUNRUI22.SelectedIndex - 1).D0020
                    If M_ITEM_GET_JYOKEN("0", "0", "0", "", chkSYURYO.Checked, CStr(W_BRI1), CStr(W_BRI2), cmbJISSEKI.SelectedIndex) Then
                        Call ICHIRAN_HYOUJI()
                    End If
                Else
                    If M_ITEM_GET_JYOKEN("0", "0", "0", "", chkSYURYO.Checked, CStr(W_BRI1), "", cmbJISSEKI.SelectedIndex) Then
                        Call ICHIRAN_HYOUJI()
                    End If
                End If
            End If
        End If

    End Sub

    Private Sub cmbBUNRUI20_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbBUNRUI20.SelectedIndexChanged
        If KENSAKU = 1 Then Exit Sub
        KENSAKU = 1

        cmbBUMON2.SelectedIndex = -1
        cmbBUNRUI22.SelectedIndex = -1

        ' Index 0 is "全て" and hides the second-level filter. Any other choice refills it from
        ' M_BRU2_GETALL, which replaces M_BRU2_TB; that is why a save reloads that table for its
        ' own category.
        If cmbBUNRUI20.SelectedIndex = 0 Then
            pnlBUNRUI22.Visible = False
        Else
            pnlBUNRUI22.Visible = True

            cmbBUNRUI22.Items.Clear()
            cmbBUNRUI22.Items.Add("全て")
            Dim IDX As Integer = cmbBUNRUI20.SelectedIndex - 1

            If M_BRU2_GETALL(M_BRUI_TB(IDX).D0010) Then
                For i As Integer = 0 To M_BRU2_CNT - 1
                    cmbBUNRUI22.Items.Add(M_BRU2_TB(i).D0020 & " " & M_BRU2_TB(i).D0030)
                Next
                cmbBUNRUI22.SelectedIndex = -1
            End If

        End If

        Call SHOHIN_ICHIRAN_HYOUJI()

        KENSAKU = 0

    End Sub

    Private Sub cmbBUNRUI22_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbBUNRUI22.SelectedIndexChanged
        If KENSAKU = 1 Then Exit Sub
        KENSAKU = 1

        Call SHOHIN_ICHIRAN_HYOUJI()

        KENSAKU = 0
    End Sub

    Private Sub txtKENSAKU_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtKENSAKU.KeyPress
        ' Enter in the search box runs the same search as the search button.
        If e.KeyChar = Chr(Keys.Enter) Then
            Call btnKENSAKU_Click(sender, e)
        End If
    End Sub

    Private Sub btnKENSAKU_Click(sender As System.Object, e As System.EventArgs) Handles btnKENSAKU.Click
        lblERRMSG.Text = ""

        If txtKENSAKU.Text = "" Then
            lblERRMSG.Text = "検索文字を入力してください。"
            Exit Sub
        End If

        ' The filters are reset under the KENSAKU guard so their change handlers do not run their
        ' own reload before the kana search.
        KENSAKU = 1

        cmbBUMON2.SelectedIndex = -1
        cmbBUNRUI20.SelectedIndex = -1
        cmbBUNRUI22.SelectedIndex = -1
        pnlBUNRUI22.Visible = False

        If M_ITEM_GET_KANA(txtKENSAKU.Text, cmbJISSEKI.SelectedIndex) Then
            Call ICHIRAN_HYOUJI()
        End If

        KENSAKU = 0

    End Sub

    Private Sub chkSYURYO_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkSYURYO.CheckedChanged

        If chkSYURYO.Checked Then
            chkSYURYO.Text = "する"
        Else
            chkSYURYO.Text = "しない"
        End If

        ' DoEvents lets the changed caption show before the list is cleared and reloaded. The
        ' reload is skipped while another handler holds KENSAKU.
        Application.DoEvents()

        lvwICHIRAN.Items.Clear()

        If KENSAKU <> 1 Then
            Call SHOHIN_ICHIRAN_HYOUJI()
        End If

    End Sub

    Private Sub btnINSTORE_Click(sender As System.Object, e As System.EventArgs) Handles btnINSTORE.Click

        ' The department and first-level category filters and the search text are cleared under
        ' the guard. The list is then loaded with "2" as the first selection argument.
        KENSAKU = 1

        cmbBUMON2.SelectedIndex = -1
        cmbBUNRUI20.SelectedIndex = -1
        txtKENSAKU.Text = ""

        If M_ITEM_GET_JYOKEN("2", "0", "0", "", chkSYURYO.Checked, "", "", cmbJISSEKI.SelectedIndex) Then
            Call ICHIRAN_HYOUJI()
        End If
        KENSAKU = 0
    End Sub

    Private Sub btnPRINT_Click(sender As System.Object, e As System.EventArgs) Handles btnPRINT.Click

        Try
            txtCODE.Focus()
            lblERRMSG.Text = ""

            ' Only the products currently listed are printed. Above 300 of them, a department or
            ' category filter is required, so 301 hits from a kana search alone are refused.
            If M_ITEM_CNT = 0 Then
                lblERRMSG.Text = "商品を検索してください（商品一覧に表示した商品を印刷します）"
                Exit Sub
            Else
                If M_ITEM_CNT > 300 Then
                    If cmbBUMON2.SelectedIndex < 0 And cmbBUNRUI20.SelectedIndex < 0 Then
                        lblERRMSG.Text = "部門又は商品分類で絞込みを行ってください"
                        Exit Sub
                    End If
                End If
            End If

            Call JAN_BARCODE_SETUP()

            SYS_PRINT_TITLE = "商品マスタ一覧表"
            SYS_BLACKBACK_FORM = "frm59帳票印刷"
            Dim frm As New frm01BACKFORM
            frm.ShowDialog()
        Catch ex As Exception
            ' Any exception in this step is reported through ERROR_MESSAGE with the form and
            ' handler names.
            Call ERROR_MESSAGE(Me.Name, "btnPRINT_Click", ex.Message)
            Exit Sub
        End Try
    End Sub

    Private Sub picHELP_Click(sender As System.Object, e As System.EventArgs) Handles picHELP.Click
        Call HELP_GAMEN(lblTITLE.Text, "H10_05")
    End Sub

    Private Sub txtIRISU_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtIRISU.TextChanged
        ' Case ordering is shown by default. The loose-stock panel replaces it only for a numeric
        ' pack quantity of 1 or more, so "6" shows the loose-stock panel, while "0" or "abc" keeps
        ' the case panel.
        pnlBARA.Visible = False
        pnlHAKO.Visible = True

        If txtIRISU.Text <> "" Then
            If IsNumeric(txtIRISU.Text) Then
                If CInt(txtIRISU.Text) >= 1 Then
                    pnlBARA.Visible = True
                    pnlHAKO.Visible = False
                End If
            End If
        End If

    End Sub
End Class
