Option Explicit On
Option Strict Off

Imports System.Net.Mail

Imports System.Security.Cryptography
Imports System.Text.Encoding
Imports System.Net.Http

Module modA5マスタアップロード

    Public MYSQL_MLINE_OFF As Boolean

    Public MSTUPD_SYSF As Integer = 265                 'ＳＹＳＦ
    Public MSTUPD_TANT As Integer = 266                 'Ａ：担当者マスタ(m_tantou)
    Public MSTUPD_BUMN As Integer = 267                 'Ｂ：部門マスタ(m_bunmon)
    Public MSTUPD_BRUI As Integer = 268                 'Ｆ：分類マスタ(m_bunrui)
    Public MSTUPD_ITEM As Integer = 269                 'Ｇ：商品マスタ(m_syoh)
    Public MSTUPD_NEBI As Integer = 270                 'Ｉ：値引マスタ(m_nebiki)
    Public MSTUPD_TORI As Integer = 271                 'Ｊ：取引区分マスタ(m_trihi)
    Public MSTUPD_PSET As Integer = 272                 'Ｋ：プリセットキー
    Public MSTUPD_RIYU As Integer = 273                 'Ｌ：理由マスタ(m_riyu)
    Public MSTUPD_TENP As Integer = 274                 'Ｍ：店舗マスタ(m_riyu)
    Public MSTUPD_SIRE As Integer = 275                 'Ｑ：仕入先マスタ(m_siire)
    Public MSTUPD_SWAK As Integer = 276                 'Ｒ：仕訳マスタ(m_siwake)

    '******************************************************************************
    '* Sub Name      : M_SYSF_UPD_MSTUPD
    '******************************************************************************
    Public Sub M_SYSF_UPD_MSTUPD(ByVal intKINOU As Integer, ByVal strTIME As String)

        M_SYSF_TB(intKINOU).PARA1 = strTIME
        M_SYSF_TB(intKINOU).PARA2 = ""
        W_SYSF_TB(0) = M_SYSF_TB(intKINOU)
        W_SYSF_CNT = 1

        If M_SYSF_UPD(0) = False Then
            TraceOut("マスタダウンロード日付の更新失敗（" & intKINOU & ":" & strTIME, 0)
        End If

    End Sub

    '******************************************************************************
    '* Function Name : M_MSTUPD_UPD(マスタ更新データの更新) 
    '******************************************************************************
    Public Function M_MSTUPD_UPD(ByVal strTABLE As String, ByVal intSYSFKEY As Integer) As Boolean
        Dim bolRTN As Boolean = False

        ' 更新
        MySQL_MODE = "update"

        SYS_UPLOAD_TIM = Now.ToString("yyyyMMddHHmmss")

        MySQL_SQL = ""
        MySQL_SQL = MySQL_SQL & "UPDATE m_mstupd "
        MySQL_SQL = MySQL_SQL & "   SET " & strTABLE & " = '" & SYS_UPLOAD_TIM & "'"

        MySQL_SQL = MySQL_SQL & " WHERE updchcd =  " & M_ONPOSUSR.CHAIN

        frm09IxneVikDB.ShowDialog()
        If MySQL_REC(0) = MySQL_OK Then
        Else
            GoTo M_MSTUPD_UPD_ERR
        End If

        ' ＳＹＳＦの更新
        Call M_SYSF_UPD_MSTUPD(intSYSFKEY, SYS_UPLOAD_TIM)

        bolRTN = True

M_MSTUPD_UPD_ERR:
        Return bolRTN
    End Function

    ''******************************************************************************
    ''* Function Name : SVR_SYSTEM_UPLORD(システムテーブルのアップロード) 
    ''******************************************************************************
    Public Function SVR_SYSTEM_UPLORD() As Boolean
        Dim bolRTN As Boolean = False

        Try

            '削除
            MySQL_MODE = "delete"

            MySQL_SQL = ""
            If M_CHAIN.CHADTEN = "0" Then
                MySQL_SQL = MySQL_SQL & "DELETE FROM m_system"
                MySQL_SQL = MySQL_SQL & " WHERE syschcd =  " & M_ONPOSUSR.CHAIN
            ElseIf M_CHAIN.CHADTEN = "1" Then
                '転送データ区分＝1：新DB版 
                MySQL_SQL = MySQL_SQL & "DELETE FROM M_SYSF"
                MySQL_SQL = MySQL_SQL & " WHERE chain =  " & M_ONPOSUSR.CHAIN
            End If

            frm09IxneVikDB.ShowDialog()
            If MySQL_REC(0) = MySQL_OK Then
            Else
                GoTo SVR_SYSTEM_UPLORD_END
            End If

            ' システム設定クラスに読み込み
            Call SET_システム設定()

            Dim iCnt As Integer
            Dim iCnt2 As Integer
            Dim intSTEP As Integer
            Dim iCnt00 As Integer

            ' 該当する設定のみのデータを編集
            iCnt2 = 0
            For iCnt = 1 To 300
                If Mid(KOMOKU_INFO(iCnt), 1, 1) = "1" Then
                    Dim wKOMOKU_TB As String()
                    wKOMOKU_TB = KOMOKU_INFO(iCnt).Split(","c)
                    M_SYSF_TB(iCnt).KNAME = wKOMOKU_TB(2)
                    W_SYSF_TB(iCnt2) = M_SYSF_TB(iCnt)
                    iCnt2 += 1
                End If
            Next

            W_SYSF_CNT = iCnt2

            If W_SYSF_CNT = 0 Then
                bolRTN = True
                GoTo SVR_SYSTEM_UPLORD_END
            End If

            intSTEP = 5

            '追加
            Dim iCnt1 As Integer
            Dim intMAX As Integer
            Dim strTEMP1 As String
            Dim strTEMP2 As String
            Dim strTEMP3 As String
            Dim strTEMP4 As String
            intMAX = Math.Ceiling((W_SYSF_CNT + 1) / intSTEP) - 1

            For iCnt1 = 0 To intMAX

                ' ===========================>キーを分割して５件づつ追加
                ' 追加
                For iCnt = 0 To intSTEP - 1

                    iCnt00 = iCnt1 * intSTEP + iCnt
                    If iCnt00 > W_SYSF_CNT - 1 Then

                        Exit For

                    End If

                    strTEMP1 = W_SYSF_TB(iCnt00).PARA1.Replace(vbCrLf, "vbCrLf")
                    strTEMP2 = W_SYSF_TB(iCnt00).PARA2.Replace(vbCrLf, "vbCrLf")
                    strTEMP3 = W_SYSF_TB(iCnt00).PARA3.Replace(vbCrLf, "vbCrLf")
                    strTEMP4 = W_SYSF_TB(iCnt00).PARA4.Replace(vbCrLf, "vbCrLf")

                    MySQL_MODE = "update"

                    MySQL_SQL = ""

                    If M_CHAIN.CHADTEN = "0" Then
                        MySQL_SQL = MySQL_SQL & "INSERT INTO m_system"
                        MySQL_SQL = MySQL_SQL & "( syschcd, syskinou, sysinfo, syspara1, syspara2, syspara3, syspara4"
                        MySQL_SQL = MySQL_SQL & ") VALUES "
                        MySQL_SQL = MySQL_SQL & "( " & M_ONPOSUSR.CHAIN
                        MySQL_SQL = MySQL_SQL & ", " & W_SYSF_TB(iCnt00).KINOU
                        MySQL_SQL = MySQL_SQL & ",'" & W_SYSF_TB(iCnt00).KNAME & "'"
                        MySQL_SQL = MySQL_SQL & ",'" & strTEMP1 & "'"
                        MySQL_SQL = MySQL_SQL & ",'" & strTEMP2 & "'"
                        MySQL_SQL = MySQL_SQL & ",'" & strTEMP3 & "'"
                        MySQL_SQL = MySQL_SQL & ",'" & strTEMP4 & "'"
                        MySQL_SQL = MySQL_SQL & ")"
                    ElseIf M_CHAIN.CHADTEN = "1" Then
                        '転送データ区分＝1：新DB版 
                        MySQL_SQL = MySQL_SQL & "INSERT INTO M_SYSF"
                        MySQL_SQL = MySQL_SQL & "( chain, D0010, D0020, D0030, D0040, D0050, D0060, D0070"
                        MySQL_SQL = MySQL_SQL & ") VALUES "
                        MySQL_SQL = MySQL_SQL & "( " & M_ONPOSUSR.CHAIN
                        MySQL_SQL = MySQL_SQL & ", " & W_SYSF_TB(iCnt00).KINOU
                        MySQL_SQL = MySQL_SQL & ",'" & W_SYSF_TB(iCnt00).KNAME & "'"
                        MySQL_SQL = MySQL_SQL & ",'" & W_SYSF_TB(iCnt00).KCMNT & "'"
                        MySQL_SQL = MySQL_SQL & ",'" & strTEMP1 & "'"
                        MySQL_SQL = MySQL_SQL & ",'" & strTEMP2 & "'"
                        MySQL_SQL = MySQL_SQL & ",'" & strTEMP3 & "'"
                        MySQL_SQL = MySQL_SQL & ",'" & strTEMP4 & "'"
                        MySQL_SQL = MySQL_SQL & ")"
                    End If

                    frm09IxneVikDB.ShowDialog()
                    If MySQL_REC(0) = MySQL_OK Then
                    Else
                        GoTo SVR_SYSTEM_UPLORD_END
                    End If

                Next

            Next

            ' 更新
            If M_MSTUPD_UPD("updsysf", MSTUPD_SYSF) = False Then
                Exit Function
            End If

            bolRTN = True

SVR_SYSTEM_UPLORD_END:

        Catch ex As Exception
            Call ERROR_MESSAGE("mod92MYSQL", "SVR_SYSTEM_UPLORD", ex.Message)
        End Try

        Return bolRTN
    End Function

    ''******************************************************************************
    ''* Function Name : SVR_SYAIN_UPLORD_ONE(社員データの更新) 
    ''******************************************************************************
    Public Function SVR_SYAIN_UPLORD_ONE(ByVal strMODE As String) As Boolean
        Dim bolRTN As Boolean = False

        If M_SYSF_TB(264).PARA1 = "0" Then
            ' 更新ＯＦＦ
            bolRTN = True
            GoTo SVR_SYAIN_UPLORD_ONE_END
        End If

        bolRTN = False

        Try
            '追加
            MySQL_MODE = "mline"

            ReDim MySQL_SQL_TB(2)

            If strMODE = "INS" Then

                ' 追加

                MySQL_SQL = ""

                If M_CHAIN.CHADTEN = "0" Then
                    MySQL_SQL = MySQL_SQL & "INSERT INTO m_syain"
                    MySQL_SQL = MySQL_SQL & "( syachcd, syacode, syaname, syakana, syapswd, syakeng, syasdat, syaedat, syabarc, syabday, syaupdt, syadelkbn"
                ElseIf M_CHAIN.CHADTEN = "1" Then
                    '転送データ区分＝1：新DB版 
                    MySQL_SQL = MySQL_SQL & "INSERT INTO M_TANT"
                    MySQL_SQL = MySQL_SQL & "( chain, D0010, D0020, D0025, D0030, D0040, D0050, D0060, D0070, D0080, D0090, DELKBN"
                End If

                MySQL_SQL = MySQL_SQL & ") VALUES "
                MySQL_SQL = MySQL_SQL & "( " & M_ONPOSUSR.CHAIN

                MySQL_SQL = MySQL_SQL & ", " & M_TANT.D0010
                MySQL_SQL = MySQL_SQL & ",'" & M_TANT.D0020 & "'"
                MySQL_SQL = MySQL_SQL & ",'" & M_TANT.D0025 & "'"
                MySQL_SQL = MySQL_SQL & ",'" & M_TANT.D0030 & "'"
                MySQL_SQL = MySQL_SQL & ",'" & M_TANT.D0040 & "'"
                MySQL_SQL = MySQL_SQL & ",'" & M_TANT.D0050 & "'"
                MySQL_SQL = MySQL_SQL & ",'" & M_TANT.D0060 & "'"
                MySQL_SQL = MySQL_SQL & ",'" & M_TANT.D0070 & "'"
                MySQL_SQL = MySQL_SQL & ",'" & M_TANT.D0080 & "'"
                MySQL_SQL = MySQL_SQL & ",'" & M_TANT.D0090 & "'"
                MySQL_SQL = MySQL_SQL & ",'0'"
                MySQL_SQL = MySQL_SQL & ")"

            ElseIf strMODE = "UPD" Then

                MySQL_SQL = ""

                If M_CHAIN.CHADTEN = "0" Then
                    MySQL_SQL = MySQL_SQL & "UPDATE m_syain SET "
                    MySQL_SQL = MySQL_SQL & " syaname   = '" & M_TANT.D0020 & "'"
                    MySQL_SQL = MySQL_SQL & ",syakana   = '" & M_TANT.D0025 & "'"
                    MySQL_SQL = MySQL_SQL & ",syapswd   = '" & M_TANT.D0030 & "'"
                    MySQL_SQL = MySQL_SQL & ",syakeng   = '" & M_TANT.D0040 & "'"
                    MySQL_SQL = MySQL_SQL & ",syasdat   = '" & M_TANT.D0050 & "'"
                    MySQL_SQL = MySQL_SQL & ",syaedat   = '" & M_TANT.D0060 & "'"
                    MySQL_SQL = MySQL_SQL & ",syabarc   = '" & M_TANT.D0070 & "'"
                    MySQL_SQL = MySQL_SQL & ",syabday   = '" & M_TANT.D0080 & "'"
                    MySQL_SQL = MySQL_SQL & ",syaupdt   = '" & M_TANT.D0090 & "'"
                    MySQL_SQL = MySQL_SQL & ",syadelkbn = '0'"
                    MySQL_SQL = MySQL_SQL & " WHERE syachcd =  " & M_ONPOSUSR.CHAIN
                    MySQL_SQL = MySQL_SQL & "   %a% syacode =  " & M_TANT.D0010
                ElseIf M_CHAIN.CHADTEN = "1" Then
                    '転送データ区分＝1：新DB版 
                    MySQL_SQL = MySQL_SQL & "UPDATE M_TANT SET "
                    MySQL_SQL = MySQL_SQL & " D0020   = '" & M_TANT.D0020 & "'"
                    MySQL_SQL = MySQL_SQL & ",D0025   = '" & M_TANT.D0025 & "'"
                    MySQL_SQL = MySQL_SQL & ",D0030   = '" & M_TANT.D0030 & "'"
                    MySQL_SQL = MySQL_SQL & ",D0040   = '" & M_TANT.D0040 & "'"
                    MySQL_SQL = MySQL_SQL & ",D0050   = '" & M_TANT.D0050 & "'"
                    MySQL_SQL = MySQL_SQL & ",D0060   = '" & M_TANT.D0060 & "'"
                    MySQL_SQL = MySQL_SQL & ",D0070   = '" & M_TANT.D0070 & "'"
                    MySQL_SQL = MySQL_SQL & ",D0080   = '" & M_TANT.D0080 & "'"
                    MySQL_SQL = MySQL_SQL & ",D0090   = '" & M_TANT.D0090 & "'"
                    MySQL_SQL = MySQL_SQL & ",DELKBN  = '0'"
                    MySQL_SQL = MySQL_SQL & " WHERE chain =  " & M_ONPOSUSR.CHAIN
                    MySQL_SQL = MySQL_SQL & "   %a% D0010 =  " & M_TANT.D0010
                End If

            ElseIf strMODE = "DEL" Then

                ' 削除（担当者データは実際には削除せず、削除区分を１にするだけ）

                MySQL_SQL = ""

                If M_CHAIN.CHADTEN = "0" Then
                    MySQL_SQL = MySQL_SQL & "UPDATE m_syain SET "
                    MySQL_SQL = MySQL_SQL & " syaupdt   = '" & M_TANT.D0090 & "'"   ' ＵＰＤＴ
                    MySQL_SQL = MySQL_SQL & ",syadelkbn = '1'"
                    MySQL_SQL = MySQL_SQL & " WHERE syachcd =  " & M_ONPOSUSR.CHAIN
                    MySQL_SQL = MySQL_SQL & "   %a% syacode =  " & M_TANT.D0010
                ElseIf M_CHAIN.CHADTEN = "1" Then
                    '転送データ区分＝1：新DB版 
                    MySQL_SQL = MySQL_SQL & "UPDATE M_TANT SET "
                    MySQL_SQL = MySQL_SQL & " D0090   = '" & M_TANT.D0090 & "'"
                    MySQL_SQL = MySQL_SQL & ",DELKBN  = '1'"
                    MySQL_SQL = MySQL_SQL & " WHERE chain =  " & M_ONPOSUSR.CHAIN
                    MySQL_SQL = MySQL_SQL & "   %a% D0010 =  " & M_TANT.D0010
                End If

            End If

            MySQL_SQL_TB(0) = MySQL_SQL

            ' 更新
            MySQL_SQL = ""
            MySQL_SQL = MySQL_SQL & "UPDATE m_mstupd "
            MySQL_SQL = MySQL_SQL & "   SET updtant = '" & M_TANT.D0090 & "'"
            MySQL_SQL = MySQL_SQL & " WHERE updchcd =  " & M_ONPOSUSR.CHAIN
            MySQL_SQL_TB(1) = MySQL_SQL
            MySQL_SQL_CNT = 2

            frm09IxneVikDB.ShowDialog()
            If MySQL_REC(0) = MySQL_OK Then
            Else
                GoTo SVR_SYAIN_UPLORD_ONE_ERR
            End If

            ' ＳＹＳＦ更新

            Call M_SYSF_UPD_MSTUPD(MSTUPD_TANT, M_TANT.D0090)

            '
            '　ローカルＤＢ（ＳＹＳＦ）の更新
            '
            M_SYSF_TB(266).PARA1 = M_TANT.D0090

            W_SYSF_TB(0) = M_SYSF_TB(266)
            W_SYSF_CNT = 1

            M_SYSF_UPD(0)

            bolRTN = True

