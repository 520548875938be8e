' Redraws the sales-entry screen from shared sale state and lets a row click choose the
' highlighted line. GAMEN_HYOUJI first picks the function-key layout for the current mode. It then
' copies URIAGE_MEISAI into DISP_MEISAI, appends one deduction row per applied mix master entry,
' and turns every display row into an lvwUriage item. After that it pads the list and stripes it,
' scrolls it, copies the sale totals into D_URIF with SYS_FUGOU applied, and fills the total and
' balance labels. The click handler stores the clicked row as intSEL_MEISAI (1-based) and calls
' GAMEN_HYOUJI again, so the highlight and scroll position follow the selection.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic

Partial Public Class frm10売上登録
    Inherits System.Windows.Forms.Form

    '---------------------------------------------------------------------------------------
    ' 機能      : 売上画面とマスター定義状態から画面表示を行う
    ' 引数      : INT    --   KANRYO    全指定値の情報
    ' 戻り値    : なし
    '---------------------------------------------------------------------------------------
    Private Sub GAMEN_HYOUJI(Optional ByVal KANRYO As Integer = 0)

        Dim i As Integer
        Dim cnt As Integer
        Dim MEISAI_NO As String
        Dim MEISAI_ST As String
        Dim MEISAI_SU As String
        Dim MEISAI_KIN As String
        Dim MEISAI_SPSU As String
        Dim MEISAI_SPKING As String

        Dim URIAGE_KIN As Long
        Dim URIAGE_KIN1 As String
        Dim fColor As Color
        Dim bColor As Color
        Dim P_KMT As String
        Dim wMix_Para1 As String
        Dim strSQL As String


        Try


            ' Estimate mode always takes its own key layout. Otherwise an empty sale gets the
            ' initial layout, and a sale with lines follows strGAMEN_MODE; any other mode value
            ' leaves the keys as they were.
            If Me.lblMODE.Text = "見積作成" Then
                KUNOU_KEY_HYOUJI(FUNCTION_KEY_MODE.M_Minumori)            'ファンクションキー設定
            Else
                If URIAGE_MEISAI_CNT = 0 Then
                    KUNOU_KEY_HYOUJI(FUNCTION_KEY_MODE.M_SYOKI)             'ファンクションキー設定
                Else
                    Select Case strGAMEN_MODE
                        Case "SYOHIN"
                            KUNOU_KEY_HYOUJI(FUNCTION_KEY_MODE.M_SYOHIN)         'ファンクションキー設定
                        Case "NEBIKI", "SHIHARAI"
                            KUNOU_KEY_HYOUJI(FUNCTION_KEY_MODE.M_NEBIKI)         'ファンクションキー設定
                        Case "KANRYO"
                            KUNOU_KEY_HYOUJI(FUNCTION_KEY_MODE.M_KANRYO)         'ファンクションキー設定
                    End Select

                End If
            End If

            ' The list is cleared and rebuilt from DISP_MEISAI on every call, so repeated calls
            ' never duplicate rows.
            lvwUriage.Items.Clear()
            lvwUriage.FullRowSelect = True

            ' Point totals are shown with thousands separators; the rate CRITU is shown as stored.
            lblPointTaisyo.Text = CStr(URIAGE_MAIN.CPTAI.ToString("#,0"))
            lblPointRitsu.Text = CStr(URIAGE_MAIN.CRITU)
            lblPointFuyo.Text = CStr(URIAGE_MAIN.CPNT2.ToString("#,0"))
            lblPointRaiten.Text = CStr(URIAGE_MAIN.CRTEN.ToString("#,0"))
            lblPointGoukei.Text = CStr(URIAGE_MAIN.CPNT1.ToString("#,0"))

            ' DISP_MEISAI starts as a copy of the sale lines, so the deduction rows appended below
            ' never reach URIAGE_MEISAI. Indices below URIAGE_MEISAI_CNT match in both arrays,
            ' which the click handler relies on.
            For i = 0 To URIAGE_MEISAI_CNT - 1
                DISP_MEISAI(i) = URIAGE_MEISAI(i)
            Next

            DISP_MEISAI_CNT = URIAGE_MEISAI_CNT

            'ミックスマスタから表示データへセット
            For mixidx As Integer = 0 To M_MIX1_CNT - 1

                '明細データを表示用明細データへコピー
                If M_MIX1_TB(mixidx).D0110 = 1 Then
                    ' Each mix entry with D0110 = 1 becomes a new row after the last one, so
                    ' DISP_MEISAI needs room beyond URIAGE_MEISAI_CNT for one row per such entry.
                    i = DISP_MEISAI_CNT
                    DISP_MEISAI(i).D0070 = ""
                    ' D0030 = "1" labels the row as a MIX deduction and anything else as a SET
                    ' deduction; D0010 and D0020 are shown on two lines.
                    If M_MIX1_TB(mixidx).D0030 = "1" Then
                        DISP_MEISAI(i).D0070 = "【MIX引】" & M_MIX1_TB(mixidx).D0010 & vbNewLine & M_MIX1_TB(mixidx).D0020
                    Else
                        DISP_MEISAI(i).D0070 = "【SET引】" & M_MIX1_TB(mixidx).D0010 & vbNewLine & M_MIX1_TB(mixidx).D0020
                    End If
                    DISP_MEISAI(i).DELFG = "0"           '削除
                    DISP_MEISAI(i).D0080 = 1          '数量１
                    ' Kind "9" marks an amount-only row: the quantity, unit price and discount
                    ' text stay blank below, and it gets no tax label.
                    DISP_MEISAI(i).D0110 = "9"           '金額明細
                    ' The mix amount D0120 is negated so that the row reads as a deduction. For
                    ' example, D0120 = 300 gives -300 as both unit price and amount, with quantity
                    ' 1.
                    DISP_MEISAI(i).D0090 = NUM_FORMAT(CStr(M_MIX1_TB(mixidx).D0120 * -1), "##,###,##0", "")   '単価
                    DISP_MEISAI(i).D0270 = NUM_FORMAT(CStr(M_MIX1_TB(mixidx).D0120 * -1), "##,###,##0", "")   '金額

                    DISP_MEISAI_CNT = CShort(DISP_MEISAI_CNT + 1)
                End If
            Next

            For i = 0 To DISP_MEISAI_CNT - 1
                ' The row number shown is the 1-based display index, so deduction rows are
                ' numbered after the sale lines.
                MEISAI_NO = CStr(i + 1)

                If DISP_MEISAI(i).D0060 = "" Then

                    ' The marker prefix depends on the line kind: □ for kind 3, ☆ for 4 and 5, a
                    ' full-width space for 6 and 7, none for 9, and ■ for every other kind.
                    Select Case DISP_MEISAI(i).D0110

                        Case "3" '常態定期
                            MEISAI_ST = "□" & DISP_MEISAI(i).D0070

                        Case "4", "5"   '号表示ありの場合（MIX1)
                            MEISAI_ST = "☆" & DISP_MEISAI(i).D0070

                        Case "6", "7"   'MIX2の場合
                            MEISAI_ST = "　" & DISP_MEISAI(i).D0070

                        Case "9"
                            MEISAI_ST = DISP_MEISAI(i).D0070

                        Case Else
                            '**** 20101005 お買上下取り、ワンプラの場合(4150)
                            MEISAI_ST = "■" & DISP_MEISAI(i).D0070
                    End Select

                    '会員コードが存在する場合、顧客名称を表示する
                    If DISP_MEISAI(i).D0050 = 999 AndAlso DISP_MEISAI(i).D1020 > 0 Then
                        ' When the line carries a member code (D0050 = 999 and D1020 > 0), the
                        ' DM_KNJA name is cut by LeftB to 11 and D0030 follows on a new line in
                        ' brackets. If the lookup fails, nothing is added.
                        If DM_KNJA_GET(CStr(DISP_MEISAI(i).D1020), "") Then
                            MEISAI_ST = MEISAI_ST & "■" & LeftB(DM_KNJA.D0020 & " " & DM_KNJA.D0021, 11)
                            MEISAI_ST = MEISAI_ST & vbNewLine & "　[" & DM_KNJA.D0030 & "]"

                        End If
                    End If


                    '**** 20090403 枝番対応
                    '顧客コードが999000より大きな値であれば枝番からの顧客コードを取得する。
                    If Not URIAGE_MAIN.SSETU = 0 Then
                        ' This runs only when SSETU is non-zero and D1000 is set. Codes strictly
                        ' between 999000 and 999999 (e.g. 999500) are resolved through DM_RZPT,
                        ' whose first matching D0010 becomes the customer code. Codes such as
                        ' 999000 itself or 1234 go straight to DM_KNJA.
                        If DISP_MEISAI(i).D1000 <> "" Then
                            If DISP_MEISAI(i).D1020 > 999000 And DISP_MEISAI(i).D1020 < 999999 Then
                                'レセプト顧客コードマスター(DM_RZPT)
                                strSQL = ""
                                strSQL = strSQL & "SELECT * FROM DM_RZPT"
                                ' Replace doubles any single quotes so that D1000 stays inside the
                                ' SQL string literal.
                                strSQL = strSQL & " WHERE D0020 = '" & Replace(DISP_MEISAI(i).D1000, "'", "''") & "'"
                                strSQL = strSQL & "   AND D0190 = '0'"
                                RS_DM_RZPT = MSTDB.Execute(strSQL)
                                If RS_DM_RZPT.EOF = False Then
                                    If IsDBNull(RS_DM_RZPT.Fields("D0010").Value) = False Then
                                        If DM_KNJA_GET(CStr(CInt(RS_DM_RZPT.Fields("D0010").Value)), "") Then
                                            MEISAI_ST = MEISAI_ST & vbNewLine & "　[" & DM_KNJA.D0030 & "]"
                                        End If
                                    End If
                                End If
                                ' The recordset is closed whether or not a row was found.
                                RS_DM_RZPT.Close()
                            Else
                                If DM_KNJA_GET(CStr(DISP_MEISAI(i).D1020), "") Then
                                    MEISAI_ST = MEISAI_ST & vbNewLine & "　[" & DM_KNJA.D0030 & "]"
                                End If
                            End If
                        End If
                    End If

                ElseIf DISP_MEISAI(i).TANKB = "1" Then 'D1610

                    MEISAI_ST = "◆" & DISP_MEISAI(i).D0070

                Else
                    MEISAI_ST = DISP_MEISAI(i).D0070
                End If

                MEISAI_SU = ""
                MEISAI_KIN = ""
                MEISAI_SPSU = ""
                MEISAI_SPKING = ""

                ' Amount-only rows skip this block, leaving their quantity, unit price and
                ' discount columns empty.
                If DISP_MEISAI(i).D0110 <> "9" Then 'ADD 1998.5.13

                    ' Lines whose DELFG is not "0" show "****" as the quantity, but their amount
                    ' is still computed and shown below.
                    If DISP_MEISAI(i).DELFG = "0" Then
                        MEISAI_SU = CStr(DISP_MEISAI(i).D0080)
                    Else
                        MEISAI_SU = "****"
                    End If

                    MEISAI_KIN = DISP_MEISAI(i).D0090.ToString("#,0")

                    ' A per-line discount NEBKN is shown negated under the unit price. Only when
                    ' there is none is a mix discount MIXNE prepared, and only for lines with a
                    ' mix code.
                    If DISP_MEISAI(i).NEBKN > 0 Then
                        MEISAI_SPKING = CStr(DISP_MEISAI(i).NEBKN * -1) 'ADD 1998.5.23

                    Else
                        If DISP_MEISAI(i).MIXKT <> "" Then
                            If DISP_MEISAI(i).MIXNE <> 0 Then
                                MEISAI_SPSU = CStr(DISP_MEISAI(i).MIXNE * -1) 'ADD 1998.5.23
                            End If
                        End If

                    End If
                End If
                ' Amount = (unit price − discount) × quantity. For example, 1,200 with a discount
                ' of 200 and quantity 3 gives 3,000. This is computed for every row, including
                ' deleted and amount-only rows.
                URIAGE_KIN = (DISP_MEISAI(i).D0090 - DISP_MEISAI(i).NEBKN) * DISP_MEISAI(i).D0080 'ADD 1998.5.13

                URIAGE_KIN1 = URIAGE_KIN.ToString("#,0")
                P_KMT = ""

                ' A "1" in the third character of D0120 adds a ★ to the remarks column.
                If Mid(DISP_MEISAI(i).D0120, 3, 1) = "1" Then
                    P_KMT = P_KMT & "★　"
                End If

                If DISP_MEISAI(i).MIXKT <> "" Then
                    P_KMT = P_KMT & "MX:" & DISP_MEISAI(i).MIXKT '20060209
                End If

                '0 add 20050605 介護PTの場合
                wMix_Para1 = M_SYSF_TB(286).PARA1
                ' The system parameter chooses the container amount: with RESECON_EM or RESECON_EP
                ' it comes from D1190, and with any other value it comes from D1180.
                If wMix_Para1 = RESECON_EM Or wMix_Para1 = RESECON_EP Then
                    If DISP_MEISAI(i).D1190 <> 0 Then       '0 add
                        P_KMT = P_KMT & "■容器 " & DISP_MEISAI(i).D1190.ToString("#,0")
                    End If

                Else
                    '1 add start 20090219
                    If DISP_MEISAI(i).D1180 <> 0 Then
                        P_KMT = P_KMT & "■容器 " & DISP_MEISAI(i).D1180.ToString("#,0")
                    End If
                    '1 end
                End If

                '0 add 20050605 介護PTの表示をする介護料金がゼロより大きい場合
                If M_SYSF_TB(286).PARA1 = RESECON_MD Then

                    ' With RESECON_MD, D1190 is also shown as a care amount, starting a new line
                    ' when the remarks already hold text.
                    If DISP_MEISAI(i).D1190 <> 0 Then
                        If P_KMT <> "" Then P_KMT = P_KMT & vbCrLf
                        P_KMT = P_KMT & "■介護 " & DISP_MEISAI(i).D1190.ToString("#,0")
                    End If
                End If

                '2 add start 20080912
                fColor = Color.White
                ' Rows get AliceBlue on even indices, White on odd ones, and Yellow on the
                ' selected row (intSEL_MEISAI - 1). SubItems.Add takes fore colour before back
                ' colour, so bColor is the text colour and fColor is the background.
                bColor = Color.Black

                If i Mod 2 = 0 Then
                    fColor = Color.AliceBlue
                    bColor = Color.Black
                End If

                If intSEL_MEISAI > 0 Then
                    If (intSEL_MEISAI - 1) = i Then        '選択行
                        fColor = Color.Yellow
                        bColor = Color.Black
                    End If
                End If

                '16接骨院のときは文字を大きく表示する
                If SYS_BAI_RITSU = 0.95 Then

                    ' When SYS_BAI_RITSU is 0.95, the shared font fields fw9 to fw16 are
                    ' reassigned from the f-series fonts. ImageList1 also takes ImageList2's size.
                    ' These assignments stay in effect after the call.
                    fw9 = f8
                    fw10 = f8

                    fw12 = f11
                    fw14 = f12
                    fw16 = f14

                    Me.ImageList1.ImageSize = Me.ImageList2.ImageSize

                End If

                '2 add end


                Select Case DISP_MEISAI(i).D0110

                    ' Mix2 rows (kinds 6 and 7) get only the number and description columns. Every
                    ' other kind also gets price, quantity, amount, tax and remarks. The first
                    ' column is always empty item text.
                    Case "6", "7"
                        Dim lst As ListViewItem = New ListViewItem("") '1
                        lst.UseItemStyleForSubItems = False
                        lst.SubItems.Add(MEISAI_NO, bColor, fColor, fw12)        '0 add 20080828
                        lst.SubItems.Add(MEISAI_ST, bColor, fColor, fw14)        '0 add 20080828
                        lvwUriage.Items.Add(lst)

                    Case Else
                        Dim lst As ListViewItem = New ListViewItem("") '1
                        lst.UseItemStyleForSubItems = False
                        lst.SubItems.Add(MEISAI_NO, bColor, fColor, fw12)        '0 add 20080828
                        lst.SubItems.Add(MEISAI_ST, bColor, fColor, fw14)        '0 add 20080828

                        ' When a per-line discount exists, the price cell shows the unit price and
                        ' the negated discount on two lines.
                        If MEISAI_SPKING = "" Then
                            lst.SubItems.Add(MEISAI_KIN, bColor, fColor, fw16)        '0 add 20080828
                        Else
                            lst.SubItems.Add(MEISAI_KIN & vbNewLine & MEISAI_SPKING, bColor, fColor, fw16)        '0 add 20080828
                        End If
                        lst.SubItems.Add(MEISAI_SU, bColor, fColor, fw16)        '0 add 20080828
                        lst.SubItems.Add(URIAGE_KIN1, bColor, fColor, fw16)


                        '消費税区分 add 20140424
                        Dim wOrg_ZeiKbn As String
                        wOrg_ZeiKbn = ""
                        ' The tax label depends on the kind: "0" is exclusive with rate D0115, "1"
                        ' is inclusive with D0115, and "2" is non-taxable. Any other kind leaves
                        ' the cell blank.
                        Select Case DISP_MEISAI(i).D0110
                            Case "0"
                                wOrg_ZeiKbn = "外" & vbNewLine & CStr(DISP_MEISAI(i).D0115)
                            Case "1"
                                wOrg_ZeiKbn = "内" & vbNewLine & CStr(DISP_MEISAI(i).D0115)
                            Case "2"
                                wOrg_ZeiKbn = "非"
                        End Select
                        lst.SubItems.Add(wOrg_ZeiKbn, bColor, fColor, fw10)        '0 add 20080828

                        lst.SubItems.Add(P_KMT, bColor, fColor, fw9)        '0 add 20080828
                        lvwUriage.Items.Add(lst)

                End Select

            Next

            '表示明細数が5行以下の場合
            If DISP_MEISAI_CNT < 5 Then

                ' Blank items pad the list to five rows, so 2 lines get 3 blanks. The striping
                ' loop below then always has at least five items to index.
                cnt = 5 - DISP_MEISAI_CNT

                For i = 0 To cnt - 1
                    lvwUriage.Items.Add("")
                Next
            End If

            '表示行カウントを５行以上でコントロールの背景色を設定する
            cnt = 0

            If DISP_MEISAI_CNT < 5 Then
                cnt = 5
            Else
                cnt = DISP_MEISAI_CNT
            End If

            ' Striping by index gives the padding rows the same alternation as the filled rows
            ' above.
            For i = 0 To cnt - 1

                If i Mod 2 = 0 Then
                    lvwUriage.Items(i).BackColor = Color.AliceBlue
                Else
                    lvwUriage.Items(i).BackColor = Color.White
                End If

            Next

            'スクロールする
            If intSEL_MEISAI > 0 Then
                ' The view scrolls to the selected row if there is one, otherwise to the last
                ' display row, which may be a mix deduction row.
                lvwUriage.EnsureVisible(intSEL_MEISAI - 1)

            Else

                If DISP_MEISAI_CNT > 0 Then
                    lvwUriage.EnsureVisible(DISP_MEISAI_CNT - 1)

                End If
            End If


            ''----------------------------------------
            ''レセプト項目データを表示する 2000.10.5
            ''----------------------------------------

            '税込対象額＆消費税（外税10%・8%）
            D_URIF.D0360 = URIAGE_MAIN.TTAI0A * SYS_FUGOU
            ' The D_URIF fields hold the sale totals multiplied by SYS_FUGOU. The labels below
            ' read URIAGE_MAIN directly, except lblFUTAN, which sums D0410 and D0412 and so shows
            ' the signed value.
            D_URIF.D0365 = URIAGE_MAIN.TTAI0B * SYS_FUGOU
            '**** 20131112 増税対応
            D_URIF.D0366 = URIAGE_MAIN.TTAI0A1 * SYS_FUGOU
            D_URIF.D0367 = URIAGE_MAIN.TTAI0B1 * SYS_FUGOU
            D_URIF.D0368 = URIAGE_MAIN.TTAI0A0 * SYS_FUGOU
            D_URIF.D0369 = URIAGE_MAIN.TTAI0B0 * SYS_FUGOU
            '**** 20131112 増税対応 END
            D_URIF.D0370 = (URIAGE_MAIN.TTAI1A + URIAGE_MAIN.RCUTI) * SYS_FUGOU     'ADD 2018.02.22
            ' RCUTI and RCTAX are added to both the A and B variants of the reduced-rate base and
            ' tax.
            D_URIF.D0375 = (URIAGE_MAIN.TTAI1B + URIAGE_MAIN.RCUTI) * SYS_FUGOU     'ADD 2018.02.22 半額
            D_URIF.D0380 = URIAGE_MAIN.TAXG0A * SYS_FUGOU
            D_URIF.D0385 = URIAGE_MAIN.TAXG0B * SYS_FUGOU
            '**** 20131112 増税対応
            D_URIF.D0386 = URIAGE_MAIN.TAXG0A1 * SYS_FUGOU
            D_URIF.D0387 = URIAGE_MAIN.TAXG0B1 * SYS_FUGOU
            D_URIF.D0388 = URIAGE_MAIN.TAXG0A0 * SYS_FUGOU
            D_URIF.D0389 = URIAGE_MAIN.TAXG0B0 * SYS_FUGOU
            '**** 20131112 増税対応 END
            D_URIF.D0390 = (URIAGE_MAIN.TAXG1A + URIAGE_MAIN.RCTAX) * SYS_FUGOU     'ADD 2018.02.22
            D_URIF.D0395 = (URIAGE_MAIN.TAXG1B + URIAGE_MAIN.RCTAX) * SYS_FUGOU     'ADD 2018.02.22

            D_URIF.D0410 = URIAGE_MAIN.MISYU * SYS_FUGOU        '0update 2005.04.05 CLng_add 2005/01/19
            D_URIF.D0412 = URIAGE_MAIN.MISY2 * SYS_FUGOU        '0update 2005.04.05 CLng_add 2005/01/19


            'FORM**************************************************************
            '商品小計
            lblSYOKEI.Text = URIAGE_MAIN.URIA0.ToString("C")

            '消費税（対象額）
            lblZEITAI1.Text = URIAGE_MAIN.TTAI0B.ToString("#,0")            '**** 9/15 円

            ' Label 1 shows the B totals and label 2 the A totals.
            lblZEITAI2.Text = URIAGE_MAIN.TTAI0A.ToString("#,0")            '**** 9/15 円

            '消費税
            lblZEIKIN1.Text = URIAGE_MAIN.TAXG0B.ToString("#,0")
            lblZEIKIN2.Text = URIAGE_MAIN.TAXG0A.ToString("#,0")


            '未収金
            lblFUTAN.Text = (D_URIF.D0410 + D_URIF.D0412).ToString("C")           'ADD 2000.05.25

            '合計
            lblGOUKEI.Text = URIAGE_MAIN.URIA3.ToString("C")

            'お預り金額
            lblHAGAKU.Text = URIAGE_MAIN.AZUKN.ToString("C")

            ' Returns always show URIA3 − AZUKN as the refund remaining. Otherwise, a total at or
            ' above the deposit shows the amount still to pay. Above that, KINTR is shown as
            ' overpayment when it is non-zero, and TSURI as change when it is zero. For example, a
            ' total of 1,000, a deposit of 1,500 and KINTR = 0 shows TSURI.
            If Me.lblMODE.Text = "返　品" Then
                lblZNGAKU_H.Text = "ご 返 金 残 額"
                lblZNGAKU_H.ForeColor = Color.White
                lblZNGAKU_H.BackColor = Color.Red
                lblZNGAKU.Text = (URIAGE_MAIN.URIA3 - URIAGE_MAIN.AZUKN).ToString("C")
            Else
                If URIAGE_MAIN.URIA3 >= URIAGE_MAIN.AZUKN Then
                    lblZNGAKU_H.Text = "お 支 払 残 額"
                    lblZNGAKU_H.ForeColor = Color.White
                    lblZNGAKU_H.BackColor = Color.Navy
                    lblZNGAKU.Text = (URIAGE_MAIN.URIA3 - URIAGE_MAIN.AZUKN).ToString("C")

                Else
                    If URIAGE_MAIN.KINTR <> 0 Then
                        lblZNGAKU_H.Text = "過 剰 入 金"
                        lblZNGAKU_H.ForeColor = Color.White
                        lblZNGAKU_H.BackColor = Color.Navy
                        lblZNGAKU.Text = URIAGE_MAIN.KINTR.ToString("C")
                    Else
                        lblZNGAKU_H.Text = "お　釣　り"
                        lblZNGAKU_H.ForeColor = Color.White
                        lblZNGAKU_H.BackColor = Color.Red
                        lblZNGAKU.Text = URIAGE_MAIN.TSURI.ToString("C")
                    End If
                End If
            End If


            ' In payment mode, with SSETU non-zero and rows present, an Enter keystroke is queued
            ' for whichever control has focus. Estimate mode and the other modes do nothing here.
            If Me.lblMODE.Text <> "見積作成" Then
                If DISP_MEISAI_CNT <> 0 Then
                    Select Case strGAMEN_MODE
                        Case "SYOHIN"

                        Case "SHIHARAI"

                            If URIAGE_MAIN.SSETU <> 0 Then
                                System.Windows.Forms.SendKeys.Send("{ENTER}") '2000.5.23
                            End If

                        Case "KANRYO"

                    End Select
                End If

            End If

        Catch ex As Exception
            ' A failure is reported with the form and method names, and the list and labels keep
            ' whatever was drawn before the exception.
            Call ERROR_MESSAGE(Me.Name, "GAMEN_HYOUJI", ex.Message)
        End Try

    End Sub

    Private Sub lvwUriage_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwUriage.Click

        Call DSP_ERROR_MSG(StatusStrip1, lblERRMSG, "", True)

        txtINDATA.Focus()     'マウス移動してカーソル位置が代わらないようにカーソルを居座らせる

        ' Rows can be selected only in product mode with INPUT_MODE 0; in other states a click
        ' changes no selection.
        If strGAMEN_MODE = "SYOHIN" And INPUT_MODE = 0 Then

            For Each itm As System.Windows.Forms.ListViewItem In lvwUriage.SelectedItems
                Dim idx As Integer = lvwUriage.SelectedItems(0).Index

                ' Rows at or past URIAGE_MEISAI_CNT are mix/set discount rows or blank padding, so
                ' they cannot be selected. intSEL_MEISAI is 1-based, and 0 means nothing is
                ' selected.
                If idx < URIAGE_MEISAI_CNT Then
                    intSEL_MEISAI = CShort(idx + 1)

                    ' The full redraw is what moves the yellow highlight and scrolls the selected
                    ' row into view.
                    Call GAMEN_HYOUJI()

                End If
            Next


        End If
    End Sub
End Class
