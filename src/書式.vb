'一覧の検索と CSV 出力で使う文字列の書式
Module 書式

    'RowFilter の LIKE に入れる検索語。' は重ね、[ ] * % は [ ] で囲んで文字として探す（例：a'b% → a''b[%]）
    Public Function 検索語(文字 As String) As String
        Dim sb As New System.Text.StringBuilder()
        For Each ch As Char In 文字
            If ch = "["c OrElse ch = "]"c OrElse ch = "*"c OrElse ch = "%"c Then
                sb.Append("[").Append(ch).Append("]")
            ElseIf ch = "'"c Then
                sb.Append("''")
            Else
                sb.Append(ch)
            End If
        Next
        Return sb.ToString()
    End Function

    'CSV の一項目。カンマ・" ・改行を含むときは " で囲み、中の " は重ねる（DBNull は空）
    Public Function CSV項目(値 As Object) As String
        Dim s As String = 値.ToString()
        If s.IndexOfAny({","c, """"c, ControlChars.Cr, ControlChars.Lf}) < 0 Then Return s
        Return """" & s.Replace("""", """""") & """"
    End Function
End Module
