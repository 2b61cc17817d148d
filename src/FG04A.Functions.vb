' Rebuilds a string from space-separated numeric triples (a, b, c). frm doubles a when FG04 finds
' b even, and adds 255 to a first when c/3 equals 33. The token count must be a multiple of three.
Partial Public Class FG04A

Public Shared Function frm(ByVal str As String) As String
    Dim temp As String = String.Empty
    Dim cc As Double = 3.1415

    Dim str_arr() As String = str.Split(" "c)
    Dim i As Integer
    For i = 0 To str_arr.GetUpperBound(0) Step 3

        If CInt(str_arr(i + 2)) / CInt(cc) / Year(Now) * Year(Now) = 11.0 * CInt(cc) * Month(Now) / Month(Now) Then
            temp += ChrW(CInt(str_arr(i) + &HFF) * FG04(CInt(str_arr(i + 1))))
        Else
            temp += Chr(CInt(str_arr(i)) * FG04(CInt(str_arr(i + 1))))
        End If
    Next

    Return temp
End Function

Public Shared Function FG04(ByVal val As Integer) As Integer
    Dim r As Integer = IIf((val / 2) = CInt(val / 2), 2, 1)
    Return r
End Function

End Class