SVR_SYAIN_UPLORD_ONE_ERR:

        Catch ex As Exception
            Call ERROR_MESSAGE("mod92MYSQL", "SVR_SYAIN_UPLORD_ONE", ex.Message)
        End Try

SVR_SYAIN_UPLORD_ONE_END:
        Return bolRTN
    End Function

    ''******************************************************************************
    ''* Function Name : SVR_SYAIN_UPLORD(社員データのアップロード) 
    ''******************************************************************************
    Public Function SVR_SYAIN_UPLORD() As Boolean
        Dim bolRTN As Boolean = False

        Try

            '削除
            MySQL_MODE = "delete"

            MySQL_SQL = ""
            If M_CHAIN.CHADTEN = "0" Then
                MySQL_SQL = MySQL_SQL & "DELETE FROM m_syain"
                MySQL_SQL = MySQL_SQL & " WHERE syachcd =  " & M_ONPOSUSR.CHAIN
            ElseIf M_CHAIN.CHADTEN = "1" Then
                '転送データ区分＝1：新DB版 
                MySQL_SQL = MySQL_SQL & "DELETE FROM M_TANT"
                MySQL_SQL = MySQL_SQL & " WHERE chain =  " & M_ONPOSUSR.CHAIN
            End If

            Dim frm09 As New frm09IxneVikDB
            frm09.ShowDialog()
            If MySQL_REC(0) = MySQL_OK Then
            Else
                GoTo SVR_SYAIN_UPLORD_ERR
            End If

            Dim intMAX As Integer
            Dim intSTEP As Integer
            Dim iCnt1 As Integer
            Dim iCnt0 As Integer
            Dim iCnt As Integer
            intSTEP = 5
            intMAX = Math.Ceiling((M_TANT_CNT + 1) / intSTEP)

            iCnt0 = 0

            '追加
            MySQL_MODE = "mline"


            For iCnt1 = 0 To intMAX - 1


                ' ===========================>キーを分割して５件づつ追加
                ' 追加
                For iCnt = 0 To intSTEP - 1

                    Dim iCnt2 As Integer
                    iCnt2 = iCnt1 * intSTEP + iCnt
                    If iCnt2 > M_TANT_CNT - 1 Then

                        Exit For

                    End If

                    MySQL_SQL = ""

                    If M_CHAIN.CHADTEN = "0" Then
                        MySQL_SQL = MySQL_SQL & "INSERT INTO m_syain"
                        MySQL_SQL = MySQL_SQL & "( syachcd, syacode, syaname, syakana, syapswd, syakeng, syasdat, syaedat, syabarc, syabday, syaupdt, syadelkbn"
                        MySQL_SQL = MySQL_SQL & ") VALUES "

                        MySQL_SQL = MySQL_SQL & "( " & M_ONPOSUSR.CHAIN
                        MySQL_SQL = MySQL_SQL & ", " & M_TANT_TB(iCnt2).D0010
                        MySQL_SQL = MySQL_SQL & ",'" & M_TANT_TB(iCnt2).D0020 & "'"
                        MySQL_SQL = MySQL_SQL & ",'" & M_TANT_TB(iCnt2).D0025 & "'"
                        MySQL_SQL = MySQL_SQL & ",'" & M_TANT_TB(iCnt2).D0030 & "'"
                        MySQL_SQL = MySQL_SQL & ",'" & M_TANT_TB(iCnt2).D0040 & "'"
                        MySQL_SQL = MySQL_SQL & ",'" & M_TANT_TB(iCnt2).D0050 & "'"
                        MySQL_SQL = MySQL_SQL & ",'" & M_TANT_TB(iCnt2).D0060 & "'"
                        MySQL_SQL = MySQL_SQL & ",'" & M_TANT_TB(iCnt2).D0070 & "'"
                        MySQL_SQL = MySQL_SQL & ",'" & M_TANT_TB(iCnt2).D0080 & "'"
                        MySQL_SQL = MySQL_SQL & ",'" & M_TANT_TB(iCnt2).D0090 & "'"
                        MySQL_SQL = MySQL_SQL & ",'0'"
                        MySQL_SQL = MySQL_SQL & ")"

                    ElseIf M_CHAIN.CHADTEN = "1" Then
                        '転送データ区分＝1：新DB版 
                        MySQL_SQL = MySQL_SQL & "INSERT INTO M_TANT"
                        MySQL_SQL = MySQL_SQL & "( chain, D0010, D0020, D0025, D0030, D0040, D0050, D0060, D0070, D0080, D0090, DELKBN"
                        MySQL_SQL = MySQL_SQL & ") VALUES "

                        MySQL_SQL = MySQL_SQL & "( " & M_ONPOSUSR.CHAIN
                        MySQL_SQL = MySQL_SQL & ", " & M_TANT_TB(iCnt2).D0010
                        MySQL_SQL = MySQL_SQL & ",'" & M_TANT_TB(iCnt2).D0020 & "'"
                        MySQL_SQL = MySQL_SQL & ",'" & M_TANT_TB(iCnt2).D0025 & "'"
                        MySQL_SQL = MySQL_SQL & ",'" & M_TANT_TB(iCnt2).D0030 & "'"
                        MySQL_SQL = MySQL_SQL & ",'" & M_TANT_TB(iCnt2).D0040 & "'"
                        MySQL_SQL = MySQL_SQL & ",'" & M_TANT_TB(iCnt2).D0050 & "'"
                        MySQL_SQL = MySQL_SQL & ",'" & M_TANT_TB(iCnt2).D0060 & "'"
                        MySQL_SQL = MySQL_SQL & ",'" & M_TANT_TB(iCnt2).D0070 & "'"
                        MySQL_SQL = MySQL_SQL & ",'" & M_TANT_TB(iCnt2).D0080 & "'"
                        MySQL_SQL = MySQL_SQL & ",'" & M_TANT_TB(iCnt2).D0090 & "'"
                        MySQL_SQL = MySQL_SQL & ",'0'"
                        MySQL_SQL = MySQL_SQL & ")"

                    End If

                    ReDim Preserve MySQL_SQL_TB(iCnt0)
                    MySQL_SQL_TB(iCnt0) = MySQL_SQL

                    iCnt0 = iCnt0 + 1

                Next

                MySQL_SQL_CNT = iCnt0
                Dim frmDB As New frm09IxneVikDB
                frmDB.ShowDialog()
                If MySQL_REC(0) = MySQL_OK Then
                Else
                    GoTo SVR_SYAIN_UPLORD_ERR
                End If

                iCnt0 = 0
            Next

            ' 更新
            If M_MSTUPD_UPD("updtant", 266) = False Then
                Exit Function
            End If

            bolRTN = True

SVR_SYAIN_UPLORD_ERR:

        Catch ex As Exception
            Call ERROR_MESSAGE("mod92MYSQL", "SVR_SYAIN_UPLORD", ex.Message)
        End Try

SVR_SYAIN_UPLORD_END:
        Return bolRTN
    End Function

    ''******************************************************************************
    ''* Function Name : SVR_BUMON_UPLORD(部門データのアップロード) 
    ''******************************************************************************
    Public Function SVR_BUMON_UPLORD() As Boolean
        Dim bolRTN As Boolean = False
        Dim iCnt0 As Integer

        Try

            ' 追加（１件づつ）
            MySQL_MODE = "mline"

            '削除
            iCnt0 = 0

            MySQL_SQL = ""
            If M_CHAIN.CHADTEN = "0" Then
                MySQL_SQL = MySQL_SQL & "DELETE FROM m_bumon"
                MySQL_SQL = MySQL_SQL & " WHERE bmnchcd =  " & M_ONPOSUSR.CHAIN
            ElseIf M_CHAIN.CHADTEN = "1" Then
                '転送データ区分＝1：新DB版 
                MySQL_SQL = MySQL_SQL & "DELETE FROM M_BUMN"
                MySQL_SQL = MySQL_SQL & " WHERE chain =  " & M_ONPOSUSR.CHAIN
            End If

            ReDim Preserve MySQL_SQL_TB(iCnt0)
            MySQL_SQL_TB(iCnt0) = MySQL_SQL

            iCnt0 = iCnt0 + 1

            Dim intMAX As Integer
            Dim intSTEP As Integer
            Dim iCnt1 As Integer
            Dim iCnt As Integer
            intSTEP = 5
            intMAX = Math.Ceiling((M_BUMN_CNT + 1) / intSTEP) - 1

            ' ===========================>キーを分割して５件づつ追加
            For iCnt1 = 0 To intMAX

                ' 追加
                For iCnt = 0 To intSTEP - 1

                    Dim iCnt2 As Integer
                    iCnt2 = iCnt1 * intSTEP + iCnt
                    If iCnt2 > M_BUMN_CNT - 1 Then

                        Exit For

                    End If

                    MySQL_SQL = ""

                    If M_CHAIN.CHADTEN = "0" Then
                        MySQL_SQL = MySQL_SQL & "INSERT INTO m_bumon"
                        MySQL_SQL = MySQL_SQL & "( bmnchcd, bmncode, bmnbgrp, bmnname, bmnnam2, bmntxkb, bmnkino, bmntxrt, bmntxr2"
                        MySQL_SQL = MySQL_SQL & ") VALUES "

                        MySQL_SQL = MySQL_SQL & "( " & M_ONPOSUSR.CHAIN
                        MySQL_SQL = MySQL_SQL & ", " & M_BUMN_TB(iCnt2).D0010
                        MySQL_SQL = MySQL_SQL & ", " & M_BUMN_TB(iCnt2).D0020
                        MySQL_SQL = MySQL_SQL & ",'" & M_BUMN_TB(iCnt2).D0030 & "'"
                        MySQL_SQL = MySQL_SQL & ",'" & M_BUMN_TB(iCnt2).D0035 & "'"
                        MySQL_SQL = MySQL_SQL & ",'" & M_BUMN_TB(iCnt2).D0050 & "'"
                        MySQL_SQL = MySQL_SQL & ",'" & M_BUMN_TB(iCnt2).D0060 & "'"
                        MySQL_SQL = MySQL_SQL & ", " & M_BUMN_TB(iCnt2).D0070
                        MySQL_SQL = MySQL_SQL & ", " & M_BUMN_TB(iCnt2).D0080
                        MySQL_SQL = MySQL_SQL & ")"
                    ElseIf M_CHAIN.CHADTEN = "1" Then
                        '転送データ区分＝1：新DB版 
                        MySQL_SQL = MySQL_SQL & "INSERT INTO M_BUMN"
                        MySQL_SQL = MySQL_SQL & "( chain, D0010, D0020, D0030, D0035, D0040, D0050, D0060, D0070, D0080"
                        MySQL_SQL = MySQL_SQL & ", D0090, D0100, D0110, D0120, D0130, D0140, D0150, D0160"
                        MySQL_SQL = MySQL_SQL & ") VALUES "

                        MySQL_SQL = MySQL_SQL & "( " & M_ONPOSUSR.CHAIN
                        MySQL_SQL = MySQL_SQL & ", " & M_BUMN_TB(iCnt2).D0010
                        MySQL_SQL = MySQL_SQL & ", " & M_BUMN_TB(iCnt2).D0020
                        MySQL_SQL = MySQL_SQL & ",'" & M_BUMN_TB(iCnt2).D0030 & "'"
                        MySQL_SQL = MySQL_SQL & ",'" & M_BUMN_TB(iCnt2).D0035 & "'"
                        MySQL_SQL = MySQL_SQL & ",'" & M_BUMN_TB(iCnt2).D0040 & "'"
                        MySQL_SQL = MySQL_SQL & ",'" & M_BUMN_TB(iCnt2).D0050 & "'"
                        MySQL_SQL = MySQL_SQL & ",'" & M_BUMN_TB(iCnt2).D0060 & "'"
                        MySQL_SQL = MySQL_SQL & ", " & M_BUMN_TB(iCnt2).D0070
                        MySQL_SQL = MySQL_SQL & ", " & M_BUMN_TB(iCnt2).D0080
                        MySQL_SQL = MySQL_SQL & ", " & M_BUMN_TB(iCnt2).D0090
                        MySQL_SQL = MySQL_SQL & ", " & M_BUMN_TB(iCnt2).D0100
                        MySQL_SQL = MySQL_SQL & ",'" & M_BUMN_TB(iCnt2).D0110 & "'"
                        MySQL_SQL = MySQL_SQL & ",'" & M_BUMN_TB(iCnt2).D0120 & "'"
                        MySQL_SQL = MySQL_SQL & ",'" & M_BUMN_TB(iCnt2).D0130 & "'"
                        MySQL_SQL = MySQL_SQL & ",'" & M_BUMN_TB(iCnt2).D0140 & "'"
                        MySQL_SQL = MySQL_SQL & ", " & M_BUMN_TB(iCnt2).D0150
                        MySQL_SQL = MySQL_SQL & ", " & M_BUMN_TB(iCnt2).D0160
                        MySQL_SQL = MySQL_SQL & ")"
                    End If

                    ReDim Preserve MySQL_SQL_TB(iCnt0)
                    MySQL_SQL_TB(iCnt0) = MySQL_SQL

                    iCnt0 = iCnt0 + 1

                Next

                MySQL_SQL_CNT = iCnt0
                Dim frmDB As New frm09IxneVikDB
                frmDB.ShowDialog()
                If MySQL_REC(0) = MySQL_OK Then
                Else
                    GoTo SVR_BUMON_UPLOADORD_ERR
                End If

                iCnt0 = 0

            Next

            ' 更新
            If M_MSTUPD_UPD("updbumn", MSTUPD_BUMN) = False Then
                Exit Function
            End If

            bolRTN = True

