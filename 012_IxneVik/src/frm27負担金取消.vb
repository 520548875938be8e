''' <summary>
''' A dialog that applies one of two actions to the record selected by
''' D_KANJYA_RIREKI_TB(D_KANJYA_RIREKI_SEL). The two picture pairs act as a radio choice: clicking
''' an OFF picture shows one ON picture and hides the other, and btnKAKUTEI_Click reads which ON
''' picture is visible. The first action runs two UPDATE statements through MSTDB. The second fills
''' the shared D_UTRI, D_UMEI and D_URIF structures, inserts them, then calls MISYU_URIAGE_KOUSIN
''' and RECEIPT_BUFF_CLEAR. SYS_RZPT_DELRET is cleared on load and set to "OK" only when an action
''' completes, so it tells code that reads it afterwards whether anything was applied.
''' </summary>
Public Class frm27負担金取消


    ''' <summary>
    ''' Images and form size are scaled only when SYS_BAI_RITSU differs from 1, with frm00MAIN
    ''' passed in for the resize.
    ''' </summary>
    Private Sub frm27負担金取消_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        If SYS_BAI_RITSU <> 1 Then
            btnCANCEL.Image = Magnify(btnCANCEL.Image, SYS_BAI_RITSU, Drawing2D.InterpolationMode.HighQualityBicubic)
            btnKAKUTEI.Image = Magnify(btnKAKUTEI.Image, SYS_BAI_RITSU, Drawing2D.InterpolationMode.HighQualityBicubic)
            resizeForm(frm00MAIN, Me, Me.Height, Me.Width)
        End If

        lblERRMSG.Text = ""
        btnFOCUS.Top = 1000
        ' Reset here so that closing by Cancel, or after an error, leaves the result flag empty.
        SYS_RZPT_DELRET = ""
    End Sub

    ''' <summary>
    ''' Only this handler clears lblERRMSG; selecting the other option keeps any message already
    ''' shown.
    ''' </summary>
    Private Sub picTORIKESHI_OFF_Click(sender As System.Object, e As System.EventArgs) Handles picTORIKESHI_OFF.Click
        lblERRMSG.Text = ""
        picTORIKESHI_ON.Visible = True
        picKEIHI_ON.Visible = False
    End Sub

    Private Sub picKEIHI_OFF_Click(sender As System.Object, e As System.EventArgs) Handles picKEIHI_OFF.Click
        picTORIKESHI_ON.Visible = False
        picKEIHI_ON.Visible = True
    End Sub

    ''' <summary>
    ''' Exactly one branch runs, chosen by which ON picture is visible; every failure path writes
    ''' lblERRMSG and returns with the form still open.
    ''' </summary>
    Private Sub btnKAKUTEI_Click(sender As System.Object, e As System.EventArgs) Handles btnKAKUTEI.Click

        Dim shinki As String
        Dim futan As Integer
        Dim soln As String
        lblERRMSG.Text = ""
        Try
            If picTORIKESHI_ON.Visible = True Then
                shinki = D_KANJYA_RIREKI_TB(D_KANJYA_RIREKI_SEL).SHINKI
                futan = D_KANJYA_RIREKI_TB(D_KANJYA_RIREKI_SEL).FUTAN
                soln = D_KANJYA_RIREKI_TB(D_KANJYA_RIREKI_SEL).SOLN
                Dim SQL As String
                SQL = ""
                TraceOut("** 未収金取消 **", 0)
                SQL = ""
                ' Flags matching D_UMEI rows by changing D1090 from '0' to '1'; because D1090 =
                ' '0' is part of the WHERE, running it again matches no rows. The values are
                ' joined straight into the SQL text.
                SQL = SQL & "UPDATE D_UMEI SET D1090 = '1'"
                SQL = SQL & " WHERE D0010 = '" & SYS_EDATE & "'"
                SQL = SQL & "   AND D0030 =  88888"
                SQL = SQL & "   AND D1000 = '" & D_KANJYA_RIREKI_TB(D_KANJYA_RIREKI_SEL).SYNUM & "'"
                SQL = SQL & "   AND D1020 =  " & D_KANJYA_RIREKI_TB(D_KANJYA_RIREKI_SEL).KANJA
                SQL = SQL & "   AND D1090 = '0'"
                TraceOut("** " & SQL, 0)
                MSTDB.Execute(SQL)
                SQL = ""
                ' Zeroes D1080 and writes the record's FUTAN into D1090 for the DM_RZPT row keyed
                ' by KANJA and SYNUM.
                SQL = SQL & "UPDATE DM_RZPT SET"
                SQL = SQL & "  D1080 = 0"
                SQL = SQL & ", D1090 = " & futan
                SQL = SQL & " WHERE D0010 =  " & D_KANJYA_RIREKI_TB(D_KANJYA_RIREKI_SEL).KANJA
                SQL = SQL & "   AND D0020 = '" & D_KANJYA_RIREKI_TB(D_KANJYA_RIREKI_SEL).SYNUM & "'"
                TraceOut("** " & SQL, 0)
                MSTDB.Execute(SQL)
                ' Set only after both Execute calls return without an exception.
                SYS_RZPT_DELRET = "OK"
                Me.Close()


            ElseIf picKEIHI_ON.Visible = True Then

                ' bunkibi is 1 when the record's CHDAT is earlier than SYS_EDATE, otherwise 0; it
                ' feeds the second D_UTRI row and picks the D_URIF column that receives the
                ' amount.
                Dim bunkibi As Integer = 0
                If D_KANJYA_RIREKI_TB(D_KANJYA_RIREKI_SEL).CHDAT < SYS_EDATE Then
                    bunkibi = 1
                End If

                ' Outstanding amount, e.g. FUTAN 1500 and PAID 500 give Gaku 1000; every row
                ' written below uses this value.
                Dim Gaku As Integer = D_KANJYA_RIREKI_TB(D_KANJYA_RIREKI_SEL).FUTAN - D_KANJYA_RIREKI_TB(D_KANJYA_RIREKI_SEL).PAID

                ' All three record kinds copy EDATE, TRMNO and RESNO from this header, so they
                ' share one receipt number from GET_RECEIPT_NO.
                URIAGE_MAIN.EDATE = SYS_EDATE
                URIAGE_MAIN.TRMNO = SYS_POS_NO
                URIAGE_MAIN.RESNO = GET_RECEIPT_NO(1, False)
                URIAGE_MAIN.KAINO = SYS_KAISETSU
                URIAGE_MAIN.SDATE = Now.ToString("yyyyMMdd")
                URIAGE_MAIN.STIME = Now.ToString("HHmm")
                'D_UTRI
                D_UTRI.D0010 = URIAGE_MAIN.EDATE
                D_UTRI.D0020 = URIAGE_MAIN.TRMNO
                D_UTRI.D0030 = URIAGE_MAIN.RESNO
                D_UTRI.D0040 = 99
                D_UTRI.D0045 = 0
                D_UTRI.D0050 = "01"
                D_UTRI.D0055 = 1
                D_UTRI.D0060 = Gaku
                D_UTRI.D0070 = 0
                D_UTRI.D0080 = 0
                D_UTRI.D0090 = ""
                ' A failed insert returns at once; the method does not undo rows already inserted
                ' earlier in this branch.
                If D_UTRI_INS() = False Then
                    lblERRMSG.Text = "経費計上データの作成に失敗しました"
                    Exit Sub
                End If
                D_UTRI.D0010 = URIAGE_MAIN.EDATE
                D_UTRI.D0020 = URIAGE_MAIN.TRMNO
                D_UTRI.D0030 = URIAGE_MAIN.RESNO
                D_UTRI.D0040 = 9
                D_UTRI.D0045 = bunkibi
                D_UTRI.D0050 = "01"
                D_UTRI.D0055 = 0
                D_UTRI.D0060 = Gaku * -1
                D_UTRI.D0070 = 0
                D_UTRI.D0080 = 0
                D_UTRI.D0090 = ""
                If D_UTRI_INS() = False Then
                    lblERRMSG.Text = "経費計上データの作成に失敗しました"
                    Exit Sub
                End If
                'D_UMEI
                D_UMEI.D0010 = URIAGE_MAIN.EDATE
                D_UMEI.D0020 = URIAGE_MAIN.TRMNO
                D_UMEI.D0030 = URIAGE_MAIN.RESNO
                D_UMEI.D0040 = 1
                D_UMEI.D0050 = 999
                D_UMEI.D0060 = ""
                D_UMEI.D0070 = "調剤入金"
                D_UMEI.D0080 = 1
                D_UMEI.D0090 = Gaku
                D_UMEI.D0100 = 0
                D_UMEI.D0110 = "4"
                D_UMEI.D0115 = 0
                D_UMEI.D0120 = "0000000000000000"
                D_UMEI.D0130 = "0"
                D_UMEI.D0140 = 0
                D_UMEI.D0150 = Gaku
                D_UMEI.D0160 = 0
                D_UMEI.D0170 = 0
                D_UMEI.D0180 = 0
                D_UMEI.D0190 = 0
                D_UMEI.D0200 = 0
                D_UMEI.D0210 = 0
                D_UMEI.D0220 = 0
                D_UMEI.D0230 = 0
                D_UMEI.D0240 = Gaku
                D_UMEI.D0250 = 0
                D_UMEI.D0260 = 0
                D_UMEI.D0270 = Gaku
                D_UMEI.D1000 = D_KANJYA_RIREKI_TB(D_KANJYA_RIREKI_SEL).SYNUM
                D_UMEI.D1010 = 0
                D_UMEI.D1020 = D_KANJYA_RIREKI_TB(D_KANJYA_RIREKI_SEL).KANJA
                D_UMEI.D1030 = ""
                D_UMEI.D1040 = ""
                D_UMEI.D1050 = ""
                D_UMEI.D1060 = 0
                D_UMEI.D1070 = 0
                D_UMEI.D1080 = 0
                D_UMEI.D1090 = "0"
                D_UMEI.D1100 = "0"
                D_UMEI.D1110 = 0
                D_UMEI.D1120 = Now.ToString("HH")
                D_UMEI.D1130 = ""
                D_UMEI.D1140 = 0
                D_UMEI.D1150 = D_KANJYA_RIREKI_TB(D_KANJYA_RIREKI_SEL).HIYOU_KUBUN
                D_UMEI.D1160 = ""
                D_UMEI.D1170 = 0
                D_UMEI.D1180 = 0
                D_UMEI.D1190 = 0
                If D_UMEI_INS() = False Then
                    lblERRMSG.Text = "経費計上データの作成に失敗しました"
                    Exit Sub
                End If
                'D_URIF
                D_URIF.D0010 = URIAGE_MAIN.EDATE
                D_URIF.D0020 = URIAGE_MAIN.TRMNO
                D_URIF.D0025 = URIAGE_MAIN.KAINO
                D_URIF.D0030 = URIAGE_MAIN.RESNO
                D_URIF.D0040 = URIAGE_MAIN.SDATE
                D_URIF.D0050 = URIAGE_MAIN.STIME
                D_URIF.D0060 = "0"
                D_URIF.D0070 = "0"
                D_URIF.D0080 = "0"
                D_URIF.D0085 = "0"
                D_URIF.D0090 = 0
                D_URIF.D0095 = ""
                D_URIF.D0100 = SYS_TANTOU.D0010
                D_URIF.D0110 = 1
                D_URIF.D0120 = 0
                D_URIF.D0130 = 0
                ' The hour from STIME gets 24 added when M_SYSF_TB(33).PARA1 is greater than the
                ' HHmm text, e.g. PARA1 "0500" with STIME "0230" gives 2 + 24 = 26, while STIME
                ' "1430" gives 14.
                D_URIF.D0140 = CInt(Mid(URIAGE_MAIN.STIME, 1, 2))
                If M_SYSF_TB(33).PARA1 > Mid(URIAGE_MAIN.STIME, 1, 4) Then
                    D_URIF.D0140 = D_URIF.D0140 + 24
                End If
                D_URIF.D0150 = 0
                D_URIF.D0160 = SYS_SUBPOS_NO
                D_URIF.D0200 = ""
                D_URIF.D0210 = 0
                D_URIF.D0220 = 0
                D_URIF.D0225 = 0
                D_URIF.D0230 = 0
                D_URIF.D0240 = 0
                D_URIF.D0300 = 0
                D_URIF.D0310 = 0
                D_URIF.D0320 = 0
                D_URIF.D0330 = 0
                D_URIF.D0340 = 0
                D_URIF.D0350 = 0
                D_URIF.D0360 = 0
                D_URIF.D0365 = 0
                D_URIF.D0366 = 0
                D_URIF.D0367 = 0
                D_URIF.D0368 = 0
                D_URIF.D0369 = 0
                D_URIF.D0370 = 0
                D_URIF.D0375 = 0
                D_URIF.D0380 = 0
                D_URIF.D0385 = 0
                D_URIF.D0386 = 0
                D_URIF.D0387 = 0
                D_URIF.D0388 = 0
                D_URIF.D0389 = 0
                D_URIF.D0390 = 0
                D_URIF.D0395 = 0
                D_URIF.D0400 = 0
                ' The amount is placed in D0412 when bunkibi is 1 and in D0410 otherwise; the
                ' other column gets 0.
                If bunkibi = 1 Then
                    D_URIF.D0410 = 0
                    D_URIF.D0412 = Gaku
                Else
                    D_URIF.D0410 = Gaku
                    D_URIF.D0412 = 0
                End If
                D_URIF.D0414 = 0
                D_URIF.D0416 = 0
                D_URIF.D0418 = 0
                D_URIF.D0420 = Gaku
                D_URIF.D0430 = 0
                D_URIF.D0440 = Gaku
                D_URIF.D0500 = "0"
                D_URIF.D0510 = 0
                D_URIF.D0520 = 0
                D_URIF.D1010 = 0
                ' Taken from D_UMEI so the header and the detail row carry the same KANJA value.
                D_URIF.D1020 = D_UMEI.D1020
                D_URIF.D1030 = ""
                D_URIF.D1040 = ""
                D_URIF.D1050 = ""
                D_URIF.D1060 = ""
                If D_URIF_INSERT() = False Then
                    lblERRMSG.Text = "経費計上データの作成に失敗しました"
                    Exit Sub
                End If
                ' Runs only after all four inserts have succeeded and receives the same KANJA and
                ' SYNUM pair.
                If MISYU_URIAGE_KOUSIN(D_UMEI.D1020, D_UMEI.D1000) = False Then
                    lblERRMSG.Text = "DM_RSPT未収金高の更新に失敗しました"
                    Exit Sub
                End If
                TraceOut("レシートバッファクリア", 1)
                ' The receipt buffer is cleared only on the full success path, just before the
                ' flag is set and the form closes.
                Call RECEIPT_BUFF_CLEAR()
                SYS_RZPT_DELRET = "OK"
                Me.Close()

            Else
                ' Reached when neither ON picture is visible, so nothing is written.
                lblERRMSG.Text = "削除方法を選んでください。"
            End If
        Catch ex As Exception
            ' The full exception text goes to the trace and only its Message is shown; the form
            ' stays open.
            TraceOut("** " & ex.ToString(), 0)
            lblERRMSG.Text = ex.Message
        End Try

    End Sub

    ''' <summary>
    ''' Closes without touching SYS_RZPT_DELRET, which keeps the empty value set in Load.
    ''' </summary>
    Private Sub btnCANCEL_Click(sender As System.Object, e As System.EventArgs) Handles btnCANCEL.Click
        Me.Close()
    End Sub

    Private Sub picHELP_Click(sender As System.Object, e As System.EventArgs) Handles picHELP.Click
        ' Opens help using the form's title text and a fixed PDF file name.
        HELP_GAMEN(lblTITLE.Text, "H01_57.pdf")
    End Sub
End Class
