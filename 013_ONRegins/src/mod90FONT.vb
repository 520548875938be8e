' Shared drawing resources: pens and fixed-size gothic fonts created once as module fields, plus
' function F, which builds a Font from a point size and a short face code.
Option Strict Off
Option Explicit On
Module mod90FONT
	
	'**** フォント指定文字
    Public P1B As New Pen(Color.Black, 1)
	Public P1G As New Pen(Color.Gray, 1)
    Public P1D As New Pen(Color.Black, 1)
	'----- フォント指定

    Public f16 As New Font("ＭＳ ゴシック", 16)
    Public f12 As New Font("ＭＳ ゴシック", 12)
    Public f11 As New Font("ＭＳ ゴシック", 11)
    Public f10 As New Font("ＭＳ ゴシック", 10)
    Public f9 As New Font("ＭＳ ゴシック", 9)
    Public f8 As New Font("ＭＳ ゴシック", 8)
	Public f7 As New Font("ＭＳ ゴシック", 7)
	Public f6 As New Font("ＭＳ ゴシック", 6)

	
    Public Function F(ByVal intPOINT As Integer, Optional ByVal strFONT As String = "", Optional ByVal stBOLD As String = "") As Font
		Dim unFONT As String
		
		' Any code other than "PM", "M", "P" or "C", including the default empty string, falls
		' back to the gothic face.
		Select Case strFONT
			Case "PM"
                unFONT = "ＭＳ Ｐ明朝"
			Case "M"
				unFONT = "ＭＳ 明朝"
			Case "P"
                unFONT = "ＭＳ Ｐゴシック"
			Case "C"
				unFONT = "Control"
			Case Else
				unFONT = "ＭＳ ゴシック"
		End Select
		stBOLD = "B"
		
		Select Case stBOLD
			Case "B"
                ' Each call creates a new Font object, which the caller then holds.
                F = New Font(unFONT, intPOINT, FontStyle.Bold)
            Case Else
				If M_SYSF_TB(72).PARA3 = "1" Then
                    F = New Font(unFONT, intPOINT, FontStyle.Bold)
                Else
                    F = New Font(unFONT, intPOINT, FontStyle.Regular)
                End If
        End Select
		
	End Function
End Module
