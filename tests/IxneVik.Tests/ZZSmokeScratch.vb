Public Class ZZSmokeScratch
    <Fact> Public Sub Smoke()
        IxneVikFixture.Init()
        Dim t As New Timer With {.Interval = 300}
        AddHandler t.Tick, Sub()
                               For Each w As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                   If TypeOf w Is frm91確認 OrElse TypeOf w Is frm92選択 OrElse TypeOf w Is frm01BACKFORM OrElse TypeOf w Is frm03BACKFRM2 Then Console.WriteLine("  dialog " & w.Name & " " & frm91KAKUNIN_MSG1 & frm92KAKUNIN_MSG1) : w.Close()
                               Next
                           End Sub
        t.Start()
        For Each n As String In {"frm70MNT_基本_子機", "frm73MNT_企画", "frm73MNT_企画商品", "frm73MNT_バンドル", "frm73MNT_バンドル商品", "frm74MNT_商品", "frm74MNT_商品_売価変更", "frm74MNT_商品_履歴", "frm81MNT_キー割付", "frm84MNT_店舗", "frm85MNT_患者_移動", "frm18ポイント会員検索", "frm18ポイント会員登録", "frm18ポイント照会", "frm19バーコード設定", "frm90DB切替", "frm95RECOVERY", "frm99SQL実行", "frm98SUBDSP", "frm07OperationManual", "frm07Douga", "frm06VERSIONUP", "frmA5マスタアップロード", "frm09IxneVikDB", "frm82MNT_色割付", "frm87MNT_サブモニター画像", "frmA2システム設定変更"}
            Dim sw = Diagnostics.Stopwatch.StartNew()
            Try
                Dim f As Form = DirectCast(Activator.CreateInstance(GetType(frm00MAIN).Assembly.GetType("IxneVik." & n)), Form)
                AddHandler Application.ThreadException, Sub(s, e) Console.WriteLine("  TE " & n & ": " & e.Exception.ToString().Split(vbLf)(0))
                f.Show()
                Application.DoEvents()
                Console.WriteLine("OK " & n & " " & sw.ElapsedMilliseconds & "ms")
                f.Close()
            Catch ex As Exception
                Console.WriteLine("FAIL " & n & ": " & ex.GetBaseException().ToString().Split(vbLf).Take(3).Aggregate(Function(a, b) a & " | " & b))
            End Try
        Next
        t.Stop()
    End Sub
End Class
