' Imports a delimited text file chosen on the import form into the database inside one
' transaction, in one of two modes. SYOHIN_MASTER_HOZON reads item rows and inserts or updates the
' item master, taking each field from the column number typed in the matching txtKOUMOKU box and
' writing failed rows to a side error file. NYUSYUKKO_DATA_HOZON reads receipt or issue rows into
' D_IOSU and records failures in memory through IMPORT_ERROR_SET. Both fill the frm91KAKUNIN_*
' fields for the confirmation form shown afterwards.
Option Strict Off
Option Explicit On

Imports System
Imports System.IO
Imports System.Text

Partial Public Class frm94IMPORT
  Inherits System.Windows.Forms.Form

  '***********************************************************************
  Private Function SYOHIN_MASTER_HOZON() As Boolean
    ' Returns True only when the whole file was read and committed; per-row failures still allow
    ' True, and the message fields report them instead.
    SYOHIN_MASTER_HOZON = False

    Dim DateTimeNow As String = Now.ToString("yyyyMMdd")
    Dim DateEnd As String = "20991231"
    Dim strNOW As String = Now.ToString("yyyyMMddHHmmss")

    Dim intERR As Integer = 0

    ' Drops the last four characters of the input path (the extension) to name the error file, for
    ' example "items.csv" becomes "items_ERR.txt".
    Dim strERRNAME As String = Strings.Left(FILE_INFO(0), FILE_INFO(0).Length - 4) & "_ERR.txt"

    lblERRMSG.Text = ""

    Dim sr As StreamReader = Nothing
    Dim sw As StreamWriter = Nothing

    Try
      ' JAN, item name, price and department columns are required; the other txtKOUMOKU boxes may
      ' be blank and then take defaults on insert.
      If Trim(txtKOUMOKU(0).Text) = "" Then
        lblERRMSG.Text = "ＪＡＮ の項目位置が未定義です"
        Exit Function
      End If
      If Trim(txtKOUMOKU(1).Text) = "" Then
        lblERRMSG.Text = "商品名 の項目位置が未定義です"
        Exit Function
      End If
      If Trim(txtKOUMOKU(3).Text) = "" Then
        lblERRMSG.Text = "売価 の項目位置が未定義です"
        Exit Function
      End If

      If Trim(txtKOUMOKU(6).Text) = "" Then
        lblERRMSG.Text = "部門 の項目位置が未定義です"
        Exit Function
      End If

      '******************************
      '***  データ処理   ************
      '******************************

      Call BEGIN_TRANS()

      If chkDATADEL.Checked = True Then
        ' Runs after BEGIN_TRANS, so the full wipe of M_ITEM is undone if the outer Catch rolls
        ' back.
        MSTDB.Execute("DELETE FROM M_ITEM")
      End If

      ' Reads with the system default code page but writes the error file as Shift_JIS.
      sr = New StreamReader(FILE_INFO(0), System.Text.Encoding.Default)
      sw = New StreamWriter(strERRNAME, False, System.Text.Encoding.GetEncoding("shift_jis"))

      Dim intRECCNT As Integer = 0
      Do While sr.Peek() >= 0
        Call csvSplit(sr.ReadLine())
        Dim strCSVDATA() As String
        ReDim strCSVDATA(UBound(CSV_DATA) + 1)
        strCSVDATA = CSV_DATA

        intRECCNT += 1

        Try
          intKOUMOKUSU = strCSVDATA.Length

          ' Row 1 is always treated as a header and skipped here, regardless of chkTITLE.
          If intRECCNT > 1 Then
            Dim work As Integer = 0

            ' Column boxes hold 1-based positions, so "1" selects strCSVDATA(0); a number past the
            ' row's last field throws and the inner Catch logs the row.
            work = CInt(txtKOUMOKU(0).Text) - 1
            strCSVDATA(work) = Replace(strCSVDATA(work), Chr(34), "")
            'キー項目(JAN)が空白の時は読み飛ばす
            If strCSVDATA(work) <> "" Then

              'JANの符号を見る 更新か挿入かのフラグ取得
              If Trim(strCSVDATA(work)).Length = 15 Then
                ' JAN normalisation: a 15-character code gets a leading "0" (16 characters),
                ' anything under 13 is left-padded with zeros to 13 ("4901234" becomes
                ' "0000004901234"), and 13 or 14 characters are kept as they are.
                M_ITEM.D0010 = "0" & Trim(strCSVDATA(work))
              ElseIf Trim(strCSVDATA(work)).Length < 13 Then
                M_ITEM.D0010 = Strings.Right(("0000000000000" & Trim(strCSVDATA(work))), 13)
              Else
                M_ITEM.D0010 = Trim(strCSVDATA(work)) & ""
              End If

              Dim FLG As String = "INS"

              ' An existing JAN switches the row to update; in update mode any optional column
              ' left unmapped keeps the value already in M_ITEM instead of being reset.
              If M_ITEM_GET(M_ITEM.D0010) = True Then
                FLG = "UPD"
              End If

              '商品名
              work = CInt(txtKOUMOKU(1).Text) - 1
              strCSVDATA(work) = Replace(strCSVDATA(work), Chr(34), "")
              ' Item name is cut by MidB to at most 40 units starting at position 1.
              M_ITEM.D0020 = MidB(strCSVDATA(work), 1, 40)
              M_ITEM.D0030 = ""

              '規格
              If Trim(txtKOUMOKU(2).Text) = "" Then
                If FLG = "INS" Then
                  M_ITEM.D0040 = ""
                End If
              Else
                work = CInt(txtKOUMOKU(2).Text) - 1
                strCSVDATA(work) = Replace(strCSVDATA(work), Chr(34), "")
                M_ITEM.D0040 = MidB(strCSVDATA(work), 1, 20)
              End If
              '売価
              work = CInt(txtKOUMOKU(3).Text) - 1
              strCSVDATA(work) = Replace(strCSVDATA(work), Chr(34), "")
              ' A non-numeric price throws here; the inner Catch drops the row, writes it to the
              ' error file and sets intERR.
              M_ITEM.D0050 = CLng(strCSVDATA(work))
              'メーカー
              If Trim(txtKOUMOKU(4).Text) = "" Then
                If FLG = "INS" Then
                  M_ITEM.D0240 = 0
                End If
              Else
                work = CInt(txtKOUMOKU(4).Text) - 1
                strCSVDATA(work) = Replace(strCSVDATA(work), Chr(34), "")
                ' Non-numeric maker and JIS values become 0 instead of failing the row.
                If IsNumeric(strCSVDATA(work)) = True Then
                  M_ITEM.D0240 = CLng(strCSVDATA(work))
                Else
                  M_ITEM.D0240 = 0
                End If
              End If

              'JIS
              If Trim(txtKOUMOKU(5).Text) = "" Then
                If FLG = "INS" Then
                  M_ITEM.D0060 = 0
                End If
              Else
                work = CInt(txtKOUMOKU(5).Text) - 1
                strCSVDATA(work) = Replace(strCSVDATA(work), Chr(34), "")
                If IsNumeric(strCSVDATA(work)) = True Then
                  M_ITEM.D0060 = CDbl(strCSVDATA(work))
                Else
                  M_ITEM.D0060 = 0
                End If
              End If

              '部門 
              If Trim(txtKOUMOKU(6).Text) = "" Then
                If FLG = "INS" Then
                  M_ITEM.D0070 = CInt(txtVALUE(6).Text)
                End If
              Else
                work = CInt(txtKOUMOKU(6).Text) - 1
                strCSVDATA(work) = Replace(strCSVDATA(work), Chr(34), "")
                ' The system setting in M_SYSF_TB(211).PARA2 offsets the department: a file value
                ' of 5 is stored as 15 for "10", as 105 for "100", and as 5 otherwise.
                If M_SYSF_TB(211).PARA2 = "10" Then
                  M_ITEM.D0070 = CInt(strCSVDATA(work)) + 10
                Else
                  If M_SYSF_TB(211).PARA2 = "100" Then
                    M_ITEM.D0070 = CInt(strCSVDATA(work)) + 100
                  Else
                    M_ITEM.D0070 = CInt(strCSVDATA(work))
                  End If
                End If
              End If

              '定数
              If Trim(txtKOUMOKU(7).Text) = "" Then
                If FLG = "INS" Then
                  M_ITEM.D0075 = 0
                End If
              Else
                work = CInt(txtKOUMOKU(7).Text) - 1
                ' These quantity columns go through CInt without a numeric check, so bad text
                ' fails the row through the inner Catch.
                M_ITEM.D0075 = CInt(strCSVDATA(work))
              End If
              '最低発注数
              If Trim(txtKOUMOKU(8).Text) = "" Then
                If FLG = "INS" Then
                  M_ITEM.D0076 = 0
                End If
              Else
                work = CInt(txtKOUMOKU(8).Text) - 1
                M_ITEM.D0076 = CInt(strCSVDATA(work))
              End If
              '発注単位
              If Trim(txtKOUMOKU(9).Text) = "" Then
                If FLG = "INS" Then
                  M_ITEM.D0078 = 0
                End If
              Else
                work = CInt(txtKOUMOKU(9).Text) - 1
                M_ITEM.D0078 = CInt(strCSVDATA(work))
              End If
              ' Fields with no CSV column are set only on insert: a start date of today, the fixed
              ' end date "20991231" and blank or zero defaults.
              If FLG = "INS" Then
                M_ITEM.D0080 = "0"
                M_ITEM.D0090 = "0000000000000000"
                M_ITEM.D0100 = DateTimeNow
                M_ITEM.D0110 = DateEnd
                M_ITEM.D0130 = ""
                M_ITEM.D0140 = ""
              End If
              ' The timestamp is refreshed on both insert and update, and every row uses the same
              ' value taken when the import started.
              M_ITEM.D0120 = strNOW

              '有効期間
              If Trim(txtKOUMOKU(10).Text) = "" Then
                If FLG = "INS" Then
                  M_ITEM.D0150 = ""
                End If
              Else
                work = CInt(txtKOUMOKU(10).Text) - 1
                strCSVDATA(work) = Replace(strCSVDATA(work), Chr(34), "")
                M_ITEM.D0150 = strCSVDATA(work)
              End If

              '定貫区分
              If Trim(txtKOUMOKU(13).Text) = "" Then
                If FLG = "INS" Then
                  M_ITEM.D0160 = ""
                End If
              Else
                work = CInt(txtKOUMOKU(13).Text) - 1
                M_ITEM.D0160 = strCSVDATA(work)
              End If

              '依頼NO
              If Trim(txtKOUMOKU(11).Text) = "" Then
                If FLG = "INS" Then
                  M_ITEM.D0180 = ""
                End If
              Else
                work = CInt(txtKOUMOKU(11).Text) - 1
                M_ITEM.D0180 = strCSVDATA(work)
              End If
              '商品区分
              If Trim(txtKOUMOKU(12).Text) = "" Then
                If FLG = "INS" Then
                  M_ITEM.D0190 = ""
                End If
              Else
                work = CInt(txtKOUMOKU(12).Text) - 1
                M_ITEM.D0190 = strCSVDATA(work)
              End If
              If FLG = "INS" Then
                M_ITEM.D0200 = ""
                M_ITEM.D0220 = ""
                M_ITEM.D0250 = 0
                M_ITEM.D0260 = CStr(0)
              End If

              'ＪＡＮ箱
              If Trim(txtKOUMOKU(14).Text) = "" Then
                If FLG = "INS" Then
                  M_ITEM.D0170 = ""
                End If
              Else
                work = CInt(txtKOUMOKU(14).Text) - 1
                M_ITEM.D0170 = strCSVDATA(work)
              End If

              'ＪＡＮバラ
              If Trim(txtKOUMOKU(15).Text) = "" Then
                If FLG = "INS" Then
                  M_ITEM.D0210 = ""
                End If
              Else
                work = CInt(txtKOUMOKU(15).Text) - 1
                M_ITEM.D0210 = strCSVDATA(work)
              End If

              '備考
              If Trim(txtKOUMOKU(16).Text) = "" Then
                If FLG = "INS" Then
                  M_ITEM.D0230 = ""
                End If
              Else
                work = CInt(txtKOUMOKU(16).Text) - 1
                M_ITEM.D0230 = strCSVDATA(work)
              End If

              If FLG = "INS" Then

                If M_ITEM_INS() = False Then                   'マスタ更新
                  If intERR = 0 Then
                    intERR = 1
                  End If
                  ' M_ITEM_ERR is written as it stands to the error file when the insert or update
                  ' reports failure.
                  sw.Write(M_ITEM_ERR)
                End If
              Else

                If M_ITEM_UPD() = False Then                   'マスタ更新
                  If intERR = 0 Then
                    intERR = 1
                  End If
                  sw.Write(M_ITEM_ERR)
                End If
              End If

            End If
          End If

        Catch ex As Exception
          Dim strMSGBOX As String = ex.Message
          If intERR = 0 Then
            intERR = 1
          End If
          ' Rows that raise an exception are written back as comma-joined fields followed by the
          ' message, so the error file can be checked against the source.
          sw.Write(String.Join(",", strCSVDATA) & vbCrLf & strMSGBOX & vbCrLf)
        End Try

      Loop
      sr.Close()
      sw.Close()

      ' The error file is kept only when at least one row failed, so its presence
      ' means there are failures.
      If intERR = 0 Then
        ' The error file is always created, so it is deleted here when no row failed.
        File.Delete(strERRNAME)
      End If

      ' Rows that failed are skipped but the rest are committed together.
      Call COMMIT_TRANS()

      frm91KAKUNIN_TITLE = "処理完了"

      frm91KAKUNIN_MSG1 = "商品マスタに外部データをインポートしました。"

      If intERR = 0 Then
        frm91KAKUNIN_MSG2 = ""
        frm91KAKUNIN_MSG3 = ""
      Else
        frm91KAKUNIN_MSG2 = "" & "　" & "※インポートに失敗したデータがあります。"
        frm91KAKUNIN_MSG3 = "" & "　" & "　" & "エラーファイルを作成したので確認してください。"
      End If

      SYOHIN_MASTER_HOZON = True

    Catch ex As Exception
      ' On an outer failure the transaction, including any M_ITEM wipe, is rolled back; the
      ' function returns False and sets no message fields.
      Call ROLLBACK_TRANS()
    Finally
      ' Reader and writer may already be closed from the normal path; closing again here covers
      ' the exception path.
      If sr IsNot Nothing Then sr.Close()
      If sw IsNot Nothing Then sw.Close()
    End Try

  End Function

  '*****************************************************************************************
  '
  '*****************************************************************************************
  Private Sub IMPORT_ERROR_SET(ByVal strDATA As String, ByVal strERRMSG As String)

    '*** 印字データスペース(エラー用)
    ReDim Preserve SYS_IMP_NAIYO(SYS_IMP_ERROR)

    ' SYS_IMP_ERROR is both the next free index and the error count: with 0 errors the array grows
    ' to one slot, the entry goes in slot 0 and the count becomes 1.
    SYS_IMP_NAIYO(SYS_IMP_ERROR) = strDATA & vbNewLine & strERRMSG
    SYS_IMP_ERROR = SYS_IMP_ERROR + 1

  End Sub
  '*****************************************************************************************
  '
  '*****************************************************************************************
  Private Sub NYUSYUKKO_DATA_HOZON()

    Dim DateTimeNow As String = Now.ToString("yyyyMMdd")
    Dim strNOW As String = Now.ToString("yyyyMMddHHmmss")

    Dim intWORK As Integer = 0

    Try

      ' When the D_TANA read succeeds, intWORK takes the D0010 of the last loaded row, or 0 when
      ' there are none.
      If D_TANA_GETALL(0) = True Then
        If D_TANA_CNT = 0 Then
          intWORK = 0
        Else
          intWORK = D_TANA_TB(D_TANA_CNT - 1).D0010
        End If
      End If

      Call BEGIN_TRANS()

      ' The delete only removes rows with D0080 = '0', which is the value every row imported below
      ' is given, so a re-import with the box ticked replaces earlier imports.
      If chkDATADEL.Checked = True Then
        '同一ファイル(売上ファイル)、同一同時ファイルNoの既存データは、一回すべて削除する
        MSTDB.Execute("DELETE FROM D_IOSU WHERE D0080 = '0'")
      End If

      'キー情報
      intWORK = D_IOSU_GET_INDEX()

      ' Unlike the item import, header skipping here depends on chkTITLE: when it is ticked the
      ' first counted row is ignored.
      Dim sr As New StreamReader(FILE_INFO(0), System.Text.Encoding.Default)
      Dim intRECCNT As Integer = 0

      Dim intSTARTROW As Integer = 1
      If chkTITLE.Checked = True Then
        intSTARTROW = 2
      End If

      Do While sr.Peek() >= 0
        Dim strRECDATA As String = sr.ReadLine()

        Try

          Call csvSplit(strRECDATA)
          Dim strCSVDATA() As String
          ReDim strCSVDATA(UBound(CSV_DATA) + 1)
          strCSVDATA = CSV_DATA


          'データ項目数チェック（実際項目数-1）
          If UBound(strCSVDATA) = strRECDATA.Length Then
            Continue Do
          End If

          intRECCNT += 1
          If intRECCNT < intSTARTROW Then '読み飛ばし
            Continue Do
          End If

          intKOUMOKUSU = strCSVDATA.Length

          Dim work As Integer = 0
          Select Case SYS_IMP_TITLE
            Case "入庫データインポート"
              ' Direction comes from the screen title: "1" for receipts and "2" for issues; it
              ' later decides the sign of the quantity.
              D_IOSU.D0040 = "1"
            Case "出庫データインポート"
              D_IOSU.D0040 = "2"
          End Select

          '登録日付（入庫日）
          D_IOSU.D0020 = SYS_EDATE

          'JAN
          work = CInt(txtKOUMOKU(1).Text) - 1
          ' Same JAN padding rules as the item import, so codes match the keys stored in M_ITEM.
          If Trim(strCSVDATA(work)).Length = 15 Then
            D_IOSU.D0030 = "0" & Trim(strCSVDATA(work))
          ElseIf Trim(strCSVDATA(work)).Length < 13 Then
            D_IOSU.D0030 = Strings.Right(("0000000000000" & Trim(strCSVDATA(work))), 13)
          Else
            D_IOSU.D0030 = Trim(strCSVDATA(work)) & ""
          End If

          'キー項目(JAN)が空白の時は読み飛ばす
          If Trim(strCSVDATA(work)) = "" Then
            Continue Do
          End If

          ' Movements are accepted only for JANs already in the item master; others are logged and
          ' skipped.
          If M_ITEM_GET(D_IOSU.D0030) = False Then
            IMPORT_ERROR_SET(strRECDATA, "■ＪＡＮコード未登録")
            Continue Do
          End If

          '入出庫数
          work = CInt(txtKOUMOKU(2).Text) - 1
          If Not IsNumeric(Trim(strCSVDATA(work))) Then
            IMPORT_ERROR_SET(strRECDATA, "■入出庫数が数値エラー")
            Continue Do
          End If
          D_IOSU.D0050 = CInt(Trim(strCSVDATA(work)))
          If D_IOSU.D0040 = "2" Then
            ' Issues are stored as negative quantities, so a file value of 5 becomes -5 and the
            ' rows can be summed.
            D_IOSU.D0050 = D_IOSU.D0050 * -1
          End If

          '登録日付
          D_IOSU.D0060 = Now.ToString("yyyyMMdd")

          '登録時間
          D_IOSU.D0070 = Now.ToString("HHmmss")

          D_IOSU.D0080 = "0"
          D_IOSU.D0090 = 0
          D_IOSU.D0100 = 0
          D_IOSU.D0110 = 0
          D_IOSU.D0120 = 0
          D_IOSU.D0130 = ""

          intWORK = intWORK + 1
          ' Each accepted row takes the next number after D_IOSU_GET_INDEX, so keys stay
          ' sequential within the run.
          D_IOSU.D0010 = intWORK

          If D_IOSU_INS() = True Then
            SYS_IMP_KENSU = SYS_IMP_KENSU + 1
          Else
            IMPORT_ERROR_SET(strRECDATA, "■入出庫数更新エラー")
          End If

        Catch ex As Exception
          ' Shows a message box for every row that throws, then logs the row with the exception
          ' text.
          MsgBox(ex.Message)
          IMPORT_ERROR_SET(strRECDATA, ex.Message)
        End Try
      Loop
      sr.Close()

      ' Rows logged through IMPORT_ERROR_SET are skipped and the rest are committed in one
      ' transaction.
      Call COMMIT_TRANS()

      ' Both branches report the process as complete; the second one adds the number of logged
      ' errors to the message.
      If SYS_IMP_ERROR = 0 Then
        frm91KAKUNIN_TITLE = "処理完了"
        Select Case SYS_IMP_TITLE
          Case "入庫データインポート"
            frm91KAKUNIN_MSG1 = "入庫データをインポートしました。"
          Case "出庫データインポート"
            frm91KAKUNIN_MSG1 = "出庫データをインポートしました。"
          Case "棚卸データインポート"
            frm91KAKUNIN_MSG1 = "棚卸データをインポートしました。"
        End Select
        frm91KAKUNIN_MSG2 = ""
        frm91KAKUNIN_MSG3 = ""
      Else
        frm91KAKUNIN_TITLE = "処理完了"
        Select Case SYS_IMP_TITLE
          Case "入庫データインポート"
            frm91KAKUNIN_MSG1 = "入庫データをインポートしましたが"
          Case "出庫データインポート"
            frm91KAKUNIN_MSG1 = "出庫データをインポートしましたが"
          Case "棚卸データインポート"
            frm91KAKUNIN_MSG1 = "棚卸データをインポートしましたが"
        End Select
        frm91KAKUNIN_MSG2 = SYS_IMP_ERROR & "件のエラーが発生しました"
        frm91KAKUNIN_MSG3 = ""
      End If

    Catch ex As Exception

      ' An outer exception rolls back every row of this run along with the optional delete, and
      ' shows the exception text on the confirmation form.
      Call ROLLBACK_TRANS()
      frm91KAKUNIN_TITLE = "処理エラー"
      frm91KAKUNIN_MSG1 = "インポートに失敗しました。"
      frm91KAKUNIN_MSG2 = ex.Message
      frm91KAKUNIN_MSG3 = ""

    End Try

  End Sub

End Class