SVR_BUMON_UPLOADORD_ERR:

        Catch ex As Exception
            Call ERROR_MESSAGE("mod92MYSQL", "SVR_BUMON_UPLOADORD", ex.Message)
        End Try

SVR_BUMON_UPLOADORD_END:
        Return bolRTN
    End Function

    Public Function MYSQL_MLINE_SET() As Boolean

        Dim bolRTN As Boolean
        bolRTN = False

        ' 更新
        If MYSQL_MLINE_OFF = False Then

            ReDim Preserve MySQL_SQL_TB(MySQL_SQL_CNT)
            MySQL_SQL_TB(MySQL_SQL_CNT) = MySQL_SQL
            MySQL_SQL_CNT = MySQL_SQL_CNT + 1

        Else

            ' 更新
            MySQL_MODE = ""
            frm09IxneVikDB.ShowDialog()
            If MySQL_REC(0) = MySQL_OK Then
            Else
                GoTo MYSQL_MLINE_SET_ERR
            End If

        End If

        bolRTN = True

MYSQL_MLINE_SET_ERR:
        Return bolRTN
    End Function

    Public Function MYSQL_MLINE_JIKKOU() As Boolean


        Dim bolRTN As Boolean
        bolRTN = False

        If MYSQL_MLINE_OFF = False Then

            ' 実行
            MySQL_MODE = "mline"
            frm09IxneVikDB.ShowDialog()
            If MySQL_REC(0) = MySQL_OK Then
            Else
                GoTo MYSQL_MLINE_JIKKOU_ERR
            End If

        End If

        bolRTN = True

MYSQL_MLINE_JIKKOU_ERR:
        Return bolRTN
    End Function


    ''******************************************************************************
    ''* Function Name : M_BUNRUI_UPLORD(分類データのアップロード) 
    ''******************************************************************************
    Public Function M_BUNRUI_UPLORD() As Boolean
        Dim bolRTN As Boolean = False
        Dim iCnt0 As Integer

        Try

            ' 追加（１件づつ）
            MySQL_MODE = "mline"

            '削除
            iCnt0 = 0

            MySQL_SQL = ""
            If M_CHAIN.CHADTEN = "0" Then
                MySQL_SQL = MySQL_SQL & "DELETE FROM m_bunrui"
                MySQL_SQL = MySQL_SQL & " WHERE bunchcd =  " & M_ONPOSUSR.CHAIN
            ElseIf M_CHAIN.CHADTEN = "1" Then
                '転送データ区分＝1：新DB版 
                MySQL_SQL = MySQL_SQL & "DELETE FROM M_BRUI"
                MySQL_SQL = MySQL_SQL & " WHERE chain =  " & M_ONPOSUSR.CHAIN
            End If

            ReDim Preserve MySQL_SQL_TB(iCnt0)
            MySQL_SQL_TB(iCnt0) = MySQL_SQL

            iCnt0 = iCnt0 + 1

            Dim intMAX As Integer
            Dim intSTEP As Integer
            Dim iCnt1 As Integer
            Dim iCnt As Integer
            intSTEP = 7
            intMAX = Math.Ceiling((M_BRUI_CNT + 1) / intSTEP) - 1


            For iCnt1 = 0 To intMAX

                ' 追加
                For iCnt = 0 To intSTEP - 1

                    Dim iCnt2 As Integer
                    iCnt2 = iCnt1 * intSTEP + iCnt
                    If iCnt2 > M_BRUI_CNT - 1 Then

                        Exit For

                    End If

                    MySQL_SQL = ""

                    If M_CHAIN.CHADTEN = "0" Then
                        MySQL_SQL = MySQL_SQL & "INSERT INTO m_bunrui"
                        MySQL_SQL = MySQL_SQL & "( bunchcd, buncode, bunname"
                    ElseIf M_CHAIN.CHADTEN = "1" Then
                        '転送データ区分＝1：新DB版 
                        MySQL_SQL = MySQL_SQL & "INSERT INTO M_BRUI"
                        MySQL_SQL = MySQL_SQL & "( chain, D0010, D0020"
                    End If
                    MySQL_SQL = MySQL_SQL & ") VALUES "
                    MySQL_SQL = MySQL_SQL & "( " & M_ONPOSUSR.CHAIN
                    MySQL_SQL = MySQL_SQL & ", " & M_BRUI_TB(iCnt2).D0010
                    MySQL_SQL = MySQL_SQL & ",'" & M_BRUI_TB(iCnt2).D0020 & "'"
                    MySQL_SQL = MySQL_SQL & ")"

                    ReDim Preserve MySQL_SQL_TB(iCnt0)
                    MySQL_SQL_TB(iCnt0) = MySQL_SQL

                    iCnt0 = iCnt0 + 1

                Next

                MySQL_SQL_CNT = iCnt0
                frm09IxneVikDB.ShowDialog()
                If MySQL_REC(0) = MySQL_OK Then
                Else
                    GoTo M_BUNRUI_UPLORD_ERR
                End If

                iCnt0 = 0

            Next

            ' 更新
            If M_MSTUPD_UPD("updbrui", 268) = False Then
                Exit Function
            End If

            bolRTN = True

M_BUNRUI_UPLORD_ERR:

        Catch ex As Exception
            Call ERROR_MESSAGE("mod92MYSQL", "M_BUNRUI_UPLORD", ex.Message)
        End Try

M_BUNRUI_UPLORD_END:
        Return bolRTN
    End Function

    ''******************************************************************************
    ''* Function Name : M_BUNSAI_UPLORD(分細データのアップロード) 
    ''******************************************************************************
    Public Function M_BUNSAI_UPLORD() As Boolean
        Dim bolRTN As Boolean = False
        Dim iCnt0 As Integer

        Try

            ' 追加（１件づつ）
            MySQL_MODE = "mline"

            '削除
            iCnt0 = 0

            MySQL_SQL = ""
            If M_CHAIN.CHADTEN = "0" Then
                MySQL_SQL = MySQL_SQL & "DELETE FROM m_bunsai"
                MySQL_SQL = MySQL_SQL & " WHERE bnschcd =  " & M_ONPOSUSR.CHAIN
            ElseIf M_CHAIN.CHADTEN = "1" Then
                '転送データ区分＝1：新DB版 
                MySQL_SQL = MySQL_SQL & "DELETE FROM M_BRU2"
                MySQL_SQL = MySQL_SQL & " WHERE chain =  " & M_ONPOSUSR.CHAIN
            End If

            ReDim Preserve MySQL_SQL_TB(iCnt0)
            MySQL_SQL_TB(iCnt0) = MySQL_SQL

            iCnt0 = iCnt0 + 1

            Dim intMAX As Integer
            Dim intSTEP As Integer
            Dim iCnt1 As Integer
            Dim iCnt As Integer
            intSTEP = 7
            intMAX = Math.Ceiling((M_BRU2_CNT + 1) / intSTEP) - 1


            For iCnt1 = 0 To intMAX

                ' 追加
                For iCnt = 0 To intSTEP - 1

                    Dim iCnt2 As Integer
                    iCnt2 = iCnt1 * intSTEP + iCnt
                    If iCnt2 > M_BRU2_CNT - 1 Then

                        Exit For

                    End If

                    MySQL_SQL = ""

                    If M_CHAIN.CHADTEN = "0" Then
                        MySQL_SQL = MySQL_SQL & "INSERT INTO m_bunsai"
                        MySQL_SQL = MySQL_SQL & "( bnschcd, bnsdaib, bnssaib, bnsname"
                    ElseIf M_CHAIN.CHADTEN = "1" Then
                        '転送データ区分＝1：新DB版 
                        MySQL_SQL = MySQL_SQL & "INSERT INTO M_BRU2"
                        MySQL_SQL = MySQL_SQL & "( chain, D0010, D0020, D0030"
                    End If

                    MySQL_SQL = MySQL_SQL & ") VALUES "
                    MySQL_SQL = MySQL_SQL & "( " & M_ONPOSUSR.CHAIN
                    MySQL_SQL = MySQL_SQL & ", " & M_BRU2_TB(iCnt2).D0010
                    MySQL_SQL = MySQL_SQL & ", " & M_BRU2_TB(iCnt2).D0020
                    MySQL_SQL = MySQL_SQL & ",'" & M_BRU2_TB(iCnt2).D0030 & "'"
                    MySQL_SQL = MySQL_SQL & ")"

                    ReDim Preserve MySQL_SQL_TB(iCnt0)
                    MySQL_SQL_TB(iCnt0) = MySQL_SQL

                    iCnt0 = iCnt0 + 1

                Next

                MySQL_SQL_CNT = iCnt0
                frm09IxneVikDB.ShowDialog()
                If MySQL_REC(0) = MySQL_OK Then
                Else
                    GoTo M_BUNSAI_UPLORD_ERR
                End If

                iCnt0 = 0

            Next

            bolRTN = True

M_BUNSAI_UPLORD_ERR:

        Catch ex As Exception
            Call ERROR_MESSAGE("mod92MYSQL", "M_BUNSAI_UPLORD", ex.Message)
        End Try

M_BUNSAI_UPLORD_END:
        Return bolRTN
    End Function

    ''******************************************************************************
    ''* Function Name : M_BUNSAX_UPLORD(改定分類CP継承データのアップロード) 
    ''******************************************************************************
    Public Function M_BUNSAX_UPLORD() As Boolean
        Dim bolRTN As Boolean = False
        Dim iCnt0 As Integer

        Try

            ' 追加（１件づつ）
            MySQL_MODE = "mline"

            '削除
            iCnt0 = 0

            MySQL_SQL = ""
            If M_CHAIN.CHADTEN = "0" Then
                MySQL_SQL = MySQL_SQL & "DELETE FROM m_bunsax"
                MySQL_SQL = MySQL_SQL & " WHERE bnxchcd =  " & M_ONPOSUSR.CHAIN
            ElseIf M_CHAIN.CHADTEN = "1" Then
                '転送データ区分＝1：新DB版 
                MySQL_SQL = MySQL_SQL & "DELETE FROM M_BRU3"
                MySQL_SQL = MySQL_SQL & " WHERE chain =  " & M_ONPOSUSR.CHAIN
            End If

            ReDim Preserve MySQL_SQL_TB(iCnt0)
            MySQL_SQL_TB(iCnt0) = MySQL_SQL

            iCnt0 = iCnt0 + 1

            Dim intMAX As Integer
            Dim intSTEP As Integer
            Dim iCnt1 As Integer
            Dim iCnt As Integer
            intSTEP = 7
            intMAX = Math.Ceiling((M_BRU3_CNT + 1) / intSTEP) - 1


            For iCnt1 = 0 To intMAX

                ' 追加
                For iCnt = 0 To intSTEP - 1

                    Dim iCnt2 As Integer
                    iCnt2 = iCnt1 * intSTEP + iCnt
                    If iCnt2 > M_BRU3_CNT - 1 Then

                        Exit For

                    End If

                    MySQL_SQL = ""

                    If M_CHAIN.CHADTEN = "0" Then
                        MySQL_SQL = MySQL_SQL & "INSERT INTO m_bunsax"
                        MySQL_SQL = MySQL_SQL & "( bnxchcd, bnxdaib, bnxchub, bnxsaib, bnxname"
                    ElseIf M_CHAIN.CHADTEN = "1" Then
                        '転送データ区分＝1：新DB版 
                        MySQL_SQL = MySQL_SQL & "INSERT INTO M_BRU3"
                        MySQL_SQL = MySQL_SQL & "( chain, D0010, D0020, D0030, D0040"
                    End If

                    MySQL_SQL = MySQL_SQL & ") VALUES "
                    MySQL_SQL = MySQL_SQL & "( " & M_ONPOSUSR.CHAIN
                    MySQL_SQL = MySQL_SQL & ", " & M_BRU3_TB(iCnt2).D0010
                    MySQL_SQL = MySQL_SQL & ", " & M_BRU3_TB(iCnt2).D0020
                    MySQL_SQL = MySQL_SQL & ", " & M_BRU3_TB(iCnt2).D0030
                    MySQL_SQL = MySQL_SQL & ",'" & M_BRU3_TB(iCnt2).D0040 & "'"
                    MySQL_SQL = MySQL_SQL & ")"

                    ReDim Preserve MySQL_SQL_TB(iCnt0)
                    MySQL_SQL_TB(iCnt0) = MySQL_SQL

                    iCnt0 = iCnt0 + 1

                Next

                MySQL_SQL_CNT = iCnt0
                frm09IxneVikDB.ShowDialog()
                If MySQL_REC(0) = MySQL_OK Then
                Else
                    GoTo M_BUNSAX_UPLORD_ERR
                End If

                iCnt0 = 0

            Next

            bolRTN = True

M_BUNSAX_UPLORD_ERR:

        Catch ex As Exception
            Call ERROR_MESSAGE("mod92MYSQL", "M_BUNSAX_UPLORD", ex.Message)
        End Try

