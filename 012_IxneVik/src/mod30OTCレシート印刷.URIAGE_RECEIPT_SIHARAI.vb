' Splits a payment amount across the URIAGE_MAIN_TRI entries in array order, storing each entry's
' share in FTAN and lowering its KIN2. It then prints one receipt line per entry with a positive
' share. The first printed line carries a payment or refund heading chosen by URIAGE_MAIN.FLAG2.
Imports IxneVik.mod20COMMON
Imports IxneVik.mod05COMMON

Partial Module mod30OTCレシート印刷


    '************************************************************************************************
    '    機能      : お支払

    Public Sub URIAGE_RECEIPT_SIHARAI(ByVal intKINGAKU As Integer)
        Try

            REPT_FUTAN = 0

            Dim STR_DATA_RCT As String
            Dim I As Short
            Dim intCNT As Integer


            '### 2010/09/22 お支払ルール見直し ###################################################
            For I = 0 To URIAGE_MAIN_TRI_CNT - 1
                ' Example: an amount of 1500 against KIN2 values 1000 and 800 gives FTAN 1000
                ' (KIN2 0, 500 left), then FTAN 500 (KIN2 300). Once the amount reaches 0, later
                ' entries get FTAN 0 and keep their KIN2.
                If URIAGE_MAIN_TRI(I).KIN2 > 0 Then
                    If URIAGE_MAIN_TRI(I).KIN2 < intKINGAKU Then
                        URIAGE_MAIN_TRI(I).FTAN = URIAGE_MAIN_TRI(I).KIN2
                        URIAGE_MAIN_TRI(I).KIN2 = 0
                        intKINGAKU = intKINGAKU - URIAGE_MAIN_TRI(I).FTAN
                    Else
                        URIAGE_MAIN_TRI(I).FTAN = intKINGAKU
                        URIAGE_MAIN_TRI(I).KIN2 = URIAGE_MAIN_TRI(I).KIN2 - intKINGAKU
                        intKINGAKU = 0
                    End If
                Else
                    URIAGE_MAIN_TRI(I).FTAN = 0
                End If
            Next

            intCNT = 0
            For I = 0 To URIAGE_MAIN_TRI_CNT - 1
                If URIAGE_MAIN_TRI(I).FTAN > 0 Then
                    STR_DATA_RCT = ""

                    ' Only the first printed entry gets a heading. If FLAG2 is neither "0" nor
                    ' "1", the heading is left empty.
                    If intCNT = 0 Then
                        Select Case URIAGE_MAIN.FLAG2
                            Case "0"     '保険者マスタより支払
                               STR_DATA_RCT = "<お支払> " & SP21

                            Case "1"     '患者請求マスタより支払
                               STR_DATA_RCT = "<ご返金> " & SP21
                        End Select
                        intCNT = 1
                    Else
                        ' Nine spaces keep later entries aligned under the first.
                        STR_DATA_RCT = Space(9) & SP21
                    End If

                    ' A name longer than 10 bytes does not fit beside the heading. The heading
                    ' goes on its own line, and the name's rightmost 20 bytes start the next line.
                    If LenB(URIAGE_MAIN_TRI(I).NAME) > 10 Then
                        REPORT_WRITE(STR_DATA_RCT, 1, "", 0)
                        STR_DATA_RCT = RightB(URIAGE_MAIN_TRI(I).NAME, 20)
                    Else
                        STR_DATA_RCT = STR_DATA_RCT & RightB(URIAGE_MAIN_TRI(I).NAME, 10)
                    End If

                    STR_DATA_RCT = STR_DATA_RCT & Space(2) & SP21
                    STR_DATA_RCT = STR_DATA_RCT & NUM_FORMAT(CStr(URIAGE_MAIN_TRI(I).FTAN), "#,###,##0", "\") & "-"

                    REPORT_WRITE(STR_DATA_RCT, 1, "", 0)
                End If
            Next

        Catch ex As Exception
            ' The error is reported and not rethrown, so any lines already written stay on the
            ' receipt.
            ERROR_MESSAGE("", "URIAGE_RECEIPT_SIHARAI", ex.Message)
        End Try
    End Sub

End Module
