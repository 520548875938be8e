' Drives an OPOS cash changer control for a register. It opens and closes the device, reads
' denomination counts and status, runs a deposit, settles the deposit with change or a refund, and
' dispenses cash by amount or by denomination. Each device function takes the control as a
' parameter and returns a Boolean. Most of them also leave a user-facing message in GRY_EMSG and
' write trace lines through TraceOut. A deposit is begun by CashChanger_DepositCounting and
' finished by CashChanger_CurrentTotal or CashChanger_DepositRepay, and both of those run
' CashChanger_FixDeposit before EndDeposit. When SYS_KAIHATSU_MODE is True, most functions skip
' the device and return simulated results instead.
Option Strict Off
Option Explicit On
Imports System.IO

Module mod57CashCommon
    ''' <summary>
    ''' Opens, claims and enables the changer, returning True once it is usable; on failure GRY_EMSG
    ''' holds the message shown to the user. In development mode no device is touched, and
    ''' SYS_CASH_TEST_ERROR is cleared so the simulated dispense functions start out succeeding.
    ''' </summary>
    Public Function CashChanger_Open(ByVal AxOPOSCashChanger1 As AxOposCashChanger_CCO.AxOPOSCashChanger) As Boolean
        Dim ret As Boolean
        Dim lngResult As Integer
        Dim dblValue As Integer
        Dim strValue As String
        ret = False
        TraceOut("■■CashChanger:【 CashChanger_Open 】", 0)
        If SYS_KAIHATSU_MODE = True Then
            SYS_CASH_TEST_ERROR = False
            ret = True
            Return ret
        End If
        Try
            'Open CashChanger
            lngResult = AxOPOSCashChanger1.Open("CashChanger")
            ' OPOS_E_BUSY from Open is treated as success, so calling this on a control that is
            ' already open still goes on to the claim and enable steps.
            If lngResult = OPOS_E_BUSY Then
                lngResult = OPOS_SUCCESS
            End If

            If lngResult = OPOS_SUCCESS Then
                ' If the control is already claimed, the claim is skipped and only the enable
                ' flags are set again (the Else branch below).
                If AxOPOSCashChanger1.Claimed = False Then

                    ' The claim waits up to 10000 ms. On failure the control is closed again, and
                    ' the function returns False.
                    lngResult = AxOPOSCashChanger1.ClaimDevice(10000) ' Claimed
                    If lngResult = OPOS_SUCCESS Then
                        GRY_EMSG = ""
                        ret = True

                        ' Enabling comes after a successful claim, because an exclusive OPOS
                        ' device must be claimed before it can be enabled. Events are unfrozen
                        ' last so that data events can reach the form.
                        AxOPOSCashChanger1.DeviceEnabled = True
                        AxOPOSCashChanger1.DataEventEnabled = True
                        AxOPOSCashChanger1.FreezeEvents = False

                        '==============================================
                        dblValue = 257
                        strValue = ""
                        ' The deposit-mode DirectIO result is only traced. A failure here leaves
                        ' ret True, so the open still counts as successful.
                        lngResult = AxOPOSCashChanger1.DirectIO _
                          (CHAN_DI_DEPOSITMODE, _
                           dblValue, _
                           strValue)
                        If lngResult <> OPOS_SUCCESS Then
                            TraceOut("CHAN_DI_DEPOSITMODE RET=" & lngResult, 0)
                        End If
                        '====================================================================
                    Else
                        TraceOut("ClaimDevice (排他アクセス権獲得)", 0)
                        TraceOut("ClaimDevice RET=" & lngResult, 0)
                        GRY_EMSG = "開局処理に失敗しました。接続状態を確認して下さい。"
                        AxOPOSCashChanger1.Close()
                        Exit Function
                    End If
                Else
                    GRY_EMSG = ""
                    ret = True
                    AxOPOSCashChanger1.DeviceEnabled = True
                    AxOPOSCashChanger1.DataEventEnabled = True
                    AxOPOSCashChanger1.FreezeEvents = False
                End If
            Else
                ' When Open itself fails, nothing was opened, so no Close is attempted here,
                ' unlike the claim-failure path.
                TraceOut("Open RET=" & lngResult, 0)
                GRY_EMSG = "開局処理に失敗しました。接続状態を確認して下さい。"
            End If
        Catch ex As Exception
            ERROR_MESSAGE("mod57CashCommon", "CashChanger_Open", ex.Message)
        End Try
        Return ret
    End Function
    ''' <summary>
    ''' Disables, releases and closes the changer. ReleaseDevice and Close codes are only traced, so
    ''' the result is True whenever no exception occurs. A Nothing control makes it return False.
    ''' </summary>
    Public Function CashChanger_Closure(ByVal AxOPOSCashChanger1 As AxOposCashChanger_CCO.AxOPOSCashChanger) As Boolean
        Dim ret As Boolean
        Dim lngResult As Integer

        ret = False
        TraceOut("■■CashChanger:【 CashChanger_Closure 】", 0)
        If SYS_KAIHATSU_MODE = True Then
            TraceOut("□□CashChanger:ReleaseDevice RET=0", 0)
            TraceOut("□□CashChanger:Close RET=0", 0)
            ret = True
            Return ret
        End If
        Try
            'ReleaseDevice
            If AxOPOSCashChanger1 Is Nothing = True Then Exit Function
            AxOPOSCashChanger1.DeviceEnabled = False
            lngResult = AxOPOSCashChanger1.ReleaseDevice
            TraceOut("■■CashChanger:ReleaseDevice RET=" & lngResult, 0)
            ' DoEvents lets any events queued by the release run on the UI thread before the
            ' control is closed.
            Application.DoEvents()

            'Close
            lngResult = AxOPOSCashChanger1.Close
            TraceOut("■■CashChanger:Close RET=" & lngResult, 0)
            ret = True
        Catch ex As Exception
            ERROR_MESSAGE("mod57CashCommon", "CashChanger_Closure", ex.Message)
        End Try
        Return ret
    End Function
    ''' <summary>
    ''' Fills the display data with per-denomination counts and returns True on success. The counts
    ''' come from ReadCashCounts on the device or, in development mode, from a fixed table adjusted
    ''' by SYS_CASH_URIAGE.
    ''' </summary>
    Public Function CashChanger_ReadCashCounts(ByVal AxOPOSCashChanger1 As AxOposCashChanger_CCO.AxOPOSCashChanger) As Boolean
        Dim ret As Boolean
        Dim Result As Integer
        Dim CashList As String
        Dim billdepositing As Boolean
        Dim strCashBill As String
        Dim strCashCoin As String
        Dim p As Short
        Dim fugou As Integer
        Dim hensu As String
        ' Cash and Adjust are indexed 1 to 10 in the order of the labels built below: 1, 5, 10,
        ' 50, 100, 500 coins, then 1000, 2000, 5000, 10000 bills. Index 0 and 11 are outside that
        ' range.
        Dim Cash(11) As Integer
        Dim Adjust(11) As Integer
        Dim count As Integer

        ret = False
        TraceOut("■■CashChanger:【 CashChanger_ReadCashCounts 】（現在在高の取得)", 0)
        Try
            If SYS_KAIHATSU_MODE = True Then
                ' The sign of SYS_CASH_URIAGE selects add or subtract, and hensu keeps only its
                ' digits; for example, -1500 gives fugou -1 and hensu "1500".
                If SYS_CASH_URIAGE >= 0 Then
                    fugou = 1
                    hensu = CStr(SYS_CASH_URIAGE)
                Else
                    fugou = -1
                    hensu = Mid(CStr(SYS_CASH_URIAGE), 2)
                End If
                Cash(10) = 0
                Cash(9) = 8
                Cash(8) = 0
                Cash(7) = 40
                Cash(6) = 7
                Cash(5) = 48
                Cash(4) = 28
                Cash(3) = 18
                Cash(2) = 22
                Cash(1) = 10

                For count = 1 To 10
                    Adjust(count) = 0
                Next
                ' The amount's decimal digits are spread over the 10000, 1000, 100, 10 and 1 slots
                ' only, and every digit left of the last four goes to the 10000 slot. For example,
                ' "12345" gives Adjust(10)=1, Adjust(7)=2, Adjust(5)=3, Adjust(3)=4, Adjust(1)=5,
                ' and "123456" puts 12 in Adjust(10).
                If CDbl(hensu) <> 0 Then
                    '10000
                    If hensu.Length > 4 Then
                        Adjust(10) = CInt(Mid(hensu, 1, hensu.Length - 4))
                    End If
                    '1000
                    If hensu.Length > 3 Then
                        Adjust(7) = CInt(Mid(hensu, hensu.Length - 3, 1))
                    End If
                    '100
                    If hensu.Length > 2 Then
                        Adjust(5) = CInt(Mid(hensu, hensu.Length - 2, 1))
                    End If
                    '10
                    If hensu.Length > 1 Then
                        Adjust(3) = CInt(Mid(hensu, hensu.Length - 1, 1))
                    End If
                    '1
                    If hensu.Length > 0 Then
                        Adjust(1) = CInt(Mid(hensu, hensu.Length, 1))
                    End If
                End If

                If fugou = 1 Then
                    '加算
                    For count = 1 To 10
                        Cash(count) = Cash(count) + Adjust(count)
                    Next count
                Else
                    '減算
                    For count = 10 To 1 Step -1
                        If Cash(count) >= Adjust(count) Then
                            Cash(count) = Cash(count) - Adjust(count)
                        Else
                            ' The count that could not be removed is converted into pieces of the
                            ' next lower denomination. 10000→5000, 2000→1000, 1000→500, 100→50 and
                            ' 10→5 double the count; 5000→1000 skips the 2000 slot and, like
                            ' 500→100, 50→10 and 5→1, multiplies by 5. For example, taking 2 from
                            ' an empty 10000 slot adds 4 to Adjust(9).
                            Adjust(count) = Adjust(count) - Cash(count)
                            Cash(count) = 0
                            If count = 9 Then
                                Adjust(count - 2) = Adjust(count - 2) + (Adjust(count) * 5)
                                Adjust(count) = 0
                            Else
                                Select Case count
                                    Case 2, 4, 6
                                        Adjust(count - 1) = Adjust(count - 1) + (Adjust(count) * 5)
                                    Case Else
                                        ' At count 1 the remaining shortfall is added to
                                        ' Adjust(0), which is never read, so the 1 slot simply
                                        ' stops at zero.
                                        Adjust(count - 1) = Adjust(count - 1) + (Adjust(count) * 2)
                                End Select
                                Adjust(count) = 0
                            End If
                        End If
                    Next count
                End If

                '金種表示文字列作成
                CashList = ""
                ' Built in the same layout the device returns: "denomination:count" pairs
                ' separated by commas, with coins before the ";" and bills after it. The shared
                ' split below then handles both sources the same way.
                CashList = CashList & "1" & ":" & Cash(1)
                CashList = CashList & "," & "5" & ":" & Cash(2)
                CashList = CashList & "," & "10" & ":" & Cash(3)
                CashList = CashList & "," & "50" & ":" & Cash(4)
                CashList = CashList & "," & "100" & ":" & Cash(5)
                CashList = CashList & "," & "500" & ":" & Cash(6)
                CashList = CashList & ";" & "1000" & ":" & Cash(7)
                CashList = CashList & "," & "2000" & ":" & Cash(8)
                CashList = CashList & "," & "5000" & ":" & Cash(9)
                CashList = CashList & "," & "10000" & ":" & Cash(10)

                ret = True
            Else
                ' ReadCashCounts fills CashList by reference. On a non-success code the function
                ' returns False with the count-error message, before any display data is touched.
                Result = AxOPOSCashChanger1.ReadCashCounts(CashList, billdepositing)
                TraceOut("■■CashChanger:ReadCashCounts RET=" & Result, 0)
                If Result = OPOS_SUCCESS Then
                    GRY_EMSG = ""
                    ret = True
                Else
                    GRY_EMSG = "現在在高(枚数)が取得できません"
                    TraceOut("■■CashChanger:MSG=" & GRY_EMSG, 0)
                    Exit Function
                End If
            End If

            ' With no ";" the whole list is treated as coins, and SetKinsyuMai is not called for
            ' bills.
            p = InStr(1, CashList, ";")
            If 0 < p Then
                strCashCoin = Mid(CashList, 1, p - 1)
                strCashBill = (Mid(CashList, p + 1))
            Else
                strCashCoin = CashList
                strCashBill = ""
            End If
            TraceOut("■■CashChanger:CoinCashList=" & strCashCoin, 0)
            TraceOut("■■CashChanger:BillCashList=" & strCashBill, 0)
            ' GRY_DATA is emptied first. SetKinsyuMai then receives the bill part before the coin
            ' part, and the bill call is skipped when the bill part is empty.
            GRY_DATA = ""
            If Len(strCashBill) <> 0 Then
                Call SetKinsyuMai(strCashBill)
            End If
            Call SetKinsyuMai(strCashCoin)
            ret = True
        Catch ex As Exception
            ERROR_MESSAGE("mod57CashCommon", "CashChanger_ReadCashCounts", ex.Message)
        End Try
        Return ret
    End Function

    ''' <summary>
    ''' Reads two status strings from the changer and derives a per-denomination status, a reject
    ''' flag and the SYS_CASH_ENPTY flag from fixed character positions. In development mode, fixed
    ''' sample strings stand in for the DirectIO replies so the same parsing runs.
    ''' </summary>
    Function CashChanger_STATUSREAD(ByVal AxOPOSCashChanger1 As AxOposCashChanger_CCO.AxOPOSCashChanger) As Boolean
        Dim ret As Boolean
        ret = False
        TraceOut("■■CashChanger:【 CashChanger_STATUSREAD 】（釣銭機状態取得)", 0)
        Try
            If SYS_KAIHATSU_MODE = True Then
                SYS_CASH_CHECK1 = "000002aaa0000000000000000000000000000000000000002122120000000000"
                SYS_CASH_CHECK2 = "000000002252220000000000000000000000000200000000000022222200ffff"
            Else
                ' Each DirectIO call fills its SYS_CASH_CHECK string by reference. The return
                ' codes are not checked, so the parsing below runs on whatever the strings hold.
                Call AxOPOSCashChanger1.DirectIO(CHAN_DI_STATUSREAD, 1, SYS_CASH_CHECK1)
                Call AxOPOSCashChanger1.DirectIO(CHAN_DI_STATUSREAD, 128, SYS_CASH_CHECK2)
            End If
            TraceOut("■■CashChanger:DirectIO/CHECK1:" & SYS_CASH_CHECK1, 0)
            TraceOut("■■CashChanger:DirectIO/CHECK2:" & SYS_CASH_CHECK2, 0)

            'Logic-Monitor
            '起動　　　：000002aaa0000000000000000000000000000000000000002122120000000000
            '在高（空状態）：000000002252220000000000000000000000000200000000000022222200ffff
            SYS_CASH_CHECK(0) = Mid(SYS_CASH_CHECK2, 9, 1)
            ' Mid is 1-based: characters 9–12 of the second string map to the 10000, 5000, 2000
            ' and 1000 bill entries, and characters 49–54 of the first string map to the 500 down
            ' to 1 coin entries, matching the trace labels below.
            SYS_CASH_CHECK(1) = Mid(SYS_CASH_CHECK2, 10, 1)
            SYS_CASH_CHECK(2) = Mid(SYS_CASH_CHECK2, 11, 1)
            SYS_CASH_CHECK(3) = Mid(SYS_CASH_CHECK2, 12, 1)
            SYS_CASH_CHECK(4) = Mid(SYS_CASH_CHECK1, 49, 1)
            SYS_CASH_CHECK(5) = Mid(SYS_CASH_CHECK1, 50, 1)
            SYS_CASH_CHECK(6) = Mid(SYS_CASH_CHECK1, 51, 1)
            SYS_CASH_CHECK(7) = Mid(SYS_CASH_CHECK1, 52, 1)
            SYS_CASH_CHECK(8) = Mid(SYS_CASH_CHECK1, 53, 1)
            SYS_CASH_CHECK(9) = Mid(SYS_CASH_CHECK1, 54, 1)

            TraceOut("■■CashChanger:DirectIO/10,000:" & SYS_CASH_CHECK(0), 0)
            TraceOut("■■CashChanger:DirectIO/ 5,000:" & SYS_CASH_CHECK(1), 0)
            TraceOut("■■CashChanger:DirectIO/ 2,000:" & SYS_CASH_CHECK(2), 0)
            TraceOut("■■CashChanger:DirectIO/ 1,000:" & SYS_CASH_CHECK(3), 0)
            TraceOut("■■CashChanger:DirectIO/   500:" & SYS_CASH_CHECK(4), 0)
            TraceOut("■■CashChanger:DirectIO/   100:" & SYS_CASH_CHECK(5), 0)
            TraceOut("■■CashChanger:DirectIO/    50:" & SYS_CASH_CHECK(6), 0)
            TraceOut("■■CashChanger:DirectIO/    10:" & SYS_CASH_CHECK(7), 0)
            TraceOut("■■CashChanger:DirectIO/     5:" & SYS_CASH_CHECK(8), 0)
            TraceOut("■■CashChanger:DirectIO/     1:" & SYS_CASH_CHECK(9), 0)

            ' Only character 10 of the first string decides SYS_CASH_REJECT: "0" means False, and
            ' any other character means True.
            If Mid(SYS_CASH_CHECK1, 10, 1) = "0" Then
                TraceOut("■■CashChanger:DirectIO/REJECT:無", 0)
                SYS_CASH_REJECT = False
            Else
                TraceOut("■■CashChanger:DirectIO/REJECT:有", 0)
                SYS_CASH_REJECT = True
            End If

            ' With the check switched on, SYS_CASH_ENPTY becomes True if any one of the ten
            ' denomination characters is 0, 1, 3 or 4. With the check off, the flag is always
            ' True.
            If SYS_CASH_ENPTY_CHECK = True Then
                SYS_CASH_ENPTY = False
                For PT As Integer = 0 To 9
                    Select Case SYS_CASH_CHECK(PT)
                        Case "0", "1", "3", "4"
                            SYS_CASH_ENPTY = True
                    End Select
                Next PT
            Else
                SYS_CASH_ENPTY = True
            End If

            ret = True
        Catch ex As Exception
        End Try
        ' The Catch is empty, so any exception only turns the result into False, with no message
        ' or trace.
        Return (ret)
    End Function

    ''' <summary>
    ''' Sends the collect DirectIO with a fixed flag value and reports success from the control's
    ''' ResultCode. Failure text comes from the extended code when ResultCode is 114, and from the
    ''' plain result code otherwise.
    ''' </summary>
    Function CashChanger_BatchCollection(ByVal AxOPOSCashChanger1 As AxOposCashChanger_CCO.AxOPOSCashChanger) As Boolean
        Dim ret As Boolean
        Dim Result As Integer
        Dim i As Integer
        Dim input As Boolean
        Dim flags As Integer

        ret = False
        TraceOut("■■CashChanger:【 CashChanger_BatchCollection 】（全回収処理）", 0)
        Try
            If AxOPOSCashChanger1 Is Nothing = True Then
                GRY_EMSG = "釣銭機が無効です"
                Exit Function
            End If

            ' input and i are fixed at True and 1, so flags always ends up as 3 Or 458752.
            input = True
            i = 1

            flags = 0
            If input Then flags = (flags Or 3)
            If i Then flags = (flags Or 458752)

            TraceOut("■■CashChanger:DirectIO CHAN_DI_COLLECT（全回収処理）", 0)
            Result = AxOPOSCashChanger1.DirectIO(CHAN_DI_COLLECT, _
                                                 flags, _
                                                 "")
            TraceOut("■■CashChanger:DirectIO CHAN_DI_COLLECT RET=" & Result, 0)

            ' The branch reads the ResultCode property rather than the DirectIO return value,
            ' which is only traced.
            Select Case AxOPOSCashChanger1.ResultCode
                Case OPOS_SUCCESS
                    ret = True
                Case 114
                    GRY_EMSG = OPOSCash_ResultCodeExtended(AxOPOSCashChanger1.ResultCodeExtended)
                    TraceOut("■■CashChanger:MSG=" & GRY_EMSG, 0)
                    Exit Function
                Case Else
                    GRY_EMSG = OPOSCash_ResultCode(AxOPOSCashChanger1.ResultCode)
                    TraceOut("■■CashChanger:MSG=" & GRY_EMSG, 0)
                    Exit Function
            End Select
        Catch ex As Exception
            ERROR_MESSAGE("mod57CashCommon", "CashChanger_BatchCollection", ex.Message)
            Exit Function
        End Try
        Return ret
    End Function

    ''' <summary>
    ''' Starts a deposit so the changer accepts inserted cash; it must come before
    ''' CashChanger_CurrentTotal or CashChanger_DepositRepay. Both message globals are cleared
    ''' first, so a caller sees only this call's messages.
    ''' </summary>
    Function CashChanger_DepositCounting(ByVal AxOPOSCashChanger1 As AxOposCashChanger_CCO.AxOPOSCashChanger) As Boolean
        Dim ret As Boolean
        Dim Result As Integer
        ret = False
        TraceOut("■■CashChanger:【 CashChanger_DepositCounting 】（投入現金の計数処理）", 0)
        GRY_EMSG = ""
        GRY_EMS2 = ""
        Try
            If SYS_KAIHATSU_MODE = True Then
                ret = True
            Else
                If AxOPOSCashChanger1 Is Nothing = True Then Exit Function

                AxOPOSCashChanger1.DataEventEnabled = True
                ' The module's deposit and dispense count arrays are cleared before BeginDeposit,
                ' so data events from this deposit start from zero.
                Call ClearArray(mlngDepositCount)
                Call ClearArray(mlngDispenseCount)

                TraceOut("■■CashChanger:BeginDeposit", 0)
                Result = AxOPOSCashChanger1.BeginDeposit
                TraceOut("■■CashChanger:BeginDeposit RET=" & Result, 0)
                Select Case AxOPOSCashChanger1.ResultCode
                    Case OPOS_SUCCESS
                        GRY_EMSG = ""
                        ret = True
                    Case 114
                        GRY_EMSG = OPOSCash_ResultCodeExtended(AxOPOSCashChanger1.ResultCodeExtended)
                        TraceOut("■■CashChanger:MSG=" & GRY_EMSG, 0)
                    ' OPOS_E_BUSY gets a two-part message split over GRY_EMSG and GRY_EMS2,
                    ' telling the user to cancel the deposit still in progress.
                    Case OPOS_E_BUSY
                        GRY_EMSG = "前の操作で現金投入中です。【 中止 】を押して、投入中の"
                        GRY_EMS2 = "現金を排出後に、もう一度、操作してください。"
                        TraceOut("■■CashChanger:MSG=" & GRY_EMSG & GRY_EMS2, 0)
                    Case Else
                        GRY_EMSG = OPOSCash_ResultCode(AxOPOSCashChanger1.ResultCode)
                        TraceOut("■■CashChanger:MSG=" & GRY_EMSG, 0)
                End Select
            End If
        Catch ex As Exception
            ERROR_MESSAGE("mod57CashCommon", "CashChanger_DepositCounting", ex.Message)
        End Try
        Return ret
    End Function

    ''' <summary>
    ''' Fixes the current deposit, ends it and, when HARAIDASHI is 0, pays out the difference
    ''' between the deposited amount and CCHEN_URIAGE as change. It returns True only if every
    ''' device step succeeds and the deposit covers the bill.
    ''' </summary>
    Function CashChanger_CurrentTotal(ByVal AxOPOSCashChanger1 As AxOposCashChanger_CCO.AxOPOSCashChanger, ByVal HARAIDASHI As Integer) As Boolean
        Dim ret As Boolean
        Dim Result As Integer
        Dim lngOTURI As Integer

        ret = False
        TraceOut("■■CashChanger CurrentTotal", 0)

        Try

            If SYS_KAIHATSU_MODE = True Then
                If SYS_CASH_TEST_ERROR = True Then
                    GRY_EMSG = "釣銭が不足しているため出金できません"
                    ret = False
                    Exit Function
                Else
                    GRY_EMSG = ""
                    ret = True
                End If
            Else
                If AxOPOSCashChanger1 Is Nothing = True Then
                    GRY_EMSG = "釣銭機が無効です"
                    Exit Function
                End If
                ' FixDeposit must succeed before DepositAmount is read, so that the amount is the
                ' fixed total; on failure GRY_EMSG already holds its message.
                If CashChanger_FixDeposit(AxOPOSCashChanger1) = False Then Exit Function
                Dim AmountIn As Integer = AxOPOSCashChanger1.DepositAmount
                ' For example, 5000 in against a CCHEN_URIAGE of 3200 gives change 1800. Any
                ' nonzero HARAIDASHI forces change to 0, so EndDeposit gets action 2 and nothing
                ' is dispensed.
                If HARAIDASHI = 0 Then
                    lngOTURI = CInt(AmountIn - CCHEN_URIAGE)
                Else
                    lngOTURI = 0
                End If
                TraceOut("■■CashChanger:入金額 = " & AmountIn, 0)
                TraceOut("■■CashChanger:請求額 = " & CCHEN_URIAGE, 0)
                TraceOut("■■CashChanger:おつり = " & lngOTURI, 0)
                Dim nAction As Short
                ' The EndDeposit action follows the sign of the change: 1 when change is owed, 2
                ' for an exact amount, 3 when the deposit is short.
                Select Case lngOTURI
                    Case Is > 0
                        nAction = 1
                    Case Is = 0
                        nAction = 2
                    Case Is < 0
                        nAction = 3
                End Select

                TraceOut("■■CashChanger:EndDeposit", 0)
                Result = AxOPOSCashChanger1.EndDeposit(nAction)
                TraceOut("■■CashChanger:EndDeposit RET=" & Result, 0)
                Select Case AxOPOSCashChanger1.ResultCode
                    Case OPOS_SUCCESS
                    Case 114
                        GRY_EMSG = OPOSCash_ResultCodeExtended(AxOPOSCashChanger1.ResultCodeExtended)
                        TraceOut("■■CashChanger:MSG=" & GRY_EMSG, 0)
                        Exit Function
                    Case Else
                        GRY_EMSG = OPOSCash_ResultCode(AxOPOSCashChanger1.ResultCode)
                        TraceOut("■■CashChanger:MSG=" & GRY_EMSG, 0)
                        Exit Function
                End Select

                ' A short deposit, where lngOTURI is below 0, ends with action 3 and returns False.
                If lngOTURI < 0 Then
                    GRY_EMSG = "入金額が不足しています"
                    TraceOut("■■CashChanger:MSG=" & GRY_EMSG, 0)
                    Exit Function
                End If
                If HARAIDASHI = 0 Then
                    If lngOTURI > 0 Then
                        TraceOut("■■CashChanger:つり銭有り", 0)

                        ' Change always goes to exit 1. DispenseChange receives the computed
                        ' amount, for example 1800 in the case above.
                        AxOPOSCashChanger1.CurrentExit = 1

                        TraceOut("■■【CashChanger:DispenseChange】（つり銭払出処理）", 0)
                        Result = AxOPOSCashChanger1.DispenseChange(lngOTURI)
                        TraceOut("■■CashChanger:DispenseChange RET=" & Result, 0)

                        Select Case AxOPOSCashChanger1.ResultCode
                            Case OPOS_SUCCESS
                            Case 114
                                GRY_EMSG = OPOSCash_ResultCodeExtended(AxOPOSCashChanger1.ResultCodeExtended)
                                TraceOut("■■CashChanger:MSG=" & GRY_EMSG, 0)
                                Exit Function
                            Case Else
                                GRY_EMSG = OPOSCash_ResultCode(AxOPOSCashChanger1.ResultCode)
                                TraceOut("■■CashChanger:MSG=" & GRY_EMSG, 0)
                                Exit Function
                        End Select

                    Else
                        TraceOut("■■CashChanger:つり銭無し", 0)
                    End If
                Else
                    TraceOut("■■CashChanger:つり銭無し", 0)
                End If
                ret = True
            End If
        Catch ex As Exception
            ERROR_MESSAGE("mod57CashCommon", "CashChanger_CurrentTotal", ex.Message)
            Exit Function
        End Try
        Return (ret)
    End Function

    ''' <summary>
    ''' Runs FixDeposit on the control and maps a failure to GRY_EMSG. It does not check for
    ''' Nothing, so callers do that before calling it.
    ''' </summary>
    Public Function CashChanger_FixDeposit(ByVal AxOPOSCashChanger1 As AxOposCashChanger_CCO.AxOPOSCashChanger) As Boolean
        Dim ret As Boolean
        Dim Result As Integer
        ret = False
        TraceOut("■■CashChanger:【CashChanger_FixDeposit】（計数確定処理）", 0)
        Try
            Result = AxOPOSCashChanger1.FixDeposit()
            TraceOut("■■CashChanger:FixDeposit RET=" & Result, 0)

            Select Case Result
                Case OPOS_SUCCESS
                    ret = True
                Case 114
                    GRY_EMSG = OPOSCash_ResultCodeExtended(AxOPOSCashChanger1.ResultCodeExtended)
                    TraceOut("■■CashChanger:MSG=" & GRY_EMSG, 0)
                    Exit Function
                Case Else
                    GRY_EMSG = OPOSCash_ResultCode(AxOPOSCashChanger1.ResultCode)
                    TraceOut("■■CashChanger:MSG=" & GRY_EMSG, 0)
                    Exit Function
            End Select
        Catch ex As Exception
            ERROR_MESSAGE("mod57CashCommon", "CashChanger_FixDeposit", ex.Message)
        End Try
        Return ret
    End Function

    ''' <summary>
    ''' Cancels the current deposit by fixing it and then ending it with action 3, the same action
    ''' CashChanger_CurrentTotal uses for a short deposit. GRY_EMSG is cleared only on success.
    ''' </summary>
    Function CashChanger_DepositRepay(ByVal AxOPOSCashChanger1 As AxOposCashChanger_CCO.AxOPOSCashChanger) As Boolean
        Dim ret As Boolean
        Dim Result As Integer
        ret = False
        TraceOut("■■CashChanger:【 CashChanger_DepositRepay 】（キャンセル処理）", 0)
        If SYS_KAIHATSU_MODE = True Then
            GRY_EMSG = ""
            ret = True
            Return ret
        End If
        Try
            If AxOPOSCashChanger1 Is Nothing = True Then
                GRY_EMSG = "釣銭機が無効です"
                Exit Function
            End If
            If CashChanger_FixDeposit(AxOPOSCashChanger1) = False Then Exit Function
            TraceOut("■■CashChanger:EndDeposit（返金処理）", 0)
            Result = AxOPOSCashChanger1.EndDeposit(3)
            TraceOut("■■CashChanger:EndDeposit RET=" & Result, 0)
            Select Case Result
                Case OPOS_SUCCESS
                    GRY_EMSG = ""
                    ret = True
                Case 114
                    GRY_EMSG = OPOSCash_ResultCodeExtended(AxOPOSCashChanger1.ResultCodeExtended)
                    TraceOut("■■CashChanger:MSG=" & GRY_EMSG, 0)
                Case Else
                    GRY_EMSG = OPOSCash_ResultCode(AxOPOSCashChanger1.ResultCode)
                    TraceOut("■■CashChanger:MSG=" & GRY_EMSG, 0)
            End Select
        Catch ex As Exception
            ERROR_MESSAGE("mod57CashCommon", "CashChanger_DepositRepay", ex.Message)
        End Try
        Return ret
    End Function

    ''' <summary>
    ''' Dispenses by denomination. strKinsyu is passed to DispenseCash unchanged and is not checked
    ''' here.
    ''' </summary>
    Function CashChanger_DispenseCash(ByVal AxOPOSCashChanger1 As AxOposCashChanger_CCO.AxOPOSCashChanger, ByVal strKinsyu As String) As Boolean
        Dim ret As Boolean
        Dim Result As Integer
        ret = False
        TraceOut("■■CashChanger:【 CashChanger_DispenseCash 】（払い出し処理（金種指定））", 0)
        TraceOut("■■CashChanger:金種=" & strKinsyu, 0)
        Try

            If SYS_KAIHATSU_MODE = True Then
                If SYS_CASH_TEST_ERROR = True Then
                    GRY_EMSG = "釣銭が不足しているため出金できません"
                    ret = False
                    Exit Function
                Else
                    GRY_EMSG = ""
                    ret = True
                End If
            Else
                If AxOPOSCashChanger1 Is Nothing = True Then
                    GRY_EMSG = "釣銭機が無効です"
                    Exit Function
                End If
                AxOPOSCashChanger1.CurrentExit = 1
                Result = AxOPOSCashChanger1.DispenseCash(strKinsyu)
                TraceOut("■■CashChanger:DispenseCash RET=" & Result, 0)
                Select Case Result
                    Case OPOS_SUCCESS
                        GRY_EMSG = ""
                        ret = True
                    ' Code 114 is shown as a fixed change-shortage message here, not through
                    ' OPOSCash_ResultCodeExtended as in the deposit functions. Other codes put the
                    ' numeric result and its text into the message.
                    Case 114
                        GRY_EMSG = "釣銭が不足しているため出金できません"
                        TraceOut("■■CashChanger:MSG=" & GRY_EMSG, 0)
                    Case Else
                        GRY_EMSG = "出金エラー（" & Result & " " & OPOSCash_ResultCode(Result) & "）"
                        TraceOut("■■CashChanger:MSG=" & GRY_EMSG, 0)
                End Select
            End If
        Catch ex As Exception
            ERROR_MESSAGE("mod57CashCommon", "CashChanger_DispenseCash", ex.Message)
        End Try
        Return ret
    End Function
    ''' <summary>
    ''' Dispenses a yen amount as change through exit 1. Negative amounts are refused before the
    ''' device is touched, while 0 is passed on to DispenseChange.
    ''' </summary>
    Function CashChanger_DispensingMoney(ByVal AxOPOSCashChanger1 As AxOposCashChanger_CCO.AxOPOSCashChanger, ByVal intKINGAKU As Integer) As Boolean
        Dim ret As Boolean
        Dim Result As Integer
        ret = False
        TraceOut("■■CashChanger:【 CashChanger_DispensingMoney 】（払い出し処理（金額指定））", 0)
        TraceOut("■■CashChanger:金額=" & intKINGAKU, 0)

        Try
            If SYS_KAIHATSU_MODE = True Then
                If SYS_CASH_TEST_ERROR = True Then
                    GRY_EMSG = "釣銭が不足しているため出金できません"
                    ret = False
                    Exit Function
                Else
                    GRY_EMSG = ""
                    ret = True
                End If
            Else
                If AxOPOSCashChanger1 Is Nothing = True Then
                    GRY_EMSG = "釣銭機が無効です"
                    Exit Function
                End If
                Dim dispense As Integer
                Select Case intKINGAKU
                    Case Is < 0
                        GRY_EMSG = "返金額がマイナスです"
                        Exit Function
                    Case Else
                        dispense = intKINGAKU
                End Select

                AxOPOSCashChanger1.CurrentExit = 1
                Result = AxOPOSCashChanger1.DispenseChange(dispense)
                TraceOut("■■CashChanger:DispenseChange RET=" & Result, 0)
                Select Case Result
                    Case OPOS_SUCCESS
                        GRY_EMSG = ""
                        ret = True
                    Case 114
                        GRY_EMSG = "釣銭が不足しているため出金できません"
                        TraceOut("■■CashChanger:MSG=" & GRY_EMSG, 0)
                    Case Else
                        GRY_EMSG = "出金エラー（" & Result & " " & OPOSCash_ResultCode(Result) & "）"
                        TraceOut("■■CashChanger:MSG=" & GRY_EMSG, 0)
                End Select
            End If
        Catch ex As Exception
            ERROR_MESSAGE("mod57CashCommon", "CashChanger_DispensingMoney", ex.Message)
        End Try
        Return ret
    End Function

    ''' <summary>
    ''' Writes a one-line empty file under a temporary name (the real name plus "2") and then moves
    ''' it onto the real name, so the file appears at SYS_CASHCAENGER_RSVFILE only once it is fully
    ''' written. File.Move throws if the target already exists, and with no Try here the exception
    ''' reaches the caller.
    ''' </summary>
    Sub CashChanger_RSVFILE_WRITE()
        Dim objFSW As StreamWriter

        objFSW = New StreamWriter((SYS_CASHCAENGER_RSVFILE & "2"), False, System.Text.Encoding.Default)
        objFSW.WriteLine("")
        objFSW.Close()
        File.Move((SYS_CASHCAENGER_RSVFILE & "2"), SYS_CASHCAENGER_RSVFILE)
    End Sub
    ''' <summary>
    ''' Only checks that the file at SYS_CASHCAENGER_SNDFILE exists; its content is not read.
    ''' </summary>
    Public Function CashChanger_SNDFILE_CHECK() As Boolean
        Dim ret As Boolean
        If File.Exists(SYS_CASHCAENGER_SNDFILE) = False Then ' filecheck
            ret = False
        Else
            ret = True
        End If
        Return ret
    End Function

    ''' <summary>
    ''' Makes sure the external program is running. If no running process satisfies PROCESS_IS, it
    ''' starts the executable at the fixed path when that file exists.
    ''' </summary>
    Public Sub LAUREL_EXE_START_CHECK()
        Try
            Dim processes As Process() = Process.GetProcesses()
            Dim LaurelCheck As String
            LaurelCheck = ""
            For Each p As Process In processes
                ' The first matching process ends the scan. LaurelCheck then stays non-empty,
                ' which skips the start below.
                If PROCESS_IS(p, "LAUREL") Then
                    LaurelCheck = p.ProcessName
                    Exit For
                End If
            Next
            If LaurelCheck = "" Then
                Dim LAURELEXFILEPATH As String = "C:\Laurel\BIN\LAUREL.exe"
                If IO.File.Exists(LAURELEXFILEPATH) Then
                    Process.Start(LAURELEXFILEPATH)
                    TraceOut(LAURELEXFILEPATH + " を起動しました", 0)
                    ' The two-second sleep blocks the calling thread so the started program has
                    ' time to come up before the caller continues.
                    System.Threading.Thread.Sleep(2000)
                Else
                    TraceOut(LAURELEXFILEPATH + " が見つかりません", 0)
                End If
            End If

        Catch ex As Exception
        End Try
    End Sub
End Module
