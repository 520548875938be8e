' Event handlers for a shelf-registration form. They move the selected shelf entry up one place,
' delete one entry and renumber the entries after it, clear shelf data after confirmation, and
' build two printouts. The handlers share module-level state: the D_TBAN_TB array with its count
' D_TBAN_CNT, the selected index SELIDX, and the SYS_PRINT_* globals. Each print handler sets
' titles and paper, ReDims the column and row tables, fills them, sets SYS_PRINT_GYOSU and only
' then opens frm01BACKFORM with SYS_BLACKBACK_FORM naming the print form. The confirmation dialogs
' are set up the same way through frm91/frm92 globals before ShowDialog.
Option Strict Off
Option Explicit On

Imports ADODB
Partial Public Class frm54OTC棚番登録
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Swaps the selected entry with the one above it, first in the database and then in the array.
    ''' Each slot keeps its own D0050, so position values stay in slot order. Example: slots 2 and 3
    ''' hold D0050 3 and 4 with SELIDX 3; afterwards the record from slot 3 sits in slot 2 with
    ''' D0050 3.
    ''' </summary>
    Private Sub btnUP_Click(sender As Object, e As EventArgs) Handles btnUP.Click
        ' Index 0 has nothing above it, and a negative SELIDX means no selection, so neither can
        ' move.
        If SELIDX <= 0 Then Exit Sub

        ' Both updates must run before the array swap, because each reads the partner's D0050 from
        ' the entries before they are exchanged.
        mod72MPOSDAT.D_TBAN_UPD(D_TBAN_TB(SELIDX - 1).D0010, D_TBAN_TB(SELIDX).D0050)
        mod72MPOSDAT.D_TBAN_UPD(D_TBAN_TB(SELIDX).D0010, D_TBAN_TB(SELIDX - 1).D0050)

        ''テーブル入れ替え処理
        Dim TMP1 As Integer
        Dim TMP2 As Integer

        ' Saved first because assigning a whole record also carries its D0050 into the other slot.
        TMP1 = D_TBAN_TB(SELIDX).D0050
        TMP2 = D_TBAN_TB(SELIDX - 1).D0050

        ' The shared D_TBAN record is used as the swap temporary, so whatever it held before is
        ' overwritten.
        D_TBAN = D_TBAN_TB(SELIDX)

        D_TBAN_TB(SELIDX) = D_TBAN_TB(SELIDX - 1)
        D_TBAN_TB(SELIDX - 1) = D_TBAN

        '棚位置の入れ替え
        D_TBAN_TB(SELIDX).D0050 = TMP1
        D_TBAN_TB(SELIDX - 1).D0050 = TMP2

        ' The selection follows the moved record, so repeated clicks keep moving the same entry
        ' upward.
        SELIDX = SELIDX - 1
        Me.lblTANAICHI.Text = D_TBAN_TB(SELIDX).D0050

        '*** 配列データをリストに表示 ***
        Me.lvwTanaDataList.Items.Clear()
        ' The whole list is rebuilt so row order matches the swapped array, with the moved entry
        ' highlighted pink.
        For I = 0 To (D_TBAN_CNT - 1)
            If I = SELIDX Then
                Call lvwTanaDataList_ADD(D_TBAN_TB(I), Color.Pink)
            Else
                Call lvwTanaDataList_ADD(D_TBAN_TB(I), Color.White)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Deletes the entry numbered RENBAN, then gives the entries after SELIDX consecutive values
    ''' starting at the deleted entry's array index, and reloads the list. Example: deleting index 2
    ''' of 5 with SELIDX 2 passes 2 and 3 to D_TBAN_UPD for the records at indexes 3 and 4.
    ''' </summary>
    Private Sub btnDELETE_Click(sender As Object, e As EventArgs) Handles btnDELETE.Click
        lblERRMSG.Text = ""
        lblERRMSG2.Text = ""

        txtTANABAN.Visible = True
        txtTANADAN.Visible = True
        txtJANCD.Visible = True

        ' On failure nothing is renumbered and the list is left unchanged.
        If D_TBAN_MEISAI_DEL(RENBAN) = False Then
            lblERRMSG.Text = "棚番データの更新に失敗しました"
            Exit Sub
        End If
        Dim DNJVAL As Integer
        DNJVAL = 0
        ' The array still holds the deleted record here, so its index can be found; if no D0010
        ' matches, numbering starts from 0.
        For I = 0 To D_TBAN_CNT - 1
            If D_TBAN_TB(I).D0010 = RENBAN Then
                DNJVAL = I
                Exit For
            End If
        Next
        '連番入れ替え
        For J = SELIDX + 1 To D_TBAN_CNT - 1
            Call D_TBAN_UPD(D_TBAN_TB(J).D0010, DNJVAL)
            DNJVAL += 1
        Next
        '必要変数をクリア
        lblMODE2.Visible = True
        pnlTANAICHI.Visible = False
        Call GAMEN_MODE(True)

        '*** 一覧表示 ***
        Me.lvwTanaDataList.Items.Clear()
        ' Called with the shelf and tier text boxes; if it returns False the list stays empty.
        If D_TBAN_GETALL(Me.txtTANABAN.Text, Me.txtTANADAN.Text, 0) = True Then
            For I = 0 To (D_TBAN_CNT - 1)
                Call lvwTanaDataList_ADD(D_TBAN_TB(I), Color.White)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Prints a per-department stock summary from M_BUMN_TB. The rows are read only after
    ''' M_BUMN_TANA_SYUKEI returns True; otherwise nothing is printed.
    ''' </summary>
    Private Sub btnSYUKEI_PRINT_Click(sender As Object, e As EventArgs)
        If M_BUMN_TANA_SYUKEI("") = False Then
            Exit Sub
        End If

        SYS_PRINT_TITLE = "棚卸集計表"
        SYS_PRINT_JOKEN = SYS_PRINT_TENMEI & "棚卸日：" & Me.lblTANADATE.Text
        SYS_PRINT_PAPER_SIZE = "A4"
        SYS_PRINT_PAPER_MUKI = "縦"
        SYS_PRINT_TITLE_ICHI = 0
        SYS_PRINT_HEADER = 1
        SYS_PRINT_KOUSU = 7
        SYS_PRINT_GYOHABA = 5
        SYS_PRINT_GYOMAX = 40

        ' Upper bound M_BUMN_CNT allows M_BUMN_CNT + 1 rows, which leaves room for the total row.
        ' Example: 4 departments fill rows 0–3 and the total goes in row 4.
        ReDim SYS_PRINT_KOUTB(SYS_PRINT_KOUSU)
        ReDim SYS_PRINT_SEIGYO(M_BUMN_CNT)
        ReDim SYS_PRINT_GYOTB(M_BUMN_CNT, SYS_PRINT_KOUSU)

        SYS_PRINT_KOUTB(0).KNAME = "部門コード"
        SYS_PRINT_KOUTB(0).KSIZE = 60
        SYS_PRINT_KOUTB(0).KTYPE = 1
        SYS_PRINT_KOUTB(1).KNAME = "部門名"
        SYS_PRINT_KOUTB(1).KSIZE = 150
        SYS_PRINT_KOUTB(1).KTYPE = 0
        SYS_PRINT_KOUTB(2).KNAME = "在庫金額"
        SYS_PRINT_KOUTB(2).KSIZE = 100
        SYS_PRINT_KOUTB(2).KTYPE = 1

        Dim GANKGT As Integer   '原価計
        Dim GYOSU As Integer    '行数

        GANKGT = 0
        GYOSU = 0

        For I = 0 To M_BUMN_CNT - 1
            SYS_PRINT_SEIGYO(I) = "L"
            SYS_PRINT_GYOTB(I, 0) = M_BUMN_TB(I).D0010
            SYS_PRINT_GYOTB(I, 1) = M_BUMN_TB(I).D0030
            SYS_PRINT_GYOTB(I, 2) = M_BUMN_TB(I).ZAIKO.ToString("#,0")

            ' The total adds up the raw ZAIKO values, not the formatted text placed in column 2.
            GANKGT = GANKGT + M_BUMN_TB(I).ZAIKO
            GYOSU = GYOSU + 1
        Next
        ' GYOSU equals M_BUMN_CNT here, so the total lands in the spare last row.
        SYS_PRINT_GYOTB(GYOSU, 0) = ""
        SYS_PRINT_GYOTB(GYOSU, 1) = "合  計"
        SYS_PRINT_GYOTB(GYOSU, 2) = GANKGT.ToString("#,0")
        GYOSU = GYOSU + 1

        SYS_PRINT_GYOSU = GYOSU
        SYS_BLACKBACK_FORM = "frm59帳票印刷"
        Dim frmBLACKBACK As New frm01BACKFORM
        frmBLACKBACK.ShowDialog()

    End Sub

    ''' <summary>
    ''' Asks for confirmation, then deletes all shelf data when the shelf box is empty or only that
    ''' shelf otherwise, and reports the result. Any exception goes to ERROR_MESSAGE.
    ''' </summary>
    Private Sub btnCLEAR_Click(sender As Object, e As EventArgs) Handles btnCLEAR.Click
        Try
            '確認メッセージを表示
            frm92KAKUNIN_DEFAULT = "YES"
            frm92KAKUNIN_TITLE = "確認"
            frm92KAKUNIN_MSG1 = "登録している棚番データを削除しますか？"
            If Me.txtTANABAN.Text = "" Then
                frm92KAKUNIN_MSG2 = "　　削除範囲　：　全て"
                frm92KAKUNIN_MSG3 = "（棚番指定で削除する場合は棚番を入力してください）"
            Else
                frm92KAKUNIN_MSG2 = "　　削除範囲　：　棚番 " & Me.txtTANABAN.Text
                frm92KAKUNIN_MSG3 = ""
            End If

            SYS_BLACKBACK_FORM = "frm92KAKUNIN"
            Dim frmBLACKBACK As New frm01BACKFORM
            frmBLACKBACK.ShowDialog()
            ' Any answer other than YES skips deletion, but the shelf box is still cleared and
            ' focused below.
            If frm92KAKUNIN_STS = "YES" Then
                If Me.txtTANABAN.Text = "" Then
                    If D_TBAN_DEL("") = False Then
                        lblERRMSG.Text = "棚番データのクリアに失敗しました"
                        ' A failed delete exits before the shelf box is cleared, so the entered
                        ' shelf stays for a retry.
                        Exit Sub
                    End If
                Else
                    If D_TBAN_DEL(Me.txtTANABAN.Text) = False Then
                        lblERRMSG.Text = "棚番データの削除に失敗しました"
                        Exit Sub
                    End If
                End If

                frm91KAKUNIN_TITLE = "確認"
                frm91KAKUNIN_MSG1 = "棚番データを削除しました。"
                If Me.txtTANABAN.Text = "" Then
                    frm91KAKUNIN_MSG2 = "　　削除範囲　：　全て"
                Else
                    frm91KAKUNIN_MSG2 = "　　削除範囲　：　棚番 " & Me.txtTANABAN.Text
                End If
                frm91KAKUNIN_MSG3 = ""

                SYS_BLACK1100_FORM = "frm91KAKUNIN"
                Dim frmBACKFRM2 As New frm03BACKFRM2
                frmBACKFRM2.ShowDialog()

                ' Only a full clear empties the list; after a single-shelf delete the list is not
                ' refreshed.
                If Me.txtTANABAN.Text = "" Then
                    '表示データをクリア
                    Me.lvwTanaDataList.Items.Clear()

                End If

            End If
            Me.txtTANABAN.Text = ""
            Me.txtTANABAN.Focus()
        Catch ex As Exception
            ERROR_MESSAGE(Me.Name, "btnCLEAR_Click", ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Prints the stocktaking sheet. It stops if D0040 = 99 rows remain, warns if today differs
    ''' from the stored date, loads every entry, and adds blank write-in rows per shelf. For each
    ''' real row it computes the page and line, writes them back to D_TBAN, and pads each shelf to a
    ''' page boundary.
    ''' </summary>
    Private Sub btnPRINT_MEISAI_Click(sender As Object, e As EventArgs) Handles btnPRINT_MEISAI.Click
        Dim KENSU As Integer

        KENSU = 0

        Try
            Dim MSTSTR As String
            '棚卸表実棚修正の追記在庫が残っているかをチェック
            MSTSTR = ""
            ' Counts rows whose D0040 is 99; per the warning below, these are rows added during
            ' stock correction that must be moved first.
            MSTSTR = MSTSTR & "SELECT COUNT(D0040) AS KENSU FROM D_TBAN WHERE D0040 = 99"

            RS_D_TBAN = MSTDB.Execute(MSTSTR)
            With RS_D_TBAN
                If .EOF = False Then
                    If IsDBNull(.Fields("KENSU").Value) = True Then
                        KENSU = 0
                    Else
                        KENSU = .Fields("KENSU").Value
                    End If
                End If
                .Close()
            End With

            If KENSU > 0 Then
                '警告文を表示
                frm91KAKUNIN_TITLE = "確認"
                frm91KAKUNIN_MSG1 = "棚卸表実棚修正で追加登録した棚番(棚段=99) が残って"
                frm91KAKUNIN_MSG2 = "います。"
                frm91KAKUNIN_MSG3 = "正しい棚番、棚段、棚位置に移動してください。"

                SYS_BLACK1100_FORM = "frm91KAKUNIN"
                Dim frmBACKFRM2 As New frm03BACKFRM2
                frmBACKFRM2.ShowDialog()

                Exit Sub

            End If


            ' The date check only warns; printing continues after the dialog closes.
            If M_SYSF_TB(83).PARA3 <> Now.ToString("yyyy/MM/dd") Then
                '警告文を表示
                frm91KAKUNIN_TITLE = "確認"
                frm91KAKUNIN_MSG1 = "本日は棚卸日（" & M_SYSF_TB(83).PARA3 & "）ではありませんので印刷"
                frm91KAKUNIN_MSG2 = "した理論在庫数は棚卸時点での在庫数ではありません。"
                frm91KAKUNIN_MSG3 = "（棚卸表は棚卸直前に印刷すると修正量を削減できます）"

                SYS_BLACK1100_FORM = "frm91KAKUNIN"
                Dim frmBACKFRM2 As New frm03BACKFRM2
                frmBACKFRM2.ShowDialog()
            End If

            ' Unlike the delete handler, this loads with 0 for every argument.
            If D_TBAN_GETALL(0, 0, 0) = False Then
                Exit Sub
            End If

            '棚番がない場合は処理を中止
            If D_TBAN_CNT = 0 Then
                '警告文を表示
                frm91KAKUNIN_TITLE = "確認"
                frm91KAKUNIN_MSG1 = "棚番が登録されていないので棚卸表を作成できません。"
                frm91KAKUNIN_MSG2 = ""
                frm91KAKUNIN_MSG3 = ""

                SYS_BLACK1100_FORM = "frm91KAKUNIN"
                Dim frmBACKFRM2 As New frm03BACKFRM2
                frmBACKFRM2.ShowDialog()

                Exit Sub

            End If

            Dim BFTANABAN As Integer
            Dim BDCNT As Integer

            ' Groups by D0030 and detects a new shelf when the value changes, so rows of one shelf
            ' must arrive adjacent to get a single write-in block.
            BFTANABAN = D_TBAN_TB(0).D0030
            BDCNT = 0
            For I = 0 To D_TBAN_CNT - 1
                If D_TBAN_TB(I).D0030 <> BFTANABAN Then
                    Dim ZANIRENSYU1 As Integer

                    ZANIRENSYU1 = 0
                    ' If the previous shelf already ends in a 99 row, write-in positions continue
                    ' after its D0050. Example: last D0050 3 adds positions 4–10, a shelf with no
                    ' 99 row gets 1–10, and D0050 of 10 or more adds none.
                    If D_TBAN_TB(I - 1).D0040 = 99 Then
                        ZANIRENSYU1 = D_TBAN_TB(I - 1).D0050
                    End If
                    For J = ZANIRENSYU1 To 9
                        D_TBAN.D0010 = 0
                        D_TBAN.D0020 = ""
                        D_TBAN.D0030 = D_TBAN_TB(I - 1).D0030
                        D_TBAN.D0040 = 99
                        D_TBAN.D0050 = J + 1
                        D_TBAN.D0060 = 0
                        D_TBAN.D0070 = 0
                        D_TBAN.D0080 = 0
                        D_TBAN.D0090 = 0
                        D_TBAN.D0100 = 0

                        ' The array grows one element per row; BDCNT is both the next index and
                        ' the running count.
                        ReDim Preserve D_TBAN2_TB(BDCNT)
                        D_TBAN2_TB(BDCNT) = D_TBAN
                        BDCNT = BDCNT + 1

                    Next
                    BFTANABAN = D_TBAN_TB(I).D0030
                End If

                ReDim Preserve D_TBAN2_TB(BDCNT)
                D_TBAN2_TB(BDCNT) = D_TBAN_TB(I)
                BDCNT = BDCNT + 1

            Next

            Dim ZANIRENSYU As Integer
            ' The final shelf never triggers the change test in the loop, so its write-in rows are
            ' added here.
            If D_TBAN_CNT > 0 Then
                ZANIRENSYU = 0
                If D_TBAN_TB(D_TBAN_CNT - 1).D0040 = 99 Then
                    ZANIRENSYU = D_TBAN_TB(D_TBAN_CNT - 1).D0050
                End If

                For J = ZANIRENSYU To 9
                    D_TBAN.D0010 = 0
                    D_TBAN.D0020 = ""
                    D_TBAN.D0030 = D_TBAN_TB(D_TBAN_CNT - 1).D0030
                    D_TBAN.D0040 = 99
                    D_TBAN.D0050 = J + 1
                    D_TBAN.D0060 = 0
                    D_TBAN.D0070 = 0
                    D_TBAN.D0080 = 0
                    D_TBAN.D0090 = 0
                    D_TBAN.D0100 = 0

                    ReDim Preserve D_TBAN2_TB(BDCNT)
                    D_TBAN2_TB(BDCNT) = D_TBAN
                    BDCNT = BDCNT + 1

                Next
            End If

            D_TBAN2_CNT = BDCNT

            txtTANABAN.Focus()

            SYS_PRINT_TITLE = "棚　卸　表"
            SYS_PRINT_JOKEN = SYS_PRINT_TENMEI & "棚卸日：" & Me.lblTANADATE.Text
            SYS_PRINT_JOKEN = SYS_PRINT_JOKEN & "　　　"
            SYS_PRINT_COMENT = "　　　　　　　※原価は税込額"

            SYS_PRINT_PAPER_SIZE = "A4"
            SYS_PRINT_PAPER_MUKI = "縦"
            SYS_PRINT_TITLE_ICHI = 0
            SYS_PRINT_HEADER = 1
            SYS_PRINT_GYOHABA = 5
            SYS_PRINT_GYOMAX = 40
            SYS_PRINT_KOUSU = 9

            ReDim SYS_PRINT_KOUTB(SYS_PRINT_KOUSU)
            ' Five times the row count leaves room for the page-filling rows added at shelf
            ' breaks.
            ReDim SYS_PRINT_SEIGYO(D_TBAN2_CNT * 5)
            ReDim SYS_PRINT_GYOTB(D_TBAN2_CNT * 5, SYS_PRINT_KOUSU)
            ReDim SYS_PRINT_BREKE(D_TBAN2_CNT * 5)

            SYS_PRINT_KOUTB(0).KNAME = "棚段"
            SYS_PRINT_KOUTB(0).KSIZE = 20
            SYS_PRINT_KOUTB(0).KTYPE = 1
            SYS_PRINT_KOUTB(1).KNAME = "位置"
            SYS_PRINT_KOUTB(1).KSIZE = 15
            SYS_PRINT_KOUTB(1).KTYPE = 1
            SYS_PRINT_KOUTB(2).KNAME = "ＪＡＮコード"
            SYS_PRINT_KOUTB(2).KSIZE = 95
            SYS_PRINT_KOUTB(2).KTYPE = 0
            SYS_PRINT_KOUTB(3).KNAME = "商品名"
            SYS_PRINT_KOUTB(3).KSIZE = 280
            SYS_PRINT_KOUTB(3).KTYPE = 0
            SYS_PRINT_KOUTB(4).KNAME = "原価"
            SYS_PRINT_KOUTB(4).KSIZE = 50
            SYS_PRINT_KOUTB(4).KTYPE = 1
            SYS_PRINT_KOUTB(5).KNAME = "在庫数"
            SYS_PRINT_KOUTB(5).KSIZE = 30
            SYS_PRINT_KOUTB(5).KTYPE = 1
            SYS_PRINT_KOUTB(6).KNAME = ""
            SYS_PRINT_KOUTB(6).KSIZE = 3
            SYS_PRINT_KOUTB(6).KTYPE = 1
            SYS_PRINT_KOUTB(7).KNAME = "在庫金額"
            SYS_PRINT_KOUTB(7).KSIZE = 55
            SYS_PRINT_KOUTB(7).KTYPE = 1
            SYS_PRINT_KOUTB(8).KNAME = "実棚数"
            SYS_PRINT_KOUTB(8).KSIZE = 30
            SYS_PRINT_KOUTB(8).KTYPE = 1

            For I = 0 To D_TBAN2_CNT - 1
                ' KENSU is 0 again here, because the count check above exits whenever it is
                ' positive; from here on it is the output row index.
                SYS_PRINT_SEIGYO(KENSU) = "L"

                SYS_PRINT_BREKE(KENSU) = "棚番:" & D_TBAN2_TB(I).D0030
                ' Padding rows have D0040 99 and an empty D0020. They print only a position
                ' number, with "追記" on position 1, and are never written back to the database.
                If D_TBAN2_TB(I).D0040 = 99 And D_TBAN2_TB(I).D0020 = "" Then
                    If D_TBAN2_TB(I).D0050 = 1 Then
                        SYS_PRINT_GYOTB(KENSU, 0) = "追記"
                    Else
                        SYS_PRINT_GYOTB(KENSU, 0) = ""
                    End If

                    SYS_PRINT_GYOTB(KENSU, 1) = D_TBAN2_TB(I).D0050
                    '棚はすべて印刷、追加行は行項だけ、在庫は０
                    SYS_PRINT_GYOTB(KENSU, 2) = ""
                    SYS_PRINT_GYOTB(KENSU, 3) = ""
                    SYS_PRINT_GYOTB(KENSU, 4) = ""
                    SYS_PRINT_GYOTB(KENSU, 5) = ""
                    SYS_PRINT_GYOTB(KENSU, 6) = ""
                    SYS_PRINT_GYOTB(KENSU, 7) = ""
                    SYS_PRINT_GYOTB(KENSU, 8) = ""
                    KENSU = KENSU + 1
                Else
                    ' A D0040 99 row that has a JAN code is a real entry, labelled like a write-in
                    ' row but printed with full data.
                    If D_TBAN2_TB(I).D0040 = 99 Then
                        If D_TBAN2_TB(I).D0050 = 1 Then
                            SYS_PRINT_GYOTB(KENSU, 0) = "追記"
                        Else
                            SYS_PRINT_GYOTB(KENSU, 0) = ""
                        End If
                    Else
                        SYS_PRINT_GYOTB(KENSU, 0) = D_TBAN2_TB(I).D0040
                    End If

                    SYS_PRINT_GYOTB(KENSU, 1) = D_TBAN2_TB(I).D0050
                    SYS_PRINT_GYOTB(KENSU, 2) = D_TBAN2_TB(I).D0020
                    SYS_PRINT_GYOTB(KENSU, 3) = D_TBAN2_TB(I).HINME
                    SYS_PRINT_GYOTB(KENSU, 4) = D_TBAN2_TB(I).GENKA.ToString("#,0")

                    SYS_PRINT_GYOTB(KENSU, 5) = D_TBAN2_TB(I).D0090.ToString("#,0")
                    ' The divisor-style value in D0080 is shown in parentheses only when it is not
                    ' 1.
                    If D_TBAN2_TB(I).D0080 = 1 Then
                        SYS_PRINT_GYOTB(KENSU, 6) = ""
                    Else
                        SYS_PRINT_GYOTB(KENSU, 6) = "(" & D_TBAN2_TB(I).D0080.ToString & ")"
                    End If
                    ' Stock amount is GENKA × D0090; the quantity column shows D0090.
                    SYS_PRINT_GYOTB(KENSU, 7) = (D_TBAN2_TB(I).GENKA * D_TBAN2_TB(I).D0090).ToString("#,0")

                    ' The actual-count column is filled only when SYS_TANA_TITLE matches;
                    ' otherwise it stays blank.
                    If SYS_TANA_TITLE = "棚卸表実棚修正" Then
                        SYS_PRINT_GYOTB(KENSU, 8) = D_TBAN2_TB(I).D0100.ToString("#,0")
                    End If

                    KENSU = KENSU + 1

                    Dim KENSU2 As Integer
                    Dim KENSU3 As Integer
                    '行数を改ページに考慮してページ数を計算
                    KENSU2 = KENSU \ SYS_PRINT_GYOMAX
                    KENSU3 = KENSU - (KENSU2 * SYS_PRINT_GYOMAX)
                    If KENSU3 = 0 Then
                        D_TBAN2_TB(I).D0060 = KENSU2
                        D_TBAN2_TB(I).D0070 = SYS_PRINT_GYOMAX
                    Else
                        D_TBAN2_TB(I).D0060 = KENSU2 + 1
                        D_TBAN2_TB(I).D0070 = KENSU3
                    End If

                    MSTSTR = ""
                    MSTSTR = MSTSTR & "UPDATE D_TBAN"
                    MSTSTR = MSTSTR & "   SET D0060 =  " & D_TBAN2_TB(I).D0060
                    MSTSTR = MSTSTR & "     , D0070 =  " & D_TBAN2_TB(I).D0070
                    MSTSTR = MSTSTR & "     , D0080 =  " & D_TBAN2_TB(I).D0080
                    MSTSTR = MSTSTR & "     , D0090 =  " & D_TBAN2_TB(I).D0090
                    MSTSTR = MSTSTR & "     , D0100 =  " & D_TBAN2_TB(I).D0100
                    MSTSTR = MSTSTR & " WHERE D0010 =  " & D_TBAN2_TB(I).D0010

                    ' Page and line are stored for each real entry as it is laid out, before the
                    ' print form is shown.
                    MSTDB.Execute(MSTSTR)
                End If

                If I < D_TBAN2_CNT - 1 Then
                    ' When the next row belongs to another shelf, blank rows carrying the current
                    ' break label fill the rest of the page. Example: KENSU 45 gives (40 − 5) Mod
                    ' 40 − 1 = 34, so 35 rows are added and KENSU reaches 80. At KENSU 80 the
                    ' value is −1 and no rows are added.
                    If SYS_PRINT_BREKE(KENSU - 1) <> "棚番:" & D_TBAN2_TB(I + 1).D0030 Then
                        '新しい棚の場合在庫０で印刷
                        Dim KENSU5 As Integer
                        Dim KENSU6 As Integer

                        KENSU5 = KENSU \ SYS_PRINT_GYOMAX
                        KENSU6 = (SYS_PRINT_GYOMAX - (KENSU - (SYS_PRINT_GYOMAX * KENSU5))) Mod SYS_PRINT_GYOMAX - 1
                        For J = 0 To KENSU6
                            SYS_PRINT_BREKE(KENSU) = SYS_PRINT_BREKE(KENSU - 1)
                            KENSU = KENSU + 1
                        Next

                    End If
                End If

            Next
            ' The row count includes the padding rows, which have break labels but no cell text.
            SYS_PRINT_GYOSU = KENSU

            SYS_BLACKBACK_FORM = "frm59帳票印刷"
            Dim frmBLACKBACK As New frm01BACKFORM
            frmBLACKBACK.ShowDialog()

        Catch ex As Exception
            ' The row index reached is added to the message, to show how far layout got.
            ERROR_MESSAGE(Me.Name, "btnPRINT_MEISAI_Click", ex.Message & " " & KENSU)
        End Try

    End Sub

End Class
