'========================================================================================================
'　機能：NSIPS連携のファイル処理（読込・書込・削除）
'　戻値：0:正常　-1:異常
'========================================================================================================
Public Class clsSUBJOB

    'ファイルの内容を全て読み込む（NSIPSファイルはShift-JIS）
    Public Function FileRead(ByVal strPATH As String, ByRef strTEXT As String) As Integer
        Try
            strTEXT = System.IO.File.ReadAllText(strPATH, System.Text.Encoding.GetEncoding("shift_jis"))
            Return 0
        Catch ex As Exception
            Call TraceOut("clsSUBJOB.FileRead:★例外エラー " & strPATH & " " & ex.Message, 8)
            strTEXT = ""
            Return -1
        End Try
    End Function

    'ファイルを書き込む（上書き）
    Public Function sFileWrt(ByVal strPATH As String, ByVal strTEXT As String) As Integer
        Try
            System.IO.File.WriteAllText(strPATH, strTEXT, System.Text.Encoding.GetEncoding("shift_jis"))
            Return 0
        Catch ex As Exception
            Call TraceOut("clsSUBJOB.sFileWrt:★例外エラー " & strPATH & " " & ex.Message, 8)
            Return -1
        End Try
    End Function

    'ファイルを削除する（無ければ何もしない）
    Public Function sFileDel(ByVal strPATH As String) As Integer
        Try
            If System.IO.File.Exists(strPATH) Then
                System.IO.File.Delete(strPATH)
            End If
            Return 0
        Catch ex As Exception
            Call TraceOut("clsSUBJOB.sFileDel:★例外エラー " & strPATH & " " & ex.Message, 8)
            Return -1
        End Try
    End Function

End Class
