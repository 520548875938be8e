' Edits the assignment of one key on a register key layout, held in the shared M_PSET record and
' saved to the M_PSET table. On load, the form uses frm81MNT_キー割付_KUBUN (商品, 部門, 単品値引, 小計値引 or
' 支払方法) to lay out the controls, fill the pick list and show the name for the code currently
' stored in M_PSET. The user picks a row or types a code, then confirms with btnHENKO, F12 or the
' numeric plus key. Confirming fills the M_PSET key columns, inserts or updates the table row,
' sets SYS_MSTUPD_FLG and returns "OK" through frm81MNT_キー割付_RET, while cancel returns "CANCEL".
' Colors are exchanged with a modal picker through frm81MNT_キー割付_COLOR as "r,g,b" text, and
' SYS_FORM_NAME is saved on load and restored on close.
Option Explicit On


Public Class frm81MNT_キー割付
    Private Sub frm81MNT_キー割付_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        '基準画面比との倍率が１以外なら、コントロールのサイズ比率を計算し、リサイズする--------------START
        If SYS_BAI_RITSU <> 1 Then
            btnCANCEL.Image = Magnify(btnCANCEL.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)
            btnTSUIKA.Image = Magnify(btnTSUIKA.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)
            btnHENKO.Image = Magnify(btnHENKO.Image, SYS_BAI_RITSU, System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic)
            resizeForm(frm00MAIN, Me, Me.Height, Me.Width)
        End If
        '基準画面比との倍率が１以外なら、コントロールのサイズ比率を計算し、リサイズする--------------END


        TraceOut("【" & Me.Name & "】開始", 0)

        ' The caller's form name is saved before SYS_FORM_NAME is overwritten, so that
        ' ME_FormClosing can restore it; reversing these two lines would lose the caller's name.
        SYS_FORM_NAME_SAV2 = SYS_FORM_NAME
        SYS_FORM_NAME = Me.Name

        lblMENU_TITLE.Text = frm81MNT_キー割付_KUBUN & "の割付"
        lblTABNO.Text = M_PTAB_SEL
        ' M_PKEY_SEL is treated as zero-based: the same +1 is applied when D0030 is built on
        ' confirm, so M_PKEY_SEL 4 is shown and stored as key 5.
        lblKEYNO.Text = M_PKEY_SEL + 1

        ' Panel4 is hidden by default, and only the 支払方法 branch makes it visible again.
        Panel4.Visible = False
        Select Case frm81MNT_キー割付_KUBUN
            Case "商品"


                Me.Left = 200
                Me.Width = 960
                Panel2.Width = 960

                Panel1.Visible = True
                lblKUBUN.Visible = False

                lblKEYTTL.Text = "商品コード"

                cmbBUMON.Items.Clear()
                '品種名称コンボに読込
                For I_loop = 0 To M_BUMN_CNT - 1

                    '属性が２の場合
                    If M_BUMN_TB(I_loop).D0020 = 2 Then

                        '部門名称をコンボに追加する
                        cmbBUMON.Items.Add(M_BUMN_TB(I_loop).D0010 & " " & M_BUMN_TB(I_loop).D0030)

                    End If
                Next

                ' The list view is cleared just below, so in product mode it stays empty until a
                ' department is chosen or a kana search is run.
                cmbBUMON.SelectedIndex = -1

                txtKEN_KANA.Text = ""

                txtCODE.Width = 170
                txtCODE.MaxLength = 13

                lblRETSU1.Width = 125
                lblRETSU2.Width = 359
                lblRETSU2.Left = 146

                lblKEISEN1.Left = 145

                Panel3.Left = 540

                lvwICHIRAN.Width = 485

                lvwICHIRAN.Items.Clear()
                lvwICHIRAN.Columns(1).Width = 125
                lvwICHIRAN.Columns(2).Width = 340

                ' When the stored key type is not product ("1"), the old code and key-top text are
                ' cleared, so a code from another table is not shown or saved as a product code.
                If M_PSET.D0040 <> "1" Then
                    M_PSET.D0040 = "1"
                    M_PSET.D0050 = ""
                    M_PSET.D0060 = ""
                End If

            Case "部門"

                Panel1.Visible = False

                lblKUBUN.Visible = False

                lblKEYTTL.Text = "部門コード"

                txtCODE.Width = 50
                txtCODE.MaxLength = 3

                lblRETSU1.Width = 72
                lblRETSU2.Left = 91
                lblRETSU2.Width = 259

                lblKEISEN1.Left = 91

                lvwICHIRAN.Items.Clear()
                lvwICHIRAN.Columns(1).Width = 72
                lvwICHIRAN.Columns(2).Width = 250

                ' M_BUMN_GETALL reloads M_BUMN_TB, and the rows are added in table order;
                ' lvwICHIRAN_Click depends on that order, because it uses the row index straight
                ' into M_BUMN_TB.
                If M_BUMN_GETALL("") = True Then
                    For I_LOOP = 0 To M_BUMN_CNT - 1
                        ' Each row has three columns: an empty first column, then the code, then
                        ' the name; only columns 1 and 2 are given widths.
                        lvwICHIRAN.Items.Add(New ListViewItem(New String() {New String(CType("", Char())), New String(CType(CStr(M_BUMN_TB(I_LOOP).D0010), Char())), New String(CType(M_BUMN_TB(I_LOOP).D0030, Char()))}))
                    Next
                End If


                ' The same type reset as for products is applied, using type "2" for departments.
                If M_PSET.D0040 <> "2" Then
                    M_PSET.D0040 = "2"
                    M_PSET.D0050 = ""
                    M_PSET.D0060 = ""
                End If


            Case "単品値引"

                Panel1.Visible = False
                lblTABNO.Visible = False
                lblTABNO_H.Visible = False
                lblKEYNO.Left = lblTABNO.Left
                Label4.Left = lblTABNO_H.Left

                lblKUBUN.Text = "単品値引コード一覧"

                lblKEYTTL.Text = "値引コード"

                txtCODE.Width = 40
                txtCODE.MaxLength = 2

                lblRETSU1.Width = 72
                lblRETSU2.Width = 259

                lblKEISEN1.Left = 91

                lvwICHIRAN.Columns(1).Width = 72
                lvwICHIRAN.Columns(2).Width = 250

                lvwICHIRAN.Items.Clear()
                ' The rows come from the in-memory TNEBKEY array without any database read, and
                ' each row index maps back to TNEBKEY on click.
                For I_LOOP = 0 To TNEBKEY_CNT - 1
                    lvwICHIRAN.Items.Add(New ListViewItem(New String() {New String(CType("", Char())), New String(CType(CStr(TNEBKEY(I_LOOP).CODE), Char())), New String(CType(TNEBKEY(I_LOOP).NAME, Char()))}))
                Next

            Case "小計値引"

                Panel1.Visible = False
                lblTABNO.Visible = False
                lblTABNO_H.Visible = False
                lblKEYNO.Left = lblTABNO.Left
                Label4.Left = lblTABNO_H.Left

                lblKUBUN.Text = "小計値引コード一覧"

                lblKEYTTL.Text = "値引コード"

                txtCODE.Width = 40
                txtCODE.MaxLength = 2

                lblRETSU1.Width = 72
                lblRETSU2.Width = 259

                lblKEISEN1.Left = 91

                lvwICHIRAN.Columns(1).Width = 72
                lvwICHIRAN.Columns(2).Width = 250

                lvwICHIRAN.Items.Clear()
                For I_LOOP = 0 To SNEBKEY_CNT - 1
                    lvwICHIRAN.Items.Add(New ListViewItem(New String() {New String(CType("", Char())), New String(CType(CStr(SNEBKEY(I_LOOP).CODE), Char())), New String(CType(SNEBKEY(I_LOOP).NAME, Char()))}))
                Next

            Case "支払方法"
                Panel4.Visible = True
                Panel1.Visible = False
                lblTABNO.Visible = False
                lblTABNO_H.Visible = False
                lblKEYNO.Left = lblTABNO.Left
                Label4.Left = lblTABNO_H.Left

                lblKUBUN.Text = "支払コード一覧"

                lblKEYTTL.Text = "支払コード"

                txtCODE.Width = 40
                txtCODE.MaxLength = 2

                lblRETSU1.Width = 72
                lblRETSU2.Width = 259

                lblKEISEN1.Left = 91

                lvwICHIRAN.Columns(1).Width = 72
                lvwICHIRAN.Columns(2).Width = 250

                lvwICHIRAN.Items.Clear()
                ' Payment types are read with M_TORI_GETALL, and a type whose D0010 is 99 is left
                ' out of the list.
                If M_TORI_GETALL() = True Then
                    For I_LOOP = 0 To M_TORI_CNT - 1
                        '取引種別に99部門は表示しない
                        If M_TORI_TB(I_LOOP).D0010 <> 99 Then
                            lvwICHIRAN.Items.Add(New ListViewItem(New String() {New String(CType("", Char())), New String(CType(CStr(M_TORI_TB(I_LOOP).D0010), Char())), New String(CType(M_TORI_TB(I_LOOP).D0020, Char()))}))
                        End If

                    Next
                End If


        End Select

        lblNAME.Text = ""
        lblHINMEI.Text = ""

        ' A second pass shows the name of the code already stored: a product name goes to
        ' lblHINMEI and all other names go to lblNAME.
        Select Case frm81MNT_キー割付_KUBUN
            Case "商品"
                If M_PSET.D0050 <> "" Then
                    If M_ITEM_GET(M_PSET.D0050) = True Then
                        lblHINMEI.Text = M_ITEM.D0020
                    End If
                End If


            Case "部門"
                If M_PSET.D0050 <> "" Then
                    ' IsNumeric is checked before CInt, so a non-numeric stored code leaves the
                    ' name blank and does not raise a conversion error.
                    If IsNumeric(M_PSET.D0050) AndAlso M_BUMN_GET(CInt(M_PSET.D0050)) = True Then
                        lblNAME.Text = M_BUMN.D0030
                    End If
                End If

            Case "単品値引"
                If M_PSET.D0050 <> "" Then
                    ' The first argument to M_NEBI_GET is 1 for 単品値引 here and 2 for 小計値引 below.
                    If IsNumeric(M_PSET.D0050) AndAlso M_NEBI_GET(1, CInt(M_PSET.D0050)) = True Then
                        lblNAME.Text = M_NEBI.D0030
                    End If
                End If
            Case "小計値引"
                If M_PSET.D0050 <> "" Then
                    If IsNumeric(M_PSET.D0050) AndAlso M_NEBI_GET(2, CInt(M_PSET.D0050)) = True Then
                        lblNAME.Text = M_NEBI.D0030
                    End If
                End If
            Case "支払方法"
                ' This branch has no empty-string test because IsNumeric("") is False, which skips
                ' the lookup for an empty code.
                If IsNumeric(M_PSET.D0050) Then
                    M_TORI.D0010 = CInt(M_PSET.D0050)
                    If M_TORI_GET() = True Then
                        lblNAME.Text = M_TORI.D0020
                    End If
                End If

        End Select


        txtCODE.Text = M_PSET.D0050
        txtKEYTOP.Text = M_PSET.D0060

        If M_PSET.D0070 = "" Then
            lblHAIKEI.BackColor = Color.White
        Else
            ' D0070 holds "r,g,b" as decimal text. RGB packs the three parts and FromOle reads
            ' them back, so "255,0,0" becomes red. Text with fewer than three parts raises an
            ' index error.
            Dim SPLIT_COLOR() As String = M_PSET.D0070.Split(CChar(","))
            lblHAIKEI.BackColor = ColorTranslator.FromOle(RGB(SPLIT_COLOR(0), SPLIT_COLOR(1), SPLIT_COLOR(2)))
        End If

        If M_PSET.D0080 = "" Then
            lblZENKEI.BackColor = Color.White
        Else
            Dim SPLIT_COLOR() As String = M_PSET.D0080.Split(CChar(","))
            lblZENKEI.BackColor = ColorTranslator.FromOle(RGB(SPLIT_COLOR(0), SPLIT_COLOR(1), SPLIT_COLOR(2)))
        End If

        ' If no name was resolved, the confirm button takes the add button's image. In product
        ' mode lblNAME is never filled above, so the image is always swapped.
        If lblNAME.Text = "" Then
            btnHENKO.Image = btnTSUIKA.Image
        End If
    End Sub
    ''' <summary>
    ''' Runs on every close path (confirm, cancel and delete) and restores the form name saved in
    ''' Load.
    ''' </summary>
    Private Sub ME_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        TraceOut("【" & Me.Name & "】終了", 0)
        SYS_FORM_NAME = SYS_FORM_NAME_SAV2

    End Sub
    ''' <summary>
    ''' Copies the clicked row into the code and key-top boxes. SEL is used as an index into the
    ''' source array for the current mode, so this relies on the list rows being in the same order
    ''' as that array.
    ''' </summary>
    Private Sub lvwICHIRAN_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwICHIRAN.Click
        Try

            Dim SEL As Integer

            If lvwICHIRAN.SelectedItems.Count <> 0 Then

                txtCODE.Focus()
                SEL = lvwICHIRAN.SelectedItems(0).Index

                Select Case frm81MNT_キー割付_KUBUN
                    Case "商品"

                        txtCODE.Text = M_ITEM_TB(SEL).D0010
                        txtKEYTOP.Text = M_ITEM_TB(SEL).D0020
                        lblNAME.Text = ""
                        lblHINMEI.Text = M_ITEM_TB(SEL).D0020
                        ' The unit price is taken from the product's D0050 through CInt, and this
                        ' is the only place in the form where M_PSET.TANKA is set.
                        M_PSET.TANKA = CInt(M_ITEM_TB(SEL).D0050)

                    Case "部門"

                        txtCODE.Text = M_BUMN_TB(SEL).D0010
                        txtKEYTOP.Text = M_BUMN_TB(SEL).D0030
                        lblNAME.Text = M_BUMN_TB(SEL).D0030
                        lblHINMEI.Text = ""

                    Case "単品値引"
                        txtCODE.Text = TNEBKEY(SEL).CODE
                        txtKEYTOP.Text = TNEBKEY(SEL).NAME
                        lblNAME.Text = TNEBKEY(SEL).NAME
                        lblHINMEI.Text = ""

                    Case "小計値引"

                        txtCODE.Text = SNEBKEY(SEL).CODE
                        txtKEYTOP.Text = SNEBKEY(SEL).NAME
                        lblNAME.Text = SNEBKEY(SEL).NAME
                        lblHINMEI.Text = ""

                    Case "支払方法"

                        txtCODE.Text = M_TORI_TB(SEL).D0010
                        txtKEYTOP.Text = M_TORI_TB(SEL).D0020
                        lblNAME.Text = M_TORI_TB(SEL).D0020
                        lblHINMEI.Text = ""

                End Select

            End If

        Catch ex As Exception
            ERROR_MESSAGE(Me.Name, "lvwICHIRAN_KeyPress", ex.Message)
        End Try
    End Sub

    Private Sub txtCODE_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCODE.KeyPress

        lblERRMSG.Text = ""

        'CRで入力チェックしてキートップへ
        If e.KeyChar = CChar(ChrW(Keys.Enter)) Then

            ' Marking the Enter key as handled keeps the text box from processing the carriage
            ' return itself.
            e.Handled = True

            If txtCODE.Text = "" Then
                lblERRMSG.Text = frm81MNT_キー割付_KUBUN + "コードを入力してください。"
                Exit Sub
            Else

                ' Every mode needs a numeric code, but only 商品 and 部門 are checked against their
                ' masters; on any failure the message is shown and focus stays in the code box.
                If IsNumeric(txtCODE.Text) = False Then
                    lblERRMSG.Text = frm81MNT_キー割付_KUBUN + "コードは数字で入力してください。"
                    Exit Sub
                End If

                Select Case frm81MNT_キー割付_KUBUN
                    Case "商品"

                        ' The product lookup receives the text unchanged, so leading zeros of a
                        ' 13-digit code are kept; the department code goes through CInt, which
                        ' turns "007" into 7.
                        If M_ITEM_GET(txtCODE.Text) = False Then
                            lblERRMSG.Text = frm81MNT_キー割付_KUBUN + "コードは登録されていません。"
                            Exit Sub

                        End If

                    Case "部門"

                        If M_BUMN_GET(CInt(txtCODE.Text)) = False Then
                            lblERRMSG.Text = frm81MNT_キー割付_KUBUN + "コードは登録されていません。"
                            Exit Sub
                        End If

                    Case Else


                End Select

            End If

            txtKEYTOP.Focus()

        End If

    End Sub

    Private Sub txtKEYTOP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtKEYTOP.KeyPress

    End Sub

    ''' <summary>
    ''' Handles btnHENKO.Click and is also called from KeyDown for F12 and the numeric plus key. The
    ''' code typed is only checked here for the payment rule below.
    ''' </summary>
    Private Sub btnKAKUTEI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHENKO.Click

        lblERRMSG.Text = ""

        ' D0010 is always 1. D0020 is the tab number for products and departments, and fixed at
        ' 90, 91 or 92 for the two discount types and payment. D0040 records the type as "1" to
        ' "5".
        M_PSET.D0010 = 1

        Select Case frm81MNT_キー割付_KUBUN
            Case "商品"
                M_PSET.D0020 = M_PTAB_SEL
                M_PSET.D0030 = CShort(M_PKEY_SEL + 1)
                M_PSET.D0040 = "1"
            Case "部門"
                M_PSET.D0020 = M_PTAB_SEL
                M_PSET.D0030 = CShort(M_PKEY_SEL + 1)
                M_PSET.D0040 = "2"
            Case "単品値引"
                M_PSET.D0020 = 90
                M_PSET.D0030 = CShort(M_PKEY_SEL + 1)
                M_PSET.D0040 = "3"
            Case "小計値引"
                M_PSET.D0020 = 91
                M_PSET.D0030 = CShort(M_PKEY_SEL + 1)
                M_PSET.D0040 = "4"
            Case "支払方法"
                ' Payment code 9 is saved only together with the key-top text 【未収計上】; any other
                ' text with code 9 shows the message and leaves the form open with nothing saved.
                If txtCODE.Text = "9" AndAlso txtKEYTOP.Text <> "【未収計上】" Then
                    lblERRMSG.Text = "この設定は行うことができません"
                    Exit Sub
                Else
                    M_PSET.D0020 = 92
                    M_PSET.D0030 = CShort(M_PKEY_SEL + 1)
                    M_PSET.D0040 = "5"
                End If


        End Select

        ' M_PSET is updated before the database write, so it already holds the new code and text
        ' even if the write below fails.
        M_PSET.D0050 = txtCODE.Text
        M_PSET.D0060 = txtKEYTOP.Text

        Try
            Dim SQL As String = ""

            SQL = ""
            ' A select on the three key columns decides between insert and update. These numeric
            ' values are joined into the SQL without quotes.
            SQL = SQL & "SELECT * FROM M_PSET"
            SQL = SQL & " WHERE D0010 = " & M_PSET.D0010
            SQL = SQL & "   AND D0020 = " & M_PSET.D0020
            SQL = SQL & "   AND D0030 = " & M_PSET.D0030

            RS_M_PSET = MSTDB.Execute(SQL)


            With RS_M_PSET
                If .EOF = True Then
                    SQL = ""
                    SQL = SQL & "INSERT INTO M_PSET"
                    SQL = SQL & "(D0010"          '0
                    SQL = SQL & ",D0020"          '1
                    SQL = SQL & ",D0030"          '2
                    SQL = SQL & ",D0040"          '3
                    SQL = SQL & ",D0050"          '4
                    SQL = SQL & ",D0060"          '5
                    SQL = SQL & ",D0070"          '6
                    SQL = SQL & ",D0080"          '7
                    SQL = SQL & ")"
                    SQL = SQL & " VALUES "
                    SQL = SQL & "( " & M_PSET.D0010  'FIXED VAL
                    SQL = SQL & ", " & M_PSET.D0020  'FIXED VAL
                    SQL = SQL & ", " & M_PSET.D0030  'FIXED VAL
                    SQL = SQL & ",'" & M_PSET.D0040 & "'"   'FIXED VAL
                    ' Each text value has its single quotes doubled so that it stays inside the
                    ' SQL string literal.
                    SQL = SQL & ",'" & Replace(M_PSET.D0050, "'", "''") & "'"
                    SQL = SQL & ",'" & Replace(M_PSET.D0060, "'", "''") & "'"
                    SQL = SQL & ",'" & Replace(M_PSET.D0070, "'", "''") & "'"
                    SQL = SQL & ",'" & Replace(M_PSET.D0080, "'", "''") & "'"


                    SQL = SQL & ")"

                    TraceOut(SQL, 0)
                    MSTDB.Execute(SQL)

                Else
                    'UPDATE
                    SQL = ""
                    SQL = SQL & "UPDATE M_PSET"
                    ' The key columns stay the same. The colors come from M_PSET, which Load never
                    ' changes, so the saved colors are kept unless a color button changed them.
                    SQL = SQL & " SET D0040 = '" & M_PSET.D0040 & "'" 'FIXED VAL
                    SQL = SQL & ",    D0050 = '" & Replace(M_PSET.D0050, "'", "''") & "'"
                    SQL = SQL & ",    D0060 = '" & Replace(M_PSET.D0060, "'", "''") & "'"
                    SQL = SQL & ",    D0070 = '" & Replace(M_PSET.D0070, "'", "''") & "'"
                    SQL = SQL & ",    D0080 = '" & Replace(M_PSET.D0080, "'", "''") & "'"
                    SQL = SQL & " WHERE D0010 =  " & M_PSET.D0010 'FIXED VAL
                    SQL = SQL & "   AND D0020 =  " & M_PSET.D0020 'FIXED VAL
                    SQL = SQL & "   AND D0030 =  " & M_PSET.D0030 'FIXED VAL

                    TraceOut(SQL, 0)
                    MSTDB.Execute(SQL)

                End If

                .Close()

            End With

            ' The recordset is closed inside the With block and then released here.
            RS_M_PSET = Nothing

        Catch ex As Exception
            ' On failure the error is shown and the method exits, so the form stays open and
            ' neither SYS_MSTUPD_FLG nor the return value is set.
            ERROR_MESSAGE("", "M_BRUI_GET", ex.Message)
            Exit Sub
        End Try


        ' Both flags are set only after a successful write, and together they tell the caller that
        ' the master changed.
        SYS_MSTUPD_FLG = True
        frm81MNT_キー割付_RET = "OK"


        Me.Close()


    End Sub

    Private Sub btnCANCEL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCANCEL.Click

        ' Cancel writes nothing to the database, but any changes made to M_PSET in this form stay
        ' in memory, such as the type reset in Load or picked colors.
        frm81MNT_キー割付_RET = "CANCEL"
        Me.Close()

    End Sub

    Private Sub btnCOLOR_SETTEI1_Click(sender As Object, e As EventArgs) Handles btnCOLOR_SETTEI1.Click

        Dim colorParts() As String

        ' The current background color is passed into the shared variable. The picker form's name
        ' goes into SYS_BLACKBACK_FORM, frm01BACKFORM is shown modally, and the result is read
        ' back from the same variable.
        frm81MNT_キー割付_COLOR = M_PSET.D0070

        SYS_BLACKBACK_FORM = "frm82MNT_色割付"

        Dim objFRM10 As New frm01BACKFORM
        objFRM10.ShowDialog()

        ' An empty result leaves the color as it was. Any other result is stored in D0070 only in
        ' memory until confirm saves it.
        If frm81MNT_キー割付_COLOR <> "" Then
            M_PSET.D0070 = frm81MNT_キー割付_COLOR
            colorParts = frm81MNT_キー割付_COLOR.Split(",")
            lblHAIKEI.BackColor = ColorTranslator.FromOle(RGB(colorParts(0), colorParts(1), colorParts(2)))
        End If


    End Sub

    Private Sub btnCOLOR_SETTEI2_Click(sender As Object, e As EventArgs) Handles btnCOLOR_SETTEI2.Click

        Dim colorParts() As String

        ' Same exchange as btnCOLOR_SETTEI1_Click, but for the foreground color in D0080 and
        ' lblZENKEI.
        frm81MNT_キー割付_COLOR = M_PSET.D0080

        SYS_BLACKBACK_FORM = "frm82MNT_色割付"

        Dim objFRM10 As New frm01BACKFORM
        objFRM10.ShowDialog()

        If frm81MNT_キー割付_COLOR <> "" Then
            M_PSET.D0080 = frm81MNT_キー割付_COLOR
            colorParts = frm81MNT_キー割付_COLOR.Split(",")
            lblZENKEI.BackColor = ColorTranslator.FromOle(RGB(colorParts(0), colorParts(1), colorParts(2)))
        End If

    End Sub

    Private Sub cmbBUMON_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbBUMON.SelectedIndexChanged


        ' The text before the first space is the department code added in Load. If
        ' M_ITEM_GET_JYOKEN succeeds, the list is replaced with M_ITEM_TB rows; otherwise the
        ' previous rows stay.
        Dim buff() As String

        buff = cmbBUMON.Text.Split(CChar(" "))
        If M_ITEM_GET_JYOKEN("0", "1", buff(0), "", False, "", "", 0) Then
            lvwICHIRAN.Items.Clear()
            For I_loop = 0 To M_ITEM_CNT - 1
                lvwICHIRAN.Items.Add(New ListViewItem(New String() {New String(CType("", Char())), New String(CType(M_ITEM_TB(I_loop).D0010, Char())), New String(CType(M_ITEM_TB(I_loop).D0020, Char()))}))
            Next
        End If


    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click


        ' An empty search box does nothing. A successful kana search replaces the list with
        ' M_ITEM_TB, which is the array lvwICHIRAN_Click reads in product mode.
        If txtKEN_KANA.Text <> "" Then
            If M_ITEM_GET_KANA(txtKEN_KANA.Text, 0) = True Then
                lvwICHIRAN.Items.Clear()
                For I_loop = 0 To M_ITEM_CNT - 1
                    lvwICHIRAN.Items.Add(New ListViewItem(New String() {New String(CType("", Char())), New String(CType(M_ITEM_TB(I_loop).D0010, Char())), New String(CType(M_ITEM_TB(I_loop).D0020, Char()))}))
                Next

            End If
        End If

    End Sub

    Private Sub frm81MNT_キー割付_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        ' Esc cancels, F9 deletes, and F12 or the numeric plus key confirms. Each handler is
        ' called directly with this event's arguments.
        Select Case e.KeyData
            Case Keys.Escape
                btnCANCEL_Click(sender, e)
                Exit Sub
            Case Keys.F9
                btnDELETE_Click(sender, e)
                Exit Sub
            Case Keys.F12, Keys.Add
                btnKAKUTEI_Click(sender, e)
                Exit Sub
        End Select
    End Sub

    ''' <summary>
    ''' Has no Handles clause and is reached through F9. It deletes the row identified by the M_PSET
    ''' key columns as they stand, because this method does not set them, then clears the content
    ''' fields so the caller sees an empty key.
    ''' </summary>
    Private Sub btnDELETE_Click(sender As Object, e As EventArgs)

        Try
            Dim SQL As String = ""

            SQL = SQL & "DELETE FROM M_PSET"
            SQL = SQL & " WHERE D0010 =  " & M_PSET.D0010
            SQL = SQL & "   AND D0020 =  " & M_PSET.D0020
            SQL = SQL & "   AND D0030 =  " & M_PSET.D0030

            MSTDB.Execute(SQL)

            M_PSET.D0050 = ""
            M_PSET.D0060 = ""
            M_PSET.D0070 = ""
            M_PSET.D0080 = ""

            Me.Close()

        Catch ex As Exception
            ERROR_MESSAGE(Me.Name, "btnDELETE_Click", ex.Message)
        End Try

    End Sub

    Private Sub Label2_Click(sender As Object, e As EventArgs) Handles lblKIRIKAE1_2.Click
        ' Clicking one of these labels copies its text into the key-top box without changing the
        ' code.
        txtKEYTOP.Text = lblKIRIKAE1_2.Text
    End Sub

    Private Sub Label8_Click(sender As Object, e As EventArgs) Handles lblKIRIKAE2_1.Click
        txtKEYTOP.Text = lblKIRIKAE2_1.Text
    End Sub

    ''' <summary>
    ''' Turns the display option on: it writes "0" to entry 20 of M_SYSF_TB, copies that entry into
    ''' W_SYSF_TB(0) with a count of 1, and calls M_SYSF_UPD(0).
    ''' </summary>
    Private Sub picHYOJI_OFF_Click(sender As Object, e As EventArgs) Handles picHYOJI_OFF.Click
        picHYOJI_ON.Visible = True
        lblHYOJI.Text = "する"
        M_SYSF_TB(20).PARA1 = "0"
        W_SYSF_TB(0) = M_SYSF_TB(20)
        W_SYSF_CNT = 1
        M_SYSF_UPD(0)
    End Sub

    Private Sub picHYOJI_ON_Click(sender As Object, e As EventArgs) Handles picHYOJI_ON.Click
        ' The reverse of picHYOJI_OFF_Click: it writes "1" to entry 20 and saves it the same way.
        picHYOJI_ON.Visible = False
        lblHYOJI.Text = "しない"
        M_SYSF_TB(20).PARA1 = "1"
        W_SYSF_TB(0) = M_SYSF_TB(20)
        W_SYSF_CNT = 1
        M_SYSF_UPD(0)
    End Sub

    Private Sub txtCODE_TextChanged(sender As Object, e As EventArgs) Handles txtCODE.TextChanged
        ' The option panel appears only when the code text is exactly "1", in any mode. Its
        ' display follows entry 20: "1" shows しない with the ON picture hidden, and any other value
        ' shows する.
        If txtCODE.Text = "1" Then
            pnlHYOJI.Visible = True
            If M_SYSF_TB(20).PARA1 = "1" Then
                picHYOJI_ON.Visible = False
                lblHYOJI.Text = "しない"
            Else
                picHYOJI_ON.Visible = True
                lblHYOJI.Text = "する"
            End If
        Else
            pnlHYOJI.Visible = False
        End If
    End Sub


    Private Sub Label13_Click(sender As Object, e As EventArgs) Handles lblHORYU.Click
        ' Sets code 9 together with lblHORYU's text; if that text is 【未収計上】, the pair passes the
        ' payment check in btnKAKUTEI_Click. The code change also hides pnlHYOJI through
        ' txtCODE_TextChanged.
        txtKEYTOP.Text = lblHORYU.Text
        txtCODE.Text = 9
    End Sub
End Class