M_BUNSAX_UPLORD_END:
        Return bolRTN
    End Function

    ''******************************************************************************
    ''* Function Name : M_SYOHIN_UPLORD(商品データのアップロード) 
    ''* 
    ''******************************************************************************
    Public Function M_SYOHIN_UPLORD() As Boolean
        Dim bolRTN As Boolean = False
        Dim iCnt0 As Integer
        Dim iCnt1 As Integer

        Try

            '
            '   オンラインマスタのアップロード
            '
            ' 追加（１件づつ）
            MySQL_MODE = "mline"

            '削除
            iCnt0 = 0

            MySQL_SQL = ""
            If M_CHAIN.CHADTEN = "0" Then
                MySQL_SQL = MySQL_SQL & "DELETE FROM m_syohin"
                MySQL_SQL = MySQL_SQL & " WHERE itmchcd =  " & M_ONPOSUSR.CHAIN
            ElseIf M_CHAIN.CHADTEN = "1" Then
                '転送データ区分＝1：新DB版 
                MySQL_SQL = MySQL_SQL & "DELETE FROM M_ITEM"
                MySQL_SQL = MySQL_SQL & " WHERE chain =  " & M_ONPOSUSR.CHAIN
            End If
            ReDim Preserve MySQL_SQL_TB(iCnt0)
            MySQL_SQL_TB(iCnt0) = MySQL_SQL

            iCnt0 = iCnt0 + 1

            Dim intMAX As Integer
            Dim intSTEP As Integer
            Dim iCnt2 As Integer
            Dim iCnt3 As Integer
            intSTEP = 1
            intMAX = Math.Ceiling((M_ITEM_CNT + 1) / intSTEP) - 1


            For iCnt1 = 0 To intMAX

                MySQL_SQL = ""

                If M_CHAIN.CHADTEN = "0" Then
                    MySQL_SQL = MySQL_SQL & "INSERT INTO m_syohin"
                    MySQL_SQL = MySQL_SQL & "( itmchcd, itmcode, itmname, itmnam2, itmkana, itmbaika, itmgenka, itmbumon, itmbunrui"
                    MySQL_SQL = MySQL_SQL & ", itmbunsai, itmbunsax, itmtxkb, itmkino, itmsdate, itmedate, itmupdt, itmsire, itmirisu, itmhako"
                    MySQL_SQL = MySQL_SQL & ", itmhaten, itmhasur, itmbara, itminfo, itmdelkbn"
                ElseIf M_CHAIN.CHADTEN = "1" Then
                    '転送データ区分＝1：新DB版 
                    MySQL_SQL = MySQL_SQL & "INSERT INTO M_ITEM"
                    MySQL_SQL = MySQL_SQL & "( chain, D0010, D0020, D0030, D0040, D0050, D0060, D0070, D0075, D0076, D0078, D0080, D0090, D0100"
                    MySQL_SQL = MySQL_SQL & ", D0110, D0120, D0150, D0160, D0170"
                    MySQL_SQL = MySQL_SQL & ", D0180, D0190, D0210, D0220, DELKB"
                End If

                MySQL_SQL = MySQL_SQL & ") VALUES "

                Dim strVAL1 As String
                Dim strVAL2 As String
                Dim strVAL3 As String
                strVAL1 = MySQL_SQL
                strVAL2 = MySQL_SQL
                strVAL3 = MySQL_SQL

                Dim SKEY1 As String
                Dim SKEY2 As String
                Dim SKEY3 As String
                SKEY1 = ""
                SKEY2 = ""
                SKEY3 = ""

                ' 追加
                For iCnt2 = 0 To intSTEP - 1

                    iCnt3 = iCnt1 * intSTEP + iCnt2
                    SYS_UPLOAD_CNT = iCnt3 & "/" & M_ITEM_CNT

                    If iCnt3 > M_ITEM_CNT - 1 Then

                        Exit For

                    End If

                    ' ===>情報設定に対して変換処理（商品マスタ）
                    M_ITEM_TB(iCnt3).D0020 = HTML_HENKAN(M_ITEM_TB(iCnt3).D0020)
                    M_ITEM_TB(iCnt3).D0030 = HTML_HENKAN(M_ITEM_TB(iCnt3).D0030)
                    M_ITEM_TB(iCnt3).D0040 = HTML_HENKAN(M_ITEM_TB(iCnt3).D0040)

                    Dim STRREC As String
                    STRREC = ""
                    STRREC = STRREC & "( " & M_ONPOSUSR.CHAIN
                    STRREC = STRREC & ",'" & M_ITEM_TB(iCnt3).D0010 & "'"
                    STRREC = STRREC & ",'" & M_ITEM_TB(iCnt3).D0020 & "'"
                    STRREC = STRREC & ",'" & M_ITEM_TB(iCnt3).D0030 & "'"
                    Dim D0040_WK As String
                    D0040_WK = M_ITEM_TB(iCnt3).D0040.Replace(" ", "")  ' 商品マスタＣＳＶからのアップロードのためスペース除去

                    STRREC = STRREC & ",'" & D0040_WK & "'"
                    STRREC = STRREC & ", " & M_ITEM_TB(iCnt3).D0050
                    STRREC = STRREC & ", " & M_ITEM_TB(iCnt3).D0060
                    STRREC = STRREC & ",'" & M_ITEM_TB(iCnt3).D0070 & "'"
                    STRREC = STRREC & ",'" & M_ITEM_TB(iCnt3).D0075 & "'"
                    STRREC = STRREC & ",'" & M_ITEM_TB(iCnt3).D0076 & "'"
                    STRREC = STRREC & ",'" & M_ITEM_TB(iCnt3).D0078 & "'"
                    STRREC = STRREC & ",'" & M_ITEM_TB(iCnt3).D0080 & "'"
                    STRREC = STRREC & ",'" & M_ITEM_TB(iCnt3).D0090 & "'"
                    STRREC = STRREC & ",'" & M_ITEM_TB(iCnt3).D0100 & "'"
                    STRREC = STRREC & ",'" & M_ITEM_TB(iCnt3).D0110 & "'"
                    STRREC = STRREC & ",'" & M_ITEM_TB(iCnt3).D0120 & "'"
                    STRREC = STRREC & ",'" & M_ITEM_TB(iCnt3).D0150 & "'"
                    STRREC = STRREC & ",'" & M_ITEM_TB(iCnt3).D0160 & "'"
                    STRREC = STRREC & ",'" & M_ITEM_TB(iCnt3).D0170 & "'"
                    STRREC = STRREC & ",'" & M_ITEM_TB(iCnt3).D0180 & "'"
                    STRREC = STRREC & ",'" & M_ITEM_TB(iCnt3).D0190 & "'"
                    STRREC = STRREC & ",'" & M_ITEM_TB(iCnt3).D0210 & "'"
                    STRREC = STRREC & ",'" & M_ITEM_TB(iCnt3).D0220 & "'"

                    STRREC = STRREC & ",'0'"

                    STRREC = STRREC & ")"

                    If iCnt2 = 0 Then
                        MySQL_SQL = MySQL_SQL & STRREC
                    Else
                        MySQL_SQL = MySQL_SQL & ", " & STRREC
                    End If

                    If iCnt2 = 0 Then
                        strVAL1 = strVAL1 & STRREC
                        SKEY1 = STRREC
                    ElseIf iCnt2 = 1 Then
                        strVAL2 = strVAL2 & STRREC
                        SKEY2 = STRREC
                    ElseIf iCnt2 = 2 Then
                        strVAL3 = strVAL3 & STRREC
                        SKEY3 = STRREC
                    End If

                Next


                If SKEY1 = "" And SKEY2 = "" And SKEY3 = "" Then
                Else

                    ReDim Preserve MySQL_SQL_TB(iCnt0)
                    MySQL_SQL_TB(iCnt0) = MySQL_SQL

                    iCnt0 = iCnt0 + 1

                    MySQL_SQL_CNT = iCnt0
                    frm09IxneVikDB.ShowDialog()
                    If MySQL_REC(0) = MySQL_OK Then
                    Else

                        ReDim Preserve MySQL_SQL_TB(0)
                        MySQL_SQL_TB(0) = strVAL1
                        MySQL_SQL_CNT = 1
                        frm09IxneVikDB.ShowDialog()
                        If MySQL_REC(0) = MySQL_OK Then
                        Else
                            MsgBox("uplod error" & vbCrLf & SKEY1)
                            Call TraceOut("uplod error", 0)
                            Call TraceOut(strVAL1, 0)
                        End If

                        MySQL_SQL_TB(0) = strVAL2
                        MySQL_SQL_CNT = 1
                        frm09IxneVikDB.ShowDialog()
                        If MySQL_REC(0) = MySQL_OK Then
                        Else
                            MsgBox("uplod error" & vbCrLf & SKEY2)
                            Call TraceOut("uplod error", 0)
                            Call TraceOut(strVAL2, 0)
                        End If

                        MySQL_SQL_TB(0) = strVAL3
                        MySQL_SQL_CNT = 1
                        frm09IxneVikDB.ShowDialog()
                        If MySQL_REC(0) = MySQL_OK Then
                        Else
                            MsgBox("uplod error" & vbCrLf & SKEY3)
                            Call TraceOut("uplod error", 0)
                            Call TraceOut(strVAL3, 0)
                        End If

                    End If

                End If

                iCnt0 = 0

            Next

            ' 更新
            If M_MSTUPD_UPD("upditem", 269) = False Then
                Exit Function
            End If

            bolRTN = True

M_SYOHIN_UPLORD_ERR:

        Catch ex As Exception
            Call ERROR_MESSAGE("mod92MYSQL", "M_SYOHIN_UPLORD", ex.Message)
        End Try

