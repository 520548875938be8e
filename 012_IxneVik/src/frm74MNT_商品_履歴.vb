''' <summary>
''' Shows the history rows for the item currently held in M_ITEM. On load it rescales the form when
''' the scale factor is not 1 and shows the item's code and name. It then queries D_UMEI joined to
''' D_URIF on three key columns, plus DM_KNJA for a name, keeping rows whose D0060 equals the item
''' code and where D_URIF.D0080 is '0' and D0090 is 0. Each row passes through the shared D_UMEI
''' structure into the list view.
''' </summary>
Public Class frm74MNT_商品_履歴

    Private Sub frm74MNT_商品_履歴_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If SYS_BAI_RITSU <> 1 Then
            btnCANCEL.Image = Magnify(btnCANCEL.Image, SYS_BAI_RITSU, Drawing2D.InterpolationMode.HighQualityBicubic)

            resizeForm(frm00MAIN, Me, Me.Height, Me.Width)
        End If
        lblJANCD.Text = M_ITEM.D0010
        lblHINMEI.Text = M_ITEM.D0020

        Dim SQL As String
        SQL = ""
        SQL = SQL & "SELECT"
        SQL = SQL & "  D_UMEI.D0010  AS S0010"
        SQL = SQL & ", D_UMEI.D0080  AS S0080"
        SQL = SQL & ", D_URIF.D1020  AS S1020"
        SQL = SQL & ", DM_KNJA.D0030 AS KNAME"
        SQL = SQL & "  FROM (D_UMEI INNER JOIN D_URIF ON (D_UMEI.D0030 = D_URIF.D0030) AND (D_UMEI.D0020 = D_URIF.D0020) AND (D_UMEI.D0010 = D_URIF.D0010))"
        SQL = SQL & "               LEFT  JOIN DM_KNJA ON D_URIF.D1020 = DM_KNJA.D0010"
        ' Single quotes in the item code are doubled so the value stays inside the SQL string
        ' literal.
        SQL = SQL & " WHERE D_UMEI.D0060 = '" & Replace(M_ITEM.D0010, "'", "''") & "' AND D_URIF.D0080='0' AND D_URIF.D0090=0"

        RS_D_UMEI = MSTDB.Execute(SQL)

        lvwJISSEKIList.Items.Clear()
        With RS_D_UMEI
            Do Until .EOF
                If IsDBNull(RS_D_UMEI.Fields("S0010").Value) = True Then
                    D_UMEI.D0010 = ""
                Else
                    D_UMEI.D0010 = .Fields("S0010").Value
                End If

                If IsDBNull(RS_D_UMEI.Fields("S0080").Value) = True Then
                    D_UMEI.D0080 = Nothing
                Else
                    D_UMEI.D0080 = .Fields("S0080").Value
                End If

                If IsDBNull(RS_D_UMEI.Fields("S1020").Value) = True Then
                    D_UMEI.D1020 = Nothing
                Else
                    D_UMEI.D1020 = .Fields("S1020").Value
                End If

                If IsDBNull(RS_D_UMEI.Fields("KNAME").Value) = True Then
                    D_UMEI.KNAME = ""
                Else
                    D_UMEI.KNAME = .Fields("KNAME").Value
                End If
                Dim STR_HENKIN As String = ""
                ' A D1020 of 0 leaves the last column empty. Values strictly between 999000 and
                ' 999999 show KNAME, then M_SSET.D0020 in brackets if M_SSET_GET succeeds for the
                ' offset (999005 looks up 5). Any other value shows KNAME followed by the number
                ' itself, e.g. "name(123)".
                If D_UMEI.D1020 <> 0 Then
                    If D_UMEI.D1020 > 999000 And D_UMEI.D1020 < 999999 Then
                        STR_HENKIN = D_UMEI.KNAME
                        If M_SSET_GET(D_UMEI.D1020 - 999000) = True Then
                            STR_HENKIN = STR_HENKIN & "(" & M_SSET.D0020 & ")"
                        End If
                    Else
                        STR_HENKIN = D_UMEI.KNAME & "(" & D_UMEI.D1020.ToString & ")"
                    End If
                End If
                ' The first column is left blank. D0010 is split by position, so "12345678"
                ' displays as "1234/56/78".
                lvwJISSEKIList.Items.Add(New ListViewItem(New String() {"", Mid(D_UMEI.D0010, 1, 4) & "/" & Mid(D_UMEI.D0010, 5, 2) & "/" & Mid(D_UMEI.D0010, 7, 2), D_UMEI.D0080.ToString, STR_HENKIN}))

                .MoveNext()
            Loop


            ' The record set is closed only after every row has been read.
            .Close()
        End With
    End Sub

    Private Sub btnCANCEL_Click(sender As Object, e As EventArgs) Handles btnCANCEL.Click
        Me.Close()
    End Sub
End Class
