' スタブ: 入手できない帳票コントロール ライブラリ RprtCtrl の代わり (レイアウト部分)。
'
' .rpr 書式 (このスタブ独自のテキスト形式、UTF-8、1 行に 1 要素、寸法は mm、原点は用紙の左上):
'   # で始まる行はコメント、空行は無視。項目は空白かタブで区切る
'   font  <フォント名>                                   文字のフォント (行末まで。既定は Sans Serif)
'   text  <欄名> <x> <y> <幅> <高さ> [サイズ] [寄せ]        SetText で値を入れる欄
'   cell  <表名> <セル名> <x> <y> <幅> <高さ> [サイズ] [寄せ]  SetTableCellText で値を入れる表のセル
'   label <x> <y> <幅> <高さ> <サイズ> <寄せ> <文字>         固定の文字 (文字は行末まで、空白を含めてよい)
'   line  <x1> <y1> <x2> <y2> [太さ]                       線
'   box   <x> <y> <幅> <高さ> [太さ]                        枠
' サイズはポイント (既定 10、末尾に b で太字: 例 18b)。寄せは L (左)、C (中央)、R (右) で既定は L、
' 後ろに T を付けると枠の上に寄せる (例 LT。付けなければ上下中央)。太さの既定は 0.3 mm。
' 文字は枠の幅で折り返す。同じ欄名を二度書くと同じ値を二か所に描く。
Imports System.Globalization

Namespace G_ERM

    Public Class 帳票要素
        Public 種類 As String
        Public キー As String
        Public X, Y, 幅, 高さ As Single
        Public 文字サイズ As Single = 10
        Public 太字 As Boolean
        Public 寄せ As String = "L"
        Public 太さ As Single = 0.3F
        Public 文字 As String
    End Class

    Public Class 帳票レイアウト
        Public ファイル As String = ""
        Public フォント As String = FontFamily.GenericSansSerif.Name
        Public ReadOnly 要素 As New List(Of 帳票要素)
        Public ReadOnly キー As New HashSet(Of String)

        Public Shared Function 読み込み(path As String) As 帳票レイアウト
            Dim r As New 帳票レイアウト With {.ファイル = path}
            Dim 行番号 As Integer = 0
            For Each 元の行 As String In File.ReadAllLines(path, Text.Encoding.UTF8)
                行番号 += 1
                Dim 行 As String = 元の行.Trim()
                If 行.Length = 0 OrElse 行.StartsWith("#") Then Continue For
                Dim p() As String = 行.Split(New Char() {" "c, ControlChars.Tab}, StringSplitOptions.RemoveEmptyEntries)
                Try
                    Select Case p(0)
                        Case "font"
                            r.フォント = 行.Substring(4).Trim()
                        Case "text"
                            r.追加(New 帳票要素 With {.種類 = "text", .キー = p(1)}, p, 2)
                        Case "cell"
                            r.追加(New 帳票要素 With {.種類 = "cell", .キー = p(1) & "/" & p(2)}, p, 3)
                        Case "label"
                            Dim e As New 帳票要素 With {.種類 = "label"}
                            枠(e, p, 1)
                            サイズ(e, p(5))
                            e.寄せ = p(6)
                            ' 文字は 7 番目の項目から行末まで
                            Dim 残り As String = 行
                            For i As Integer = 0 To 6
                                残り = 残り.Substring(残り.IndexOf(p(i)) + p(i).Length)
                            Next
                            e.文字 = 残り.Trim()
                            r.要素.Add(e)
                        Case "line", "box"
                            Dim e As New 帳票要素 With {.種類 = p(0)}
                            枠(e, p, 1)
                            If p.Length > 5 Then e.太さ = 数(p(5))
                            r.要素.Add(e)
                        Case Else
                            Throw New FormatException("不明な要素 " & p(0))
                    End Select
                Catch ex As Exception When TypeOf ex Is IndexOutOfRangeException OrElse TypeOf ex Is FormatException
                    Throw New FormatException(path & " の " & 行番号 & " 行目が読めません: " & 元の行, ex)
                End Try
            Next
            Return r
        End Function

        Private Sub 追加(e As 帳票要素, p() As String, i As Integer)
            枠(e, p, i)
            If p.Length > i + 4 Then サイズ(e, p(i + 4))
            If p.Length > i + 5 Then e.寄せ = p(i + 5)
            要素.Add(e)
            キー.Add(e.キー)
        End Sub

        Private Shared Sub 枠(e As 帳票要素, p() As String, i As Integer)
            e.X = 数(p(i))
            e.Y = 数(p(i + 1))
            e.幅 = 数(p(i + 2))
            e.高さ = 数(p(i + 3))
        End Sub

        Private Shared Sub サイズ(e As 帳票要素, s As String)
            e.太字 = s.EndsWith("b")
            e.文字サイズ = 数(s.TrimEnd("b"c))
        End Sub

        Private Shared Function 数(s As String) As Single
            Return Single.Parse(s, CultureInfo.InvariantCulture)
        End Function
    End Class

End Namespace