M_SYOHIN_UPLORD_END:
        Return bolRTN
    End Function

    ''******************************************************************************
    ''* Function Name : M_SYOHIN_UPLORD_ONE(商品データの更新) 
    ''* 
    ''******************************************************************************
    Public Function M_SYOHIN_UPLORD_ONE(ByVal strMODE As String) As Boolean
        Dim bolRTN As Boolean = False

        If SYS_MST_UPLOAD = False Then
            ' マスタ更新ＯＦＦ
            bolRTN = True
            GoTo M_SYOHIN_UPLORD_ONE_END
        ElseIf SYS_OFFLINE_MODE = True Then
            ' オフラインの時は商品マスタを更新しない
            bolRTN = True
            GoTo M_SYOHIN_UPLORD_ONE_END
        End If

        bolRTN = False

        Try
            '追加
            MySQL_MODE = "mline"

            ' 情報設定の変換処理


            M_ITEM.D0020 = HTML_HENKAN(M_ITEM.D0020)
            M_ITEM.D0030 = HTML_HENKAN(M_ITEM.D0030)
            M_ITEM.D0040 = HTML_HENKAN(M_ITEM.D0040)


            ReDim MySQL_SQL_TB(2)

            If strMODE = "INS" Then

                ' 追加

                MySQL_SQL = ""

                If M_CHAIN.CHADTEN = "0" Then
                    MySQL_SQL = MySQL_SQL & "INSERT INTO m_syohin"
                    MySQL_SQL = MySQL_SQL & "( itmchcd, itmcode, itmname, itmnam2, itmkana, itmbaika, itmgenka, itmbumon, itmbunrui"
                    MySQL_SQL = MySQL_SQL & ", itmbunsai, itmbunsax, itmtxkb, itmkino, itmsdate, itmedate, itmupdt, itmsire, itmirisu, itmhako"
                    MySQL_SQL = MySQL_SQL & ", itmhaten, itmhasur, itmbara, itminfo, itmbiko, itmdelkbn"
                ElseIf M_CHAIN.CHADTEN = "1" Then
                    '転送データ区分＝1：新DB版 
                    MySQL_SQL = MySQL_SQL & "INSERT INTO M_ITEM"
                    MySQL_SQL = MySQL_SQL & "( chain, D0010, D0020, D0030, D0040, D0050, D0060, D0070, D0075, D0076, D0078"
                    MySQL_SQL = MySQL_SQL & ", D0080, D0090, D0100, D0110, D0120, D0150, D0160, D0170, D0180, D0190, D0210, D0220, D0230, DELKB"
                End If
                MySQL_SQL = MySQL_SQL & ") VALUES "
                MySQL_SQL = MySQL_SQL & "( " & M_ONPOSUSR.CHAIN
                MySQL_SQL = MySQL_SQL & ",'" & M_ITEM.D0010 & "'"
                MySQL_SQL = MySQL_SQL & ",'" & M_ITEM.D0020 & "'"
                MySQL_SQL = MySQL_SQL & ",'" & M_ITEM.D0030 & "'"
                Dim D0040_WK As String
                D0040_WK = M_ITEM.D0040.Replace(" ", "")  ' 商品マスタＣＳＶからのアップロードのためスペース除去

                MySQL_SQL = MySQL_SQL & ",'" & D0040_WK & "'"
                MySQL_SQL = MySQL_SQL & ", " & M_ITEM.D0050
                MySQL_SQL = MySQL_SQL & ", " & M_ITEM.D0060
                MySQL_SQL = MySQL_SQL & ",'" & M_ITEM.D0070 & "'"
                MySQL_SQL = MySQL_SQL & ",'" & M_ITEM.D0075 & "'"
                MySQL_SQL = MySQL_SQL & ",'" & M_ITEM.D0076 & "'"
                MySQL_SQL = MySQL_SQL & ",'" & M_ITEM.D0078 & "'"
                MySQL_SQL = MySQL_SQL & ",'" & M_ITEM.D0080 & "'"
                MySQL_SQL = MySQL_SQL & ",'" & M_ITEM.D0090 & "'"
                MySQL_SQL = MySQL_SQL & ",'" & M_ITEM.D0100 & "'"
                MySQL_SQL = MySQL_SQL & ",'" & M_ITEM.D0110 & "'"
                MySQL_SQL = MySQL_SQL & ",'" & M_ITEM.D0120 & "'"
                MySQL_SQL = MySQL_SQL & ",'" & M_ITEM.D0150 & "'"
                MySQL_SQL = MySQL_SQL & ",'" & M_ITEM.D0160 & "'"
                MySQL_SQL = MySQL_SQL & ",'" & M_ITEM.D0170 & "'"
                MySQL_SQL = MySQL_SQL & ",'" & M_ITEM.D0180 & "'"
                MySQL_SQL = MySQL_SQL & ",'" & M_ITEM.D0190 & "'"
                MySQL_SQL = MySQL_SQL & ",'" & M_ITEM.D0210 & "'"
                MySQL_SQL = MySQL_SQL & ",'" & M_ITEM.D0220 & "'"
                MySQL_SQL = MySQL_SQL & ",'" & M_ITEM.D0230 & "'"
                MySQL_SQL = MySQL_SQL & ",'0'"
                MySQL_SQL = MySQL_SQL & ")"

            ElseIf strMODE = "UPD" Then

                ' 更新

                MySQL_SQL = ""

                If M_CHAIN.CHADTEN = "0" Then
                    MySQL_SQL = MySQL_SQL & "UPDATE m_syohin SET "
                    MySQL_SQL = MySQL_SQL & " itmname   = '" & M_ITEM.D0020 & "'"
                    MySQL_SQL = MySQL_SQL & ",itmnam2   = '" & M_ITEM.D0030 & "'"
                    Dim D0040_WK As String
                    D0040_WK = M_ITEM.D0040.Replace(" ", "")  ' 商品マスタＣＳＶからのアップロードのためスペース除去

                    MySQL_SQL = MySQL_SQL & ",itmkana   = '" & D0040_WK & "'"
                    MySQL_SQL = MySQL_SQL & ",itmbaika  =  " & M_ITEM.D0050
                    MySQL_SQL = MySQL_SQL & ",itmgenka  =  " & M_ITEM.D0060
                    MySQL_SQL = MySQL_SQL & ",itmbumon  = '" & M_ITEM.D0070 & "'"
                    MySQL_SQL = MySQL_SQL & ",itmbunrui = '" & M_ITEM.D0075 & "'"
                    MySQL_SQL = MySQL_SQL & ",itmbunsai = '" & M_ITEM.D0076 & "'"
                    MySQL_SQL = MySQL_SQL & ",itmbunsax = '" & M_ITEM.D0078 & "'"
                    MySQL_SQL = MySQL_SQL & ",itmtxkb   = '" & M_ITEM.D0080 & "'"
                    MySQL_SQL = MySQL_SQL & ",itmkino   = '" & M_ITEM.D0090 & "'"
                    MySQL_SQL = MySQL_SQL & ",itmsdate  = '" & M_ITEM.D0100 & "'"
                    MySQL_SQL = MySQL_SQL & ",itmedate  = '" & M_ITEM.D0110 & "'"
                    MySQL_SQL = MySQL_SQL & ",itmupdt   = '" & M_ITEM.D0120 & "'"
                    MySQL_SQL = MySQL_SQL & ",itmsire   = '" & M_ITEM.D0150 & "'"
                    MySQL_SQL = MySQL_SQL & ",itmirisu  = '" & M_ITEM.D0160 & "'"
                    MySQL_SQL = MySQL_SQL & ",itmhako   = '" & M_ITEM.D0170 & "'"
                    MySQL_SQL = MySQL_SQL & ",itmhaten  = '" & M_ITEM.D0180 & "'"
                    MySQL_SQL = MySQL_SQL & ",itmhasur  = '" & M_ITEM.D0190 & "'"
                    MySQL_SQL = MySQL_SQL & ",itmbara   = '" & M_ITEM.D0210 & "'"
                    MySQL_SQL = MySQL_SQL & ",itminfo   = '" & M_ITEM.D0220 & "'"
                    MySQL_SQL = MySQL_SQL & ",itmbiko   = '" & M_ITEM.D0230 & "'"
                    MySQL_SQL = MySQL_SQL & ",itmdelkbn = '0'"
                    MySQL_SQL = MySQL_SQL & " WHERE itmchcd =  " & M_ONPOSUSR.CHAIN
                    MySQL_SQL = MySQL_SQL & "   %a% itmcode = '" & M_ITEM.D0010 & "'"
                ElseIf M_CHAIN.CHADTEN = "1" Then
                    '転送データ区分＝1：新DB版 
                    MySQL_SQL = MySQL_SQL & "UPDATE M_ITEM SET "
                    MySQL_SQL = MySQL_SQL & " D0020 = '" & M_ITEM.D0020 & "'"
                    MySQL_SQL = MySQL_SQL & ",D0030 = '" & M_ITEM.D0030 & "'"
                    Dim D0040_WK As String
                    D0040_WK = M_ITEM.D0040.Replace(" ", "")  ' 商品マスタＣＳＶからのアップロードのためスペース除去

                    MySQL_SQL = MySQL_SQL & ",D0040 = '" & D0040_WK & "'"
                    MySQL_SQL = MySQL_SQL & ",D0050 =  " & M_ITEM.D0050
                    MySQL_SQL = MySQL_SQL & ",D0060 =  " & M_ITEM.D0060
                    MySQL_SQL = MySQL_SQL & ",D0070 = '" & M_ITEM.D0070 & "'"
                    MySQL_SQL = MySQL_SQL & ",D0075 = '" & M_ITEM.D0075 & "'"
                    MySQL_SQL = MySQL_SQL & ",D0076 = '" & M_ITEM.D0076 & "'"
                    MySQL_SQL = MySQL_SQL & ",D0078 = '" & M_ITEM.D0078 & "'"
                    MySQL_SQL = MySQL_SQL & ",D0080 = '" & M_ITEM.D0080 & "'"
                    MySQL_SQL = MySQL_SQL & ",D0090 = '" & M_ITEM.D0090 & "'"
                    MySQL_SQL = MySQL_SQL & ",D0100 = '" & M_ITEM.D0100 & "'"
                    MySQL_SQL = MySQL_SQL & ",D0110 = '" & M_ITEM.D0110 & "'"
                    MySQL_SQL = MySQL_SQL & ",D0120 = '" & M_ITEM.D0120 & "'"
                    MySQL_SQL = MySQL_SQL & ",D0150 = '" & M_ITEM.D0150 & "'"
                    MySQL_SQL = MySQL_SQL & ",D0160 = '" & M_ITEM.D0160 & "'"
                    MySQL_SQL = MySQL_SQL & ",D0170 = '" & M_ITEM.D0170 & "'"
                    MySQL_SQL = MySQL_SQL & ",D0180 = '" & M_ITEM.D0180 & "'"
                    MySQL_SQL = MySQL_SQL & ",D0190 = '" & M_ITEM.D0190 & "'"
                    MySQL_SQL = MySQL_SQL & ",D0210 = '" & M_ITEM.D0210 & "'"
                    MySQL_SQL = MySQL_SQL & ",D0220 = '" & M_ITEM.D0220 & "'"
                    MySQL_SQL = MySQL_SQL & ",D0230 = '" & M_ITEM.D0230 & "'"
                    MySQL_SQL = MySQL_SQL & ",DELKB = '0'"
                    MySQL_SQL = MySQL_SQL & " WHERE chain =  " & M_ONPOSUSR.CHAIN
                    MySQL_SQL = MySQL_SQL & "   %a% D0010 = '" & M_ITEM.D0010 & "'"

                End If
            ElseIf strMODE = "DEL" Then
                ' 削除（商品データはＤＢから削除できない）
                ' 削除区分を１の更新

                If M_CHAIN.CHADTEN = "0" Then
                    MySQL_SQL = ""
                    MySQL_SQL = MySQL_SQL & "UPDATE m_syohin SET "
                    MySQL_SQL = MySQL_SQL & " itmupdt   = '" & M_ITEM.D0120 & "'"
                    MySQL_SQL = MySQL_SQL & ",itmdelkbn = '1'"
                    MySQL_SQL = MySQL_SQL & " WHERE itmchcd =  " & M_ONPOSUSR.CHAIN
                    MySQL_SQL = MySQL_SQL & "   %a% itmcode = '" & M_ITEM.D0010 & "'"
                ElseIf M_CHAIN.CHADTEN = "1" Then
                    '転送データ区分＝1：新DB版 
                    MySQL_SQL = ""
                    MySQL_SQL = MySQL_SQL & "UPDATE M_ITEM SET "
                    MySQL_SQL = MySQL_SQL & " D0120 = '" & M_ITEM.D0120 & "'"
                    MySQL_SQL = MySQL_SQL & ",DELKB = '1'"
                    MySQL_SQL = MySQL_SQL & " WHERE chain =  " & M_ONPOSUSR.CHAIN
                    MySQL_SQL = MySQL_SQL & "   %a% D0010 = '" & M_ITEM.D0010 & "'"

                End If
            End If

            MySQL_SQL_TB(0) = MySQL_SQL

            ' 更新
            MySQL_SQL = ""
            MySQL_SQL = MySQL_SQL & "UPDATE m_mstupd "
            MySQL_SQL = MySQL_SQL & "   SET upditem = '" & M_ITEM.D0120 & "'"
            MySQL_SQL = MySQL_SQL & " WHERE updchcd =  " & M_ONPOSUSR.CHAIN
            MySQL_SQL_TB(1) = MySQL_SQL
            MySQL_SQL_CNT = 2

            TraceOut("M_ITEM " & strMODE & " " & M_ITEM.D0120 & " " & M_ITEM.D0010 & " " & M_ITEM.D0020, 0)

            frm09IxneVikDB.ShowDialog()
            If MySQL_REC(0) = MySQL_OK Then
            Else
                GoTo M_SYOHIN_UPLORD_ONE_ERR
            End If

            ' ＳＹＳＦ更新

            M_SYSF_TB(269).PARA1 = M_ITEM.D0120
            W_SYSF_TB(0) = M_SYSF_TB(269)
            W_SYSF_CNT = 1
            M_SYSF_UPD(0)

            bolRTN = True

M_SYOHIN_UPLORD_ONE_ERR:

        Catch ex As Exception
            Call ERROR_MESSAGE("mod92MYSQL", "M_SYOHIN_UPLORD_ONE", ex.Message)
        End Try

M_SYOHIN_UPLORD_ONE_END:
        Return bolRTN
    End Function

    Public Function S_SYOHIN_UPLORD() As Boolean

        Dim bolRTN As Boolean = False

        Try

            Dim intMAXALL As Integer
            MySQL_MODE = "mline"

            intMAXALL = 3    ' 同時送信数


            ' ●情報設定部分
            Dim WorkKANA As String
            Dim WorkKANA1 As String

            Dim iCnt0 As Integer
            Dim iCnt1 As Integer
            Dim iCnt2 As Integer
            Dim iCnt3 As Integer
            Dim iCnt4 As Integer

            ' 美容では
            ' 　分類コード
            ' 　　２０：商品
            ' 　　３０：消耗品
            ' 　　４０：備品
            ' 　　５０：技術
            ' 　　６０：器具
            ' 　　９０：商品セット
            'を区別する必要あり

            ' ===========================>キーを分割して、指定件数づつ加工処理
            For iCnt1 = 0 To Math.Ceiling((M_ITEM_CNT + 1) / intMAXALL) - 1

                iCnt2 = 0
                ' 加工処理
                For iCnt0 = 0 To intMAXALL - 1

                    iCnt3 = iCnt1 * intMAXALL + iCnt0
                    If iCnt3 > M_ITEM_CNT - 1 Then
                        Exit For
                    End If
                    iCnt4 = 0

                    ' 美容対応
                    If M_ONPOSUSR.CHAIN = CStr(101) Then
                        Select Case M_ITEM_TB(iCnt3).D0070
                            Case 20, 30, 40
                                iCnt4 = 5
                            Case 50
                                iCnt4 = 6
                            Case 60, 90
                                iCnt4 = 7
                            Case 70
                                iCnt4 = 8
                        End Select
                    End If

                    '
                    '   削除
                    '
DEL_S_SYOHIN:

                    If S_SYOHIN_UPLORD_CHECK(M_ITEM_TB(iCnt3).D0010) = False Then
                        GoTo NEXT_S_SYOHIN
                    End If

                    MySQL_SQL = ""
                    MySQL_SQL = MySQL_SQL & "DELETE FROM s_syohin"
                    MySQL_SQL = MySQL_SQL & " WHERE itmcode = '" & M_ITEM_TB(iCnt3).D0010 & "'"
                    ReDim Preserve MySQL_SQL_TB(iCnt2)
                    MySQL_SQL_TB(iCnt2) = MySQL_SQL
                    iCnt2 = iCnt2 + 1

INS_S_SYOHIN:

                    M_ITEM_TB(iCnt3).D0020 = HTML_HENKAN(M_ITEM_TB(iCnt3).D0020)
                    M_ITEM_TB(iCnt3).D0040 = HTML_HENKAN(M_ITEM_TB(iCnt3).D0040)

                    Dim D0040_WK As String

                    D0040_WK = M_ITEM_TB(iCnt3).D0040.Replace(" ", "")  ' 商品マスタＣＳＶからのアップロードのためスペース除去

                    WorkKANA1 = Mid$(M_ITEM_TB(iCnt3).D0090, 2, 1)
                    WorkKANA = Mid$(M_ITEM_TB(iCnt3).D0090, 3, 1)

                    ' Ｍ繰り返し
                    MySQL_SQL = ""
                    MySQL_SQL = MySQL_SQL & "INSERT INTO s_syohin"
                    MySQL_SQL = MySQL_SQL & "( itmcode, itmname, itmkana, itmusid, itmbumn, itmkbn1, itmkbn2, itmupdt"
                    MySQL_SQL = MySQL_SQL & ") VALUES "
                    MySQL_SQL = MySQL_SQL & "('" & M_ITEM_TB(iCnt3).D0010 & "'"
                    MySQL_SQL = MySQL_SQL & ",'" & M_ITEM_TB(iCnt3).D0020 & "'"
                    MySQL_SQL = MySQL_SQL & ",'" & D0040_WK & "'"
                    MySQL_SQL = MySQL_SQL & ",'" & M_ONPOSUSR.USERID & "'"
                    MySQL_SQL = MySQL_SQL & ", " & iCnt4
                    MySQL_SQL = MySQL_SQL & ",'" & WorkKANA1 & "'"
                    MySQL_SQL = MySQL_SQL & ",'" & WorkKANA & "'"
                    MySQL_SQL = MySQL_SQL & ",'" & SYS_EDATE & "'"
                    MySQL_SQL = MySQL_SQL & ")"
                    ReDim Preserve MySQL_SQL_TB(iCnt2)
                    MySQL_SQL_TB(iCnt2) = MySQL_SQL
                    iCnt2 = iCnt2 + 1
NEXT_S_SYOHIN:
                Next
                ' 実行
                If iCnt2 > 0 Then
                    MySQL_SQL_CNT = iCnt2
                    frm09IxneVikDB.ShowDialog()
                    If MySQL_REC(0) = MySQL_OK Then
                    Else
                        ' エラーがでても先に進む
                        MsgBox("uplod error")
                    End If
                End If
            Next

            bolRTN = True

