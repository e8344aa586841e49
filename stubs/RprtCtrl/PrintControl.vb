' スタブ: 入手できない帳票コントロール ライブラリ RprtCtrl の代わり。
' 呼び出し側が使うメンバーだけを持つ。OpenFile で .rpr 書式 (帳票レイアウト.vb に説明) を読み、
' SetText / SetTableCellText で値を入れ、PrintPage で用紙に描く。
Imports RprtCtrl.G_ERM

Public Class PrintControl
    Inherits Control

    Private レイアウト As New 帳票レイアウト
    ' 欄名 (表のセルは "表名/セル名") → 印刷する文字
    Private ReadOnly 値 As New Dictionary(Of String, String)

    ' レイアウトを読み込む (相対パスは作業フォルダーから)。前の値は消える
    Public Sub OpenFile(path As String)
        レイアウト = 帳票レイアウト.読み込み(path)
        値.Clear()
    End Sub

    Public Sub SetText(name As String, value As Object)
        値(欄(name, Nothing)) = 文字(value)
    End Sub

    Public Sub SetTableCellText(table As String, cell As String, value As Object)
        値(欄(table, cell)) = 文字(value)
    End Sub

    ' レイアウトと値を描く。A4 (寸法は mm) の用紙を 200 dpi の画像に描いてから Graphics に貼る
    ' (Mono の libgdiplus は印刷の Graphics に枠つきの文字を描かず、PageUnit の mm も文字には効かないため)
    Public Sub PrintPage(g As Graphics)
        Const dpi As Single = 200
        Dim 倍率 As Single = dpi / 25.4F
        Using 画像 As New Bitmap(CInt(210 * 倍率), CInt(297 * 倍率)),
              h As Graphics = Graphics.FromImage(画像)
            h.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
            h.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias
            For Each 要素 As 帳票要素 In レイアウト.要素
                Dim 枠 As New RectangleF(要素.X * 倍率, 要素.Y * 倍率, 要素.幅 * 倍率, 要素.高さ * 倍率)
                Select Case 要素.種類
                    Case "line"
                        Using p As New Pen(Color.Black, 要素.太さ * 倍率)
                            h.DrawLine(p, 枠.X, 枠.Y, 枠.Width, 枠.Height) '線は x1 y1 x2 y2
                        End Using
                    Case "box"
                        Using p As New Pen(Color.Black, 要素.太さ * 倍率)
                            h.DrawRectangle(p, 枠.X, 枠.Y, 枠.Width, 枠.Height)
                        End Using
                    Case "label"
                        文字を描く(h, 要素, 要素.文字, 枠, dpi)
                    Case Else
                        Dim s As String = Nothing
                        If 値.TryGetValue(要素.キー, s) Then 文字を描く(h, 要素, s, 枠, dpi)
                End Select
            Next
            ' 印刷の Graphics の単位は 1/100 インチ (Display)
            g.DrawImage(画像, New RectangleF(0, 0, 210 / 0.254F, 297 / 0.254F))
        End Using
    End Sub

    Private Sub 文字を描く(g As Graphics, 要素 As 帳票要素, s As String, 枠 As RectangleF, dpi As Single)
        Using f As New Font(レイアウト.フォント, 要素.文字サイズ * dpi / 72, If(要素.太字, FontStyle.Bold, FontStyle.Regular), GraphicsUnit.Pixel),
              sf As New StringFormat()
            sf.Alignment = If(要素.寄せ.StartsWith("R"), StringAlignment.Far, If(要素.寄せ.StartsWith("C"), StringAlignment.Center, StringAlignment.Near))
            sf.LineAlignment = If(要素.寄せ.EndsWith("T"), StringAlignment.Near, StringAlignment.Center)
            sf.Trimming = StringTrimming.Character
            g.DrawString(s, f, Brushes.Black, 枠, sf)
        End Using
    End Sub

    ' レイアウトに無い欄は例外にする (テンプレートの誤りを隠さない)
    Private Function 欄(名前 As String, セル As String) As String
        Dim キー As String = If(セル Is Nothing, 名前, 名前 & "/" & セル)
        If Not レイアウト.キー.Contains(キー) Then
            Throw New ArgumentException("帳票 " & レイアウト.ファイル & " に欄 " & キー & " がありません。")
        End If
        Return キー
    End Function

    ' DBNull / Nothing は空文字、それ以外は文字列の形
    Private Shared Function 文字(value As Object) As String
        If value Is Nothing OrElse TypeOf value Is DBNull Then Return ""
        Return Convert.ToString(value)
    End Function
End Class
