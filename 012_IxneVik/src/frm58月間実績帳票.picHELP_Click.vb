' Opens a help document chosen by the current print mode when the help picture is clicked, so one
' form serves many report types. SYS_PRINT_MODE, which is not declared in this class, picks the
' PDF file name, and that name is passed to HELP_GAMEN together with the mode itself.
Partial Public Class frm58月間実績帳票
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' SYS_PRINT_MODE is matched against the literal report-name strings in the cases below. A mode
    ''' not listed reaches End Select without any call or message, so clicking help then does
    ''' nothing.
    ''' </summary>
    Private Sub picHELP_Click(sender As Object, e As EventArgs) Handles picHELP.Click
        Select Case SYS_PRINT_MODE
            Case "未収金一覧"
                Call HELP_GAMEN(SYS_PRINT_MODE, "H02_07.pdf")
            Case "調剤売上一覧"
                Call HELP_GAMEN(SYS_PRINT_MODE, "H02_08.pdf")
            Case "売掛金一覧"
                Call HELP_GAMEN(SYS_PRINT_MODE, "H02_09.pdf")
            Case "患者売上一覧"
            ' The cashless and QR-code payment listings share the same help file H02_10.pdf, while
            ' the credit listing uses its own H02_10B.pdf.
            Case "キャッシュレス一覧"
                Call HELP_GAMEN(SYS_PRINT_MODE, "H02_10.pdf")
            Case "クレジット一覧"
                Call HELP_GAMEN(SYS_PRINT_MODE, "H02_10B.pdf")
            Case "ＱＲコード決済一覧"
                Call HELP_GAMEN(SYS_PRINT_MODE, "H02_10.pdf")
            Case "受付順患者一覧"
                Call HELP_GAMEN(SYS_PRINT_MODE, "H02_15.pdf")
            Case "レジ日計表（A4版）"
                Call HELP_GAMEN(SYS_PRINT_MODE, "H02_01_13.pdf")
            Case "店舗会計明細"
                Call HELP_GAMEN(SYS_PRINT_MODE, "H02_01_14.pdf")
            Case "現金出納帳"
                Call HELP_GAMEN(SYS_PRINT_MODE, "H04_02.pdf")
            Case "月間実績集計"
                Call HELP_GAMEN(SYS_PRINT_MODE, "H08_01.pdf")
            Case "売上仕入月報"
                Call HELP_GAMEN(SYS_PRINT_MODE, "H08_02.pdf")
            Case "仕入月報"
                Call HELP_GAMEN(SYS_PRINT_MODE, "H08_03.pdf")
            Case "売上入金管理表"
                Call HELP_GAMEN(SYS_PRINT_MODE, "H08_04.pdf")
            Case "ＯＴＣ月別売上"
                Call HELP_GAMEN(SYS_PRINT_MODE, "H08_08.pdf")
            Case "ＯＴＣ管理表"
                Call HELP_GAMEN(SYS_PRINT_MODE, "H08_09.pdf")
            Case "ＯＴＣ仕入先別集計表"
                Call HELP_GAMEN(SYS_PRINT_MODE, "H08_10.pdf")
            Case "ＯＴＣ値引管理表"
                Call HELP_GAMEN(SYS_PRINT_MODE, "H08_11.pdf")
            Case "日別調剤報酬"
                Call HELP_GAMEN(SYS_PRINT_MODE, "H08_15.pdf")
            Case "保険種別別実績"
                Call HELP_GAMEN(SYS_PRINT_MODE, "H08_16.pdf")
            Case "薬剤師別実績"
                Call HELP_GAMEN(SYS_PRINT_MODE, "H08_17.pdf")
            Case "医療機関別実績"
                Call HELP_GAMEN(SYS_PRINT_MODE, "H08_18.pdf")
            Case "時間帯別実績"
                Call HELP_GAMEN(SYS_PRINT_MODE, "H08_19.pdf")
            Case "年齢・性別実績"
                Call HELP_GAMEN(SYS_PRINT_MODE, "H08_20.pdf")
            Case "企画実績集計表"
                Call HELP_GAMEN(SYS_PRINT_MODE, "H07_05.pdf")
        End Select

    End Sub

End Class