S_SYOHIN_UPLORD_END:

        Catch ex As Exception
            Call ERROR_MESSAGE("mod92MYSQL", "S_SYOHIN_UPLORD", ex.Message)
        End Try

        Return bolRTN
    End Function

    ''******************************************************************************
    ''* Function Name : S_SYOHIN_UPLORD_CHECK(商品データのアップロードチェック)
    ''******************************************************************************
    Public Function S_SYOHIN_UPLORD_CHECK(ByVal strJANCD As String) As Boolean
        Dim bolRTN As Boolean = False

        If strJANCD.Length <> 13 OrElse Mid(strJANCD, 1, 7) = "0000045" OrElse Mid(strJANCD, 1, 7) = "0000049" OrElse Mid(strJANCD, 1, 2) = "45" OrElse Mid(strJANCD, 1, 2) = "49" Then
            bolRTN = True
        End If

        Return bolRTN
    End Function

    Public Function S_SYOHIN_UPLORD_ONE() As Boolean
        Dim bolRTN As Boolean = False

        Try

            If SYS_OFFLINE_MODE = True Then
                bolRTN = True
                GoTo S_SYOHIN_UPLORD_ONE_END
            End If

            '再追加（当該商品のみ）
            MySQL_MODE = "insert"

            MySQL_SQL = ""
            MySQL_SQL = MySQL_SQL & "INSERT INTO s_syohin"
            MySQL_SQL = MySQL_SQL & "( itmcode, itmname, itmkana, itmusid, itmbumn, itmkbn1, itmkbn2, itmupdt"
            MySQL_SQL = MySQL_SQL & ") VALUES "
            MySQL_SQL = MySQL_SQL & "('" & S_SYOHIN.itmcode & "'"
            MySQL_SQL = MySQL_SQL & ",'" & S_SYOHIN.itmname & "'"
            MySQL_SQL = MySQL_SQL & ",'" & S_SYOHIN.itmkana & "'"
            MySQL_SQL = MySQL_SQL & ",'" & S_SYOHIN.itmusid & "'"
            MySQL_SQL = MySQL_SQL & ", " & S_SYOHIN.itmbumn
            MySQL_SQL = MySQL_SQL & ",'" & S_SYOHIN.itmkbn1 & "'"
            MySQL_SQL = MySQL_SQL & ",'" & S_SYOHIN.itmkbn2 & "'"
            MySQL_SQL = MySQL_SQL & ",'" & SYS_EDATE & "'"
            MySQL_SQL = MySQL_SQL & ")"
            frm08MySQLServer.ShowDialog()
            If MySQL_REC(0) = MySQL_OK Then
            Else
                GoTo S_SYOHIN_UPLORD_ONE_ERR
            End If

            bolRTN = True

S_SYOHIN_UPLORD_ONE_ERR:

        Catch ex As Exception
            Call ERROR_MESSAGE("mod92MYSQL", "M_SYOHIN_UPLORD_ONE", ex.Message)
        End Try

S_SYOHIN_UPLORD_ONE_END:
        Return bolRTN

    End Function

    Public Function S_SYOHIN_UPLORD_ONE_UPDATE() As Boolean
        Dim bolRTN As Boolean = False

        Try

            If SYS_OFFLINE_MODE = True Then
                bolRTN = True
                GoTo S_SYOHIN_UPLORD_ONE_END
            End If

            MySQL_MODE = "update"

            MySQL_SQL = ""
            MySQL_SQL = MySQL_SQL & "UPDATE s_syohin "
            MySQL_SQL = MySQL_SQL & "   SET itmbumn =  " & S_SYOHIN.itmbumn
            MySQL_SQL = MySQL_SQL & " WHERE itmcode =  " & S_SYOHIN.itmcode

            frm08MySQLServer.ShowDialog()
            If MySQL_REC(0) = MySQL_OK Then
            Else
                Exit Function
            End If

            bolRTN = True

S_SYOHIN_UPLORD_ONE_ERR:

        Catch ex As Exception
            Call ERROR_MESSAGE("mod92MYSQL", "S_SYOHIN_UPLORD_ONE_UPDATE", ex.Message)
        End Try

S_SYOHIN_UPLORD_ONE_END:
        Return bolRTN

    End Function

    ''******************************************************************************
    ''* Function Name : M_NEBIKI_UPLORD(値引データのアップロード) 
    ''******************************************************************************
    Public Function M_NEBIKI_UPLORD() As Boolean
        Dim bolRTN As Boolean = False
        Dim iCnt0 As Integer

        Try

            ' 追加（１件づつ）
            MySQL_MODE = "mline"

            '削除
            iCnt0 = 0

            MySQL_SQL = ""
            If M_CHAIN.CHADTEN = "0" Then
                MySQL_SQL = MySQL_SQL & "DELETE FROM m_nebiki"
                MySQL_SQL = MySQL_SQL & " WHERE nebchcd =  " & M_ONPOSUSR.CHAIN
            ElseIf M_CHAIN.CHADTEN = "1" Then
                '転送データ区分＝1：新DB版 
                MySQL_SQL = MySQL_SQL & "DELETE FROM M_NEBI"
                MySQL_SQL = MySQL_SQL & " WHERE chain =  " & M_ONPOSUSR.CHAIN
            End If

            ReDim Preserve MySQL_SQL_TB(iCnt0)
            MySQL_SQL_TB(iCnt0) = MySQL_SQL

            iCnt0 = iCnt0 + 1

            Dim intMAX As Integer
            Dim intSTEP As Integer
            Dim iCnt1 As Integer
            Dim iCnt As Integer
            intSTEP = 7
            intMAX = Math.Ceiling((M_NEBI_CNT + 1) / intSTEP) - 1

            ' 追加
            For iCnt1 = 0 To intMAX

                For iCnt = 0 To intSTEP - 1

                    Dim iCnt2 As Integer
                    iCnt2 = iCnt1 * intSTEP + iCnt
                    If iCnt2 > M_NEBI_CNT - 1 Then

                        Exit For

                    End If

                    MySQL_SQL = ""

                    If M_CHAIN.CHADTEN = "0" Then

                        MySQL_SQL = MySQL_SQL & "INSERT INTO m_nebiki"
                        MySQL_SQL = MySQL_SQL & "( nebchcd, nebkubun, nebcode, nebname, nebhouho, nebmaisu, nebvalue"

                    ElseIf M_CHAIN.CHADTEN = "1" Then

                        '転送データ区分＝1：新DB版 
                        MySQL_SQL = MySQL_SQL & "INSERT INTO M_NEBI"
                        MySQL_SQL = MySQL_SQL & "( chain, D0010, D0020, D0030, D0040, D0050, D0060"
                    End If
                    MySQL_SQL = MySQL_SQL & ") VALUES "

                    MySQL_SQL = MySQL_SQL & "( " & M_ONPOSUSR.CHAIN

                    MySQL_SQL = MySQL_SQL & ", " & M_NEBI_TB(iCnt2).D0010
                    MySQL_SQL = MySQL_SQL & ", " & M_NEBI_TB(iCnt2).D0020
                    MySQL_SQL = MySQL_SQL & ",'" & M_NEBI_TB(iCnt2).D0030 & "'"
                    MySQL_SQL = MySQL_SQL & ",'" & M_NEBI_TB(iCnt2).D0040 & "'"
                    MySQL_SQL = MySQL_SQL & ",'" & M_NEBI_TB(iCnt2).D0050 & "'"
                    MySQL_SQL = MySQL_SQL & ", " & M_NEBI_TB(iCnt2).D0060

                    MySQL_SQL = MySQL_SQL & ")"

                    ReDim Preserve MySQL_SQL_TB(iCnt0)
                    MySQL_SQL_TB(iCnt0) = MySQL_SQL

                    iCnt0 = iCnt0 + 1

                Next

                MySQL_SQL_CNT = iCnt0
                frm09IxneVikDB.ShowDialog()
                If MySQL_REC(0) = MySQL_OK Then
                Else
                    GoTo M_NEBIKI_UPLORD_ERR
                End If

                iCnt0 = 0

            Next

            ' 更新
            If M_MSTUPD_UPD("updnebi", 270) = False Then
                Exit Function
            End If

            bolRTN = True

M_NEBIKI_UPLORD_ERR:

        Catch ex As Exception
            Call ERROR_MESSAGE("mod92MYSQL", "M_NEBIKI_UPLORD", ex.Message)
        End Try

M_NEBIKI_UPLORD_END:
        Return bolRTN
    End Function

    ''******************************************************************************
    ''* Function Name : M_TORIHIKI_UPLORD(取引データのアップロード) 
    ''******************************************************************************
    Public Function M_TORIHIKI_UPLORD() As Boolean
        Dim bolRTN As Boolean = False
        Dim iCnt0 As Integer

        Try

            ' 追加（１件づつ）
            MySQL_MODE = "mline"

            '削除
            iCnt0 = 0

            MySQL_SQL = ""
            If M_CHAIN.CHADTEN = "0" Then
                MySQL_SQL = MySQL_SQL & "DELETE FROM m_torihiki"
                MySQL_SQL = MySQL_SQL & " WHERE trichcd =  " & M_ONPOSUSR.CHAIN
            ElseIf M_CHAIN.CHADTEN = "1" Then
                '転送データ区分＝1：新DB版 
                MySQL_SQL = MySQL_SQL & "DELETE FROM M_TORI"
                MySQL_SQL = MySQL_SQL & " WHERE chain =  " & M_ONPOSUSR.CHAIN
            End If

            ReDim Preserve MySQL_SQL_TB(iCnt0)
            MySQL_SQL_TB(iCnt0) = MySQL_SQL

            iCnt0 = iCnt0 + 1

            Dim intMAX As Integer
            Dim intSTEP As Integer
            Dim iCnt1 As Integer
            Dim iCnt As Integer
            intSTEP = 5
            intMAX = Math.Ceiling((M_TORI_CNT + 1) / intSTEP) - 1

            ' ===========================>キーを分割して５件づつ追加
            For iCnt1 = 0 To intMAX

                For iCnt = 0 To intSTEP - 1

                    Dim iCnt2 As Integer
                    iCnt2 = iCnt1 * intSTEP + iCnt
                    If iCnt2 > M_TORI_CNT - 1 Then

                        Exit For

                    End If

                    MySQL_SQL = ""

                    If M_CHAIN.CHADTEN = "0" Then
                        MySQL_SQL = MySQL_SQL & "INSERT INTO m_torihiki"
                        MySQL_SQL = MySQL_SQL & "( trichcd, tricode, triname, trikbn1, trikbn2, trikbn3, trikbn4, trikbn5, trivalue"
                        MySQL_SQL = MySQL_SQL & ") VALUES "
                        MySQL_SQL = MySQL_SQL & "( " & M_ONPOSUSR.CHAIN
                        MySQL_SQL = MySQL_SQL & ", " & M_TORI_TB(iCnt2).D0010
                        MySQL_SQL = MySQL_SQL & ",'" & M_TORI_TB(iCnt2).D0020 & "'"
                        MySQL_SQL = MySQL_SQL & ",'" & M_TORI_TB(iCnt2).D0040 & "'"
                        MySQL_SQL = MySQL_SQL & ",'" & M_TORI_TB(iCnt2).D0050 & "'"
                        MySQL_SQL = MySQL_SQL & ",'" & M_TORI_TB(iCnt2).D0060 & "'"
                        MySQL_SQL = MySQL_SQL & ",'" & M_TORI_TB(iCnt2).D0070 & "'"
                        MySQL_SQL = MySQL_SQL & ",'" & M_TORI_TB(iCnt2).D0080 & "'"
                        MySQL_SQL = MySQL_SQL & ", " & M_TORI_TB(iCnt2).D0090
                        MySQL_SQL = MySQL_SQL & ")"
                    ElseIf M_CHAIN.CHADTEN = "1" Then
                        '転送データ区分＝1：新DB版 
                        MySQL_SQL = MySQL_SQL & "INSERT INTO M_TORI"
                        MySQL_SQL = MySQL_SQL & "( chain, D0010, D0020, D0030, D0040, D0050, D0060, D0070, D0080, D0090, D0100, D0110, D0120, D0130, D0140"
                        MySQL_SQL = MySQL_SQL & ") VALUES "
                        MySQL_SQL = MySQL_SQL & "( " & M_ONPOSUSR.CHAIN
                        MySQL_SQL = MySQL_SQL & ", " & M_TORI_TB(iCnt2).D0010
                        MySQL_SQL = MySQL_SQL & ",'" & M_TORI_TB(iCnt2).D0020 & "'"
                        MySQL_SQL = MySQL_SQL & ",'" & M_TORI_TB(iCnt2).D0030 & "'"
                        MySQL_SQL = MySQL_SQL & ",'" & M_TORI_TB(iCnt2).D0040 & "'"
                        MySQL_SQL = MySQL_SQL & ",'" & M_TORI_TB(iCnt2).D0050 & "'"
                        MySQL_SQL = MySQL_SQL & ",'" & M_TORI_TB(iCnt2).D0060 & "'"
                        MySQL_SQL = MySQL_SQL & ",'" & M_TORI_TB(iCnt2).D0070 & "'"
                        MySQL_SQL = MySQL_SQL & ",'" & M_TORI_TB(iCnt2).D0080 & "'"
                        MySQL_SQL = MySQL_SQL & ", " & M_TORI_TB(iCnt2).D0090
                        MySQL_SQL = MySQL_SQL & ",'" & M_TORI_TB(iCnt2).D0100 & "'"
                        MySQL_SQL = MySQL_SQL & ",'" & M_TORI_TB(iCnt2).D0110 & "'"
                        MySQL_SQL = MySQL_SQL & ",'" & M_TORI_TB(iCnt2).D0120 & "'"
                        MySQL_SQL = MySQL_SQL & ",'" & M_TORI_TB(iCnt2).D0130 & "'"
                        MySQL_SQL = MySQL_SQL & ",'" & M_TORI_TB(iCnt2).D0140 & "'"
                        MySQL_SQL = MySQL_SQL & ")"
                    End If

                    ReDim Preserve MySQL_SQL_TB(iCnt0)
                    MySQL_SQL_TB(iCnt0) = MySQL_SQL

                    iCnt0 = iCnt0 + 1

                Next

                MySQL_SQL_CNT = iCnt0
                frm09IxneVikDB.ShowDialog()
                If MySQL_REC(0) = MySQL_OK Then
                Else
                    GoTo M_TORIHIKI_UPLORD_ERR
                End If

                iCnt0 = 0

            Next

            ' 更新
            If M_MSTUPD_UPD("updtori", 271) = False Then
                Exit Function
            End If

            bolRTN = True

M_TORIHIKI_UPLORD_ERR:

        Catch ex As Exception
            Call ERROR_MESSAGE("mod92MYSQL", "M_TORIHIKI_UPLORD", ex.Message)
        End Try

M_TORIHIKI_UPLORD_END:
        Return bolRTN
    End Function

    ''******************************************************************************
    ''* Function Name : M_PRESET_UPLORD(プリセット値更新) 
    ''******************************************************************************
    Public Function M_PRESET_UPLORD() As Boolean
        Dim bolRTN As Boolean = False

        Try

            ' ＤＢ更新
            '削除
            MySQL_MODE = "delete"

            MySQL_SQL = ""

            If M_CHAIN.CHADTEN = "0" Then
                MySQL_SQL = MySQL_SQL & "DELETE FROM m_preset"
                MySQL_SQL = MySQL_SQL & " WHERE prechcd =  " & M_ONPOSUSR.CHAIN
            ElseIf M_CHAIN.CHADTEN = "1" Then
                '転送データ区分＝1：新DB版 
                MySQL_SQL = MySQL_SQL & "DELETE FROM M_PSET"
                MySQL_SQL = MySQL_SQL & " WHERE chain =  " & M_ONPOSUSR.CHAIN
            End If

            frm09IxneVikDB.ShowDialog()
            If MySQL_REC(0) = MySQL_OK Then
            Else
                GoTo M_PRESET_UPLORD_ERR
            End If

            'プリセット値の追加
            Dim iCnt1 As Integer

            '追加

            Dim iCnt As Integer

            RS_M_PSET = MSTDB.Execute("SELECT * FROM M_PSET" & " WHERE D0010 = 1")
            With RS_M_PSET
                iCnt = 0
                Do Until .EOF
                    ReDim Preserve M_PSET2_TB(iCnt)
                    If IsDBNull(.Fields("D0010").Value) = True Then
                        M_PSET2_TB(iCnt).D0010 = 0
                    Else
                        M_PSET2_TB(iCnt).D0010 = .Fields("D0010").Value
                    End If
                    If IsDBNull(.Fields("D0020").Value) = True Then
                        M_PSET2_TB(iCnt).D0020 = 0
                    Else
                        M_PSET2_TB(iCnt).D0020 = .Fields("D0020").Value
                    End If
                    If IsDBNull(.Fields("D0030").Value) = True Then
                        M_PSET2_TB(iCnt).D0030 = 0
                    Else
                        M_PSET2_TB(iCnt).D0030 = .Fields("D0030").Value
                    End If
                    If IsDBNull(.Fields("D0040").Value) = True Then
                        M_PSET2_TB(iCnt).D0040 = ""
                    Else
                        M_PSET2_TB(iCnt).D0040 = .Fields("D0040").Value
                    End If
                    If IsDBNull(.Fields("D0050").Value) = True Then
                        M_PSET2_TB(iCnt).D0050 = ""
                    Else
                        M_PSET2_TB(iCnt).D0050 = .Fields("D0050").Value
                    End If
                    If IsDBNull(.Fields("D0060").Value) = True Then
                        M_PSET2_TB(iCnt).D0060 = ""
                    Else
                        M_PSET2_TB(iCnt).D0060 = .Fields("D0060").Value
                    End If

                    ' 情報設定の変換処理
                    M_PSET2_TB(iCnt).D0060 = HTML_HENKAN(M_PSET2_TB(iCnt).D0060)
                    M_PSET2_TB(iCnt).D0060 = M_PSET2_TB(iCnt).D0060.Replace(vbCrLf, "vbCrLf")
                    M_PSET2_TB(iCnt).D0060 = M_PSET2_TB(iCnt).D0060.Replace(vbCr, "vbCrLf")
                    M_PSET2_TB(iCnt).D0060 = M_PSET2_TB(iCnt).D0060.Replace(vbLf, "vbCrLf")

                    If IsDBNull(.Fields("D0070").Value) = True Then
                        M_PSET2_TB(iCnt).D0070 = ""
                    Else
                        M_PSET2_TB(iCnt).D0070 = .Fields("D0070").Value
                    End If
                    If IsDBNull(.Fields("D0080").Value) = True Then
                        M_PSET2_TB(iCnt).D0080 = ""
                    Else
                        M_PSET2_TB(iCnt).D0080 = .Fields("D0080").Value
                    End If

                    .MoveNext()
                    iCnt = iCnt + 1
                Loop
                .Close()
            End With
            M_PSET2_CNT = iCnt
            RS_M_PSET = Nothing
            ' 追加

            MySQL_MODE = "insert"
            For iCnt1 = 0 To M_PSET2_CNT - 1


                MySQL_SQL = ""

                If M_CHAIN.CHADTEN = "0" Then

                    MySQL_SQL = MySQL_SQL & "INSERT INTO m_preset"
                    MySQL_SQL = MySQL_SQL & "( prechcd, presetno, pretabno, preichi, preckbn, precode, prekeytop, preirohai, preirozen"

                ElseIf M_CHAIN.CHADTEN = "1" Then

                    '転送データ区分＝1：新DB版 
                    MySQL_SQL = MySQL_SQL & "INSERT INTO M_PSET"
                    MySQL_SQL = MySQL_SQL & "( chain, D0010, D0020, D0030, D0040, D0050, D0060, D0070, D0080"

                End If

                MySQL_SQL = MySQL_SQL & ") VALUES "
                MySQL_SQL = MySQL_SQL & "( " & M_ONPOSUSR.CHAIN
                MySQL_SQL = MySQL_SQL & ", " & M_PSET2_TB(iCnt1).D0010
                MySQL_SQL = MySQL_SQL & ", " & M_PSET2_TB(iCnt1).D0020
                MySQL_SQL = MySQL_SQL & ", " & M_PSET2_TB(iCnt1).D0030
                MySQL_SQL = MySQL_SQL & ",'" & M_PSET2_TB(iCnt1).D0040 & "'"
                MySQL_SQL = MySQL_SQL & ",'" & M_PSET2_TB(iCnt1).D0050 & "'"
                MySQL_SQL = MySQL_SQL & ",'" & M_PSET2_TB(iCnt1).D0060 & "'"
                MySQL_SQL = MySQL_SQL & ",'" & M_PSET2_TB(iCnt1).D0070 & "'"
                MySQL_SQL = MySQL_SQL & ",'" & M_PSET2_TB(iCnt1).D0080 & "'"
                MySQL_SQL = MySQL_SQL & ")"

                frm09IxneVikDB.ShowDialog()
                If MySQL_REC(0) = MySQL_OK Then
                Else
                    GoTo M_PRESET_UPLORD_ERR
                End If

            Next

            ' 更新
            If M_MSTUPD_UPD("updpset", 272) = False Then
                Exit Function
            End If

            bolRTN = True

M_PRESET_UPLORD_ERR:

        Catch ex As Exception
            Call ERROR_MESSAGE("mod92MYSQL", "M_PRESET_UPLORD", ex.Message)
        End Try

M_PRESET_UPLORD_END:
        Return bolRTN
    End Function

    ''******************************************************************************
    ''* Function Name : M_RIYU_UPLORD(理由コードデータのアップロード) 
    ''******************************************************************************
    Public Function M_RIYU_UPLORD() As Boolean
        Dim bolRTN As Boolean = False
        Dim iCnt1 As Integer

        Try

            MySQL_MODE = "delete"

            '削除
            MySQL_SQL = ""
            If M_CHAIN.CHADTEN = "0" Then
                MySQL_SQL = MySQL_SQL & "DELETE FROM m_riyu"
                MySQL_SQL = MySQL_SQL & " WHERE riychcd =  " & M_ONPOSUSR.CHAIN
            ElseIf M_CHAIN.CHADTEN = "1" Then
                '転送データ区分＝1：新DB版 
                MySQL_SQL = MySQL_SQL & "DELETE FROM M_RIYU"
                MySQL_SQL = MySQL_SQL & " WHERE chain =  " & M_ONPOSUSR.CHAIN
            End If
            frm09IxneVikDB.ShowDialog()
            If MySQL_REC(0) = MySQL_OK Then
            Else
                GoTo M_RIYU_UPLORD_ERR
            End If

            ' 追加

            For iCnt1 = 0 To M_RIYU_CNT - 1

                MySQL_MODE = "insert"
                MySQL_SQL = ""
                If M_CHAIN.CHADTEN = "0" Then
                    MySQL_SQL = MySQL_SQL & "INSERT INTO m_riyu"
                    MySQL_SQL = MySQL_SQL & "( riychcd, riykubun, riycode, riyname, riyhyoji, riyhenko, fiynarabi"
                    MySQL_SQL = MySQL_SQL & ") VALUES "
                    MySQL_SQL = MySQL_SQL & "( " & M_ONPOSUSR.CHAIN
                    MySQL_SQL = MySQL_SQL & ",'" & M_RIYU_TB(iCnt1).D0010 & "'"
                    MySQL_SQL = MySQL_SQL & ", " & M_RIYU_TB(iCnt1).D0020
                    MySQL_SQL = MySQL_SQL & ",'" & M_RIYU_TB(iCnt1).D0030 & "'"
                    MySQL_SQL = MySQL_SQL & ",'" & M_RIYU_TB(iCnt1).D0040 & "'"
                    MySQL_SQL = MySQL_SQL & ",'" & M_RIYU_TB(iCnt1).D0050 & "'"
                    MySQL_SQL = MySQL_SQL & ",'" & M_RIYU_TB(iCnt1).D0060 & "'"
                    MySQL_SQL = MySQL_SQL & ")"
                ElseIf M_CHAIN.CHADTEN = "1" Then
                    '転送データ区分＝1：新DB版 
                    MySQL_SQL = MySQL_SQL & "INSERT INTO M_RIYU"
                    MySQL_SQL = MySQL_SQL & "( chain, D0010, D0020, D0030, D0040, D0050, D0060"
                    MySQL_SQL = MySQL_SQL & ", D0070, D0080, D0090, D0100, D0110, D0120, D0130"
                    MySQL_SQL = MySQL_SQL & ") VALUES "
                    MySQL_SQL = MySQL_SQL & "( " & M_ONPOSUSR.CHAIN
                    MySQL_SQL = MySQL_SQL & ",'" & M_RIYU_TB(iCnt1).D0010 & "'"
                    MySQL_SQL = MySQL_SQL & ", " & M_RIYU_TB(iCnt1).D0020
                    MySQL_SQL = MySQL_SQL & ",'" & M_RIYU_TB(iCnt1).D0030 & "'"
                    MySQL_SQL = MySQL_SQL & ",'" & M_RIYU_TB(iCnt1).D0040 & "'"
                    MySQL_SQL = MySQL_SQL & ",'" & M_RIYU_TB(iCnt1).D0050 & "'"
                    MySQL_SQL = MySQL_SQL & ",'" & M_RIYU_TB(iCnt1).D0060 & "'"
                    MySQL_SQL = MySQL_SQL & ",'" & M_RIYU_TB(iCnt1).D0070 & "'"
                    MySQL_SQL = MySQL_SQL & ",'" & M_RIYU_TB(iCnt1).D0080 & "'"
                    MySQL_SQL = MySQL_SQL & ",'" & M_RIYU_TB(iCnt1).D0090 & "'"
                    MySQL_SQL = MySQL_SQL & ",'" & M_RIYU_TB(iCnt1).D0100 & "'"
                    MySQL_SQL = MySQL_SQL & ",'" & M_RIYU_TB(iCnt1).D0110 & "'"
                    MySQL_SQL = MySQL_SQL & ", " & M_RIYU_TB(iCnt1).D0120
                    MySQL_SQL = MySQL_SQL & ",'" & M_RIYU_TB(iCnt1).D0130 & "'"
                    MySQL_SQL = MySQL_SQL & ")"
                End If
                frm09IxneVikDB.ShowDialog()
                If MySQL_REC(0) = MySQL_OK Then
                Else
                    GoTo M_RIYU_UPLORD_ERR
                End If

            Next

            ' 更新
            If M_MSTUPD_UPD("updriyu", 273) = False Then
                Exit Function
            End If

            bolRTN = True

M_RIYU_UPLORD_ERR:

        Catch ex As Exception
            Call ERROR_MESSAGE("mod92MYSQL", "M_RIYU_UPLORD", ex.Message)
        End Try

M_RIYU_UPLORD_END:
        Return bolRTN
    End Function

    ''******************************************************************************
    ''* Function Name : M_TENPO_UPLORD(店舗データのアップロード) 
    ''******************************************************************************
    Public Function M_TENPO_UPLORD() As Boolean
        Dim bolRTN As Boolean = False
        Dim iCnt0 As Integer

        Try

            ' 追加（１件づつ）
            MySQL_MODE = "mline"

            '削除
            iCnt0 = 0

            MySQL_SQL = ""
            If M_CHAIN.CHADTEN = "0" Then
                MySQL_SQL = MySQL_SQL & "DELETE FROM m_tenpo"
                MySQL_SQL = MySQL_SQL & " WHERE tenchcd =  " & M_ONPOSUSR.CHAIN
            ElseIf M_CHAIN.CHADTEN = "1" Then
                '転送データ区分＝1：新DB版 
                MySQL_SQL = MySQL_SQL & "DELETE FROM M_TENP"
                MySQL_SQL = MySQL_SQL & " WHERE chain =  " & M_ONPOSUSR.CHAIN
            End If

            ReDim Preserve MySQL_SQL_TB(iCnt0)
            MySQL_SQL_TB(iCnt0) = MySQL_SQL

            iCnt0 = iCnt0 + 1

            Dim intMAX As Integer
            Dim intSTEP As Integer
            Dim iCnt1 As Integer
            Dim iCnt As Integer
            Dim iTempCode As Integer
            intSTEP = 7
            intMAX = Math.Ceiling((M_TENP_CNT + 1) / intSTEP) - 1

            For iCnt1 = 0 To intMAX

                For iCnt = 0 To intSTEP - 1

                    Dim iCnt2 As Integer
                    iCnt2 = iCnt1 * intSTEP + iCnt
                    If iCnt2 > M_TENP_CNT - 1 Then

                        Exit For

                    End If

                    If M_TENP_TB(iCnt2).D0040 <> "" Then
                        If IsNumeric(M_TENP_TB(iCnt2).D0040) = True Then
                            If M_TENP_TB(iCnt2).D0040.Length = 5 Then
                                If M_TENP_TB(iCnt2).D0040 < 20000 Then
                                    iTempCode = M_TENP_TB(iCnt2).D0040 - 10000
                                Else
                                    iTempCode = M_TENP_TB(iCnt2).D0040
                                End If

                            End If
                        End If
                    End If

                    MySQL_SQL = ""

                    If M_CHAIN.CHADTEN = "0" Then

                        MySQL_SQL = MySQL_SQL & "INSERT INTO m_tenpo"
                        MySQL_SQL = MySQL_SQL & "( tenchcd, tencode, tenname, tenuser, tenryak, tendisp"

                    ElseIf M_CHAIN.CHADTEN = "1" Then

                        '転送データ区分＝1：新DB版 
                        MySQL_SQL = MySQL_SQL & "INSERT INTO M_TENP"
                        MySQL_SQL = MySQL_SQL & "( chain, D0010, D0020, D0030, D0040, D0050"
                    End If

                    MySQL_SQL = MySQL_SQL & ") VALUES "
                    MySQL_SQL = MySQL_SQL & "( " & M_ONPOSUSR.CHAIN
                    MySQL_SQL = MySQL_SQL & ", " & M_TENP_TB(iCnt2).D0010
                    MySQL_SQL = MySQL_SQL & ",'" & M_TENP_TB(iCnt2).D0020 & "'"
                    MySQL_SQL = MySQL_SQL & ",'" & M_TENP_TB(iCnt2).D0030 & "'"
                    MySQL_SQL = MySQL_SQL & ",'" & M_TENP_TB(iCnt2).D0040 & "'"
                    MySQL_SQL = MySQL_SQL & ",'" & M_TENP_TB(iCnt2).D0050 & "'"

                    MySQL_SQL = MySQL_SQL & ")"

                    ReDim Preserve MySQL_SQL_TB(iCnt0)
                    MySQL_SQL_TB(iCnt0) = MySQL_SQL

                    iCnt0 = iCnt0 + 1

                Next

                MySQL_SQL_CNT = iCnt0
                frm09IxneVikDB.ShowDialog()
                If MySQL_REC(0) = MySQL_OK Then
                Else
                    GoTo M_TORIHIKI_UPLORD_ERR
                End If

                iCnt0 = 0

            Next

            ' 更新
            If M_MSTUPD_UPD("updtenp", 274) = False Then
                Exit Function
            End If

            bolRTN = True

M_TORIHIKI_UPLORD_ERR:

        Catch ex As Exception
            Call ERROR_MESSAGE("mod92MYSQL", "M_TENPO_UPLORD", ex.Message)
        End Try

M_TENPO_UPLORD_END:
        Return bolRTN
    End Function

    ''******************************************************************************
    ''* Function Name : M_SIIRE_UPLORD(仕入先データのアップロード) 
    ''******************************************************************************
    Public Function M_SIIRE_UPLORD() As Boolean
        Dim bolRTN As Boolean = False
        Dim iCnt0 As Integer

        Try

            ' 追加（１件づつ）
            MySQL_MODE = "mline"

            '削除
            iCnt0 = 0

            MySQL_SQL = ""
            If M_CHAIN.CHADTEN = "0" Then
                MySQL_SQL = MySQL_SQL & "DELETE FROM m_siire"
                MySQL_SQL = MySQL_SQL & " WHERE sirchcd =  " & M_ONPOSUSR.CHAIN
            ElseIf M_CHAIN.CHADTEN = "1" Then
                '転送データ区分＝1：新DB版 
                MySQL_SQL = MySQL_SQL & "DELETE FROM M_SIRE"
                MySQL_SQL = MySQL_SQL & " WHERE chain =  " & M_ONPOSUSR.CHAIN
            End If

            ReDim Preserve MySQL_SQL_TB(iCnt0)
            MySQL_SQL_TB(iCnt0) = MySQL_SQL

            iCnt0 = iCnt0 + 1

            Dim intMAX As Integer
            Dim intSTEP As Integer
            Dim iCnt1 As Integer
            Dim iCnt As Integer
            intSTEP = 7
            intMAX = Math.Ceiling((M_SIRE_CNT + 1) / intSTEP) - 1

            For iCnt1 = 0 To intMAX

                For iCnt = 0 To intSTEP - 1

                    Dim iCnt2 As Integer
                    iCnt2 = iCnt1 * intSTEP + iCnt
                    If iCnt2 > M_SIRE_CNT - 1 Then

                        Exit For

                    End If

                    MySQL_SQL = ""
                    If M_CHAIN.CHADTEN = "0" Then
                        MySQL_SQL = MySQL_SQL & "INSERT INTO m_siire"
                        MySQL_SQL = MySQL_SQL & "( sirchcd, sircode, sirname, sirchosir, sirchotax, sirchorit, sirotcsir, sirotctax, sirotcrit"
                    ElseIf M_CHAIN.CHADTEN = "1" Then
                        '転送データ区分＝1：新DB版 
                        MySQL_SQL = MySQL_SQL & "INSERT INTO M_SIRE"
                        MySQL_SQL = MySQL_SQL & "( chain, D0010, D0020, D0030, D0031, D0032, D0040, D0041, D0042"
                    End If

                    MySQL_SQL = MySQL_SQL & ") VALUES "
                    MySQL_SQL = MySQL_SQL & "( " & M_ONPOSUSR.CHAIN
                    MySQL_SQL = MySQL_SQL & ", " & M_SIRE_TB(iCnt2).D0010
                    MySQL_SQL = MySQL_SQL & ",'" & M_SIRE_TB(iCnt2).D0020 & "'"
                    MySQL_SQL = MySQL_SQL & ", " & M_SIRE_TB(iCnt2).D0030
                    MySQL_SQL = MySQL_SQL & ", " & M_SIRE_TB(iCnt2).D0031
                    MySQL_SQL = MySQL_SQL & ", " & M_SIRE_TB(iCnt2).D0032
                    MySQL_SQL = MySQL_SQL & ", " & M_SIRE_TB(iCnt2).D0040
                    MySQL_SQL = MySQL_SQL & ", " & M_SIRE_TB(iCnt2).D0041
                    MySQL_SQL = MySQL_SQL & ", " & M_SIRE_TB(iCnt2).D0042
                    MySQL_SQL = MySQL_SQL & ")"

                    ReDim Preserve MySQL_SQL_TB(iCnt0)
                    MySQL_SQL_TB(iCnt0) = MySQL_SQL

                    iCnt0 = iCnt0 + 1

                Next

                MySQL_SQL_CNT = iCnt0
                frm09IxneVikDB.ShowDialog()
                If MySQL_REC(0) = MySQL_OK Then
                Else
                    GoTo M_SIIRE_UPLORD_ERR
                End If

                iCnt0 = 0

            Next

            ' 更新
            If M_MSTUPD_UPD("updsire", 275) = False Then
                Exit Function
            End If

            bolRTN = True

M_SIIRE_UPLORD_ERR:

        Catch ex As Exception
            Call ERROR_MESSAGE("mod92MYSQL", "M_SIIRE_UPLORD", ex.Message)
        End Try

        Return bolRTN
    End Function

    Public Function SIWAKE_UPLORD() As Boolean
        Dim bolRTN As Boolean

        Try

            If SYS_MST_UPLOAD = False Then
                Exit Function
            End If

            If M_SYSF_TB(264).PARA3 = "1" Then
                Call M_SYSF_UPD_MSTUPD(MSTUPD_SWAK, Now.ToString("yyyyMMddHHmmss"))
                Exit Function
            End If

            ' アップロード対象あり
            If M_SWAK_GETALL() = True Then

                ' 日報データ取得成功の場合


                If M_SIWAKE_UPLORD() = True Then
                    Call TraceOut("仕訳マスタをアップロードしました", 0)
                Else

                    Call TraceOut("仕訳マスタのアップロードに失敗しました", 0)

                End If

            End If

        Catch ex As Exception
        End Try

        Return bolRTN

    End Function


    ''******************************************************************************
    ''* Function Name : M_SIWAKE_UPLORD(仕訳データのアップロード) 
    ''******************************************************************************
    Public Function M_SIWAKE_UPLORD() As Boolean
        Dim bolRTN As Boolean = False
        Dim iCnt0 As Integer

        Try

            ' 追加（１件づつ）
            MySQL_MODE = "mline"

            '削除
            iCnt0 = 0

            MySQL_SQL = ""
            If M_CHAIN.CHADTEN = "0" Then
                MySQL_SQL = MySQL_SQL & "DELETE FROM m_siwake"
                MySQL_SQL = MySQL_SQL & " WHERE swachcd =  " & M_ONPOSUSR.CHAIN
            ElseIf M_CHAIN.CHADTEN = "1" Then
                '転送データ区分＝1：新DB版 
                MySQL_SQL = MySQL_SQL & "DELETE FROM M_SWAK"
                MySQL_SQL = MySQL_SQL & " WHERE chain =  " & M_ONPOSUSR.CHAIN
            End If

            ReDim Preserve MySQL_SQL_TB(iCnt0)
            MySQL_SQL_TB(iCnt0) = MySQL_SQL

            iCnt0 = iCnt0 + 1

            Dim intMAX As Integer
            Dim intSTEP As Integer
            Dim iCnt1 As Integer
            Dim iCnt As Integer
            intSTEP = 5
            intMAX = Math.Ceiling((M_SWAK_CNT + 1) / intSTEP) - 1

            ' ===========================>キーを分割して５件づつ追加
            For iCnt1 = 0 To intMAX

                For iCnt = 0 To intSTEP - 1

                    Dim iCnt2 As Integer
                    iCnt2 = iCnt1 * intSTEP + iCnt
                    If iCnt2 > M_SWAK_CNT - 1 Then

                        Exit For

                    End If


                    MySQL_SQL = ""
                    If M_CHAIN.CHADTEN = "0" Then
                        MySQL_SQL = MySQL_SQL & "INSERT INTO m_siwake"
                        MySQL_SQL = MySQL_SQL & "( swachcd, swakubun, swacode1, swacode2, swahkubun, swahcode1, swahcode2, swaname, swahname, swakari"
                        MySQL_SQL = MySQL_SQL & ", swakarisub, swakasi, swakasisub, swatekikbn, swatekiyo"
                        MySQL_SQL = MySQL_SQL & ") VALUES "
                        MySQL_SQL = MySQL_SQL & "( " & M_ONPOSUSR.CHAIN
                        MySQL_SQL = MySQL_SQL & ", " & M_SWAK_TB(iCnt2).D0010
                        MySQL_SQL = MySQL_SQL & ", " & M_SWAK_TB(iCnt2).D0020
                        MySQL_SQL = MySQL_SQL & ", " & M_SWAK_TB(iCnt2).D0030
                        MySQL_SQL = MySQL_SQL & ", " & M_SWAK_TB(iCnt2).D0040
                        MySQL_SQL = MySQL_SQL & ", " & M_SWAK_TB(iCnt2).D0050
                        MySQL_SQL = MySQL_SQL & ", " & M_SWAK_TB(iCnt2).D0060
                        MySQL_SQL = MySQL_SQL & ",'" & M_SWAK_TB(iCnt2).D0070 & "'"
                        MySQL_SQL = MySQL_SQL & ",'" & M_SWAK_TB(iCnt2).D0080 & "'"
                        MySQL_SQL = MySQL_SQL & ",'" & M_SWAK_TB(iCnt2).D0090 & "'"
                        MySQL_SQL = MySQL_SQL & ",'" & M_SWAK_TB(iCnt2).D0100 & "'"
                        MySQL_SQL = MySQL_SQL & ",'" & M_SWAK_TB(iCnt2).D0110 & "'"
                        MySQL_SQL = MySQL_SQL & ",'" & M_SWAK_TB(iCnt2).D0120 & "'"
                        MySQL_SQL = MySQL_SQL & ",'" & M_SWAK_TB(iCnt2).D0130 & "'"
                        MySQL_SQL = MySQL_SQL & ",'" & M_SWAK_TB(iCnt2).D0140 & "'"
                        MySQL_SQL = MySQL_SQL & ")"
                    ElseIf M_CHAIN.CHADTEN = "1" Then
                        '転送データ区分＝1：新DB版 
                        MySQL_SQL = MySQL_SQL & "INSERT INTO M_SWAK"
                        MySQL_SQL = MySQL_SQL & "( chain, D0010, D0020, D0030, D0040, D0050, D0060, D0070, D0080, D0090, D0095"
                        MySQL_SQL = MySQL_SQL & ", D0100, D0105, D0110, D0115, D0120, D0125, D0130, D0140, D0150"
                        MySQL_SQL = MySQL_SQL & ") VALUES "
                        MySQL_SQL = MySQL_SQL & "( " & M_ONPOSUSR.CHAIN
                        MySQL_SQL = MySQL_SQL & ", " & M_SWAK_TB(iCnt2).D0010
                        MySQL_SQL = MySQL_SQL & ", " & M_SWAK_TB(iCnt2).D0020
                        MySQL_SQL = MySQL_SQL & ", " & M_SWAK_TB(iCnt2).D0030
                        MySQL_SQL = MySQL_SQL & ", " & M_SWAK_TB(iCnt2).D0040
                        MySQL_SQL = MySQL_SQL & ", " & M_SWAK_TB(iCnt2).D0050
                        MySQL_SQL = MySQL_SQL & ", " & M_SWAK_TB(iCnt2).D0060
                        MySQL_SQL = MySQL_SQL & ",'" & M_SWAK_TB(iCnt2).D0070 & "'"
                        MySQL_SQL = MySQL_SQL & ",'" & M_SWAK_TB(iCnt2).D0080 & "'"
                        MySQL_SQL = MySQL_SQL & ",'" & M_SWAK_TB(iCnt2).D0090 & "'"
                        MySQL_SQL = MySQL_SQL & ",'" & M_SWAK_TB(iCnt2).D0095 & "'"
                        MySQL_SQL = MySQL_SQL & ",'" & M_SWAK_TB(iCnt2).D0100 & "'"
                        MySQL_SQL = MySQL_SQL & ",'" & M_SWAK_TB(iCnt2).D0105 & "'"
                        MySQL_SQL = MySQL_SQL & ",'" & M_SWAK_TB(iCnt2).D0110 & "'"
                        MySQL_SQL = MySQL_SQL & ",'" & M_SWAK_TB(iCnt2).D0115 & "'"
                        MySQL_SQL = MySQL_SQL & ",'" & M_SWAK_TB(iCnt2).D0120 & "'"
                        MySQL_SQL = MySQL_SQL & ",'" & M_SWAK_TB(iCnt2).D0125 & "'"
                        MySQL_SQL = MySQL_SQL & ",'" & M_SWAK_TB(iCnt2).D0130 & "'"
                        MySQL_SQL = MySQL_SQL & ",'" & M_SWAK_TB(iCnt2).D0140 & "'"
                        MySQL_SQL = MySQL_SQL & ",'" & M_SWAK_TB(iCnt2).D0150 & "'"
                        MySQL_SQL = MySQL_SQL & ")"
                    End If

                    ReDim Preserve MySQL_SQL_TB(iCnt0)
                    MySQL_SQL_TB(iCnt0) = MySQL_SQL

                    iCnt0 = iCnt0 + 1

                Next

                MySQL_SQL_CNT = iCnt0
                frm09IxneVikDB.ShowDialog()
                If MySQL_REC(0) = MySQL_OK Then
                Else
                    GoTo M_SIWAKE_UPLORD_ERR
                End If

                iCnt0 = 0

            Next

            ' 更新
            If M_MSTUPD_UPD("updswak", 276) = False Then
                Exit Function
            End If

            bolRTN = True

M_SIWAKE_UPLORD_ERR:

        Catch ex As Exception
            Call ERROR_MESSAGE("mod92MYSQL", "M_SIWAKE_UPLORD", ex.Message)
        End Try

M_SIWAKE_UPLORD_END:
        Return bolRTN
    End Function

End Module
