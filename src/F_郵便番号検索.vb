Imports System.IO

''' <summary>
''' Looks up postal codes and addresses in a CSV file. The file is read into memory on the first
''' search and kept for as long as the form lives.
''' </summary>
Public Class F_郵便番号検索
    '郵便番号データ（日本郵便の KEN_ALL.CSV）はプログラムのフォルダーに置く
    Friend ファイル As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "KEN_ALL.CSV")
    ''' <summary>
    ''' Holds one four-element array per postal line: code, prefecture, city and town. It stays
    ''' Nothing until the first load finishes, so later searches skip the file read.
    ''' </summary>
    Dim 全件 As List(Of String())

    Private Sub F_郵便番号検索_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Label2.Text = ""
    End Sub

    '検索
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim 検索語 As String = TextBox1.Text.Trim()
        ' The term was trimmed just above, so input made only of spaces counts as empty here.
        If 検索語 = "" Then
            MessageBox.Show("郵便番号か住所を入力してください。", "郵便番号検索", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        'KEN_ALL.CSV は最初の検索で一度だけ読む（12万行あり時間がかかる）
        If 全件 Is Nothing Then
            If Not File.Exists(ファイル) Then
                MessageBox.Show("郵便番号データ " & ファイル & " がありません。" & vbCrLf & "日本郵便の KEN_ALL.CSV をプログラムのフォルダーに置いてください。", "郵便番号検索", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            Label2.Text = "郵便番号データを読み込み中..."
            ' Update repaints the label at once, because the read loop below blocks the UI thread
            ' until it ends.
            Label2.Update()
            Me.Cursor = Cursors.WaitCursor
            Dim 行 As New List(Of String())
            'Shift-JIS、1行が1郵便番号（2 郵便番号, 6 都道府県, 7 市区町村, 8 町域）
            Dim MyTextFieldParser As New FileIO.TextFieldParser(ファイル, System.Text.Encoding.GetEncoding(932))
            MyTextFieldParser.TextFieldType = FileIO.FieldType.Delimited
            MyTextFieldParser.Delimiters = New String() {","}
            MyTextFieldParser.HasFieldsEnclosedInQuotes = True
            MyTextFieldParser.TrimWhiteSpace = True
            Do Until MyTextFieldParser.EndOfData
                ' The loop reads fields 2, 6, 7 and 8. A CSV line with fewer than nine fields
                ' makes the index on the next line throw.
                Dim f As String() = MyTextFieldParser.ReadFields
                行.Add(New String() {f(2), f(6), f(7), f(8)})
            Loop
            MyTextFieldParser.Close()
            Me.Cursor = Cursors.Default
            全件 = 行
        End If

        '数字だけ（ハイフン可）なら郵便番号の先頭一致、それ以外は住所の部分一致
        Dim 番号 As String = 検索語.Replace("-", "")
        ' Like "*[!0-9]*" is true when any non-digit is present, so the negation is true only for
        ' all-digit text. For example, "100-00" becomes "10000" and searches by code, while "千代田"
        ' searches by address. Input of only hyphens leaves "", which StartsWith matches on every
        ' row.
        Dim 番号検索 As Boolean = Not 番号 Like "*[!0-9]*"

        Dim ds As New DataTable
        ds.Columns.Add(New DataColumn("郵便番号"))
        ds.Columns.Add(New DataColumn("都道府県"))
        ds.Columns.Add(New DataColumn("市区町村"))
        ds.Columns.Add(New DataColumn("町域"))
        For Each r As String() In 全件
            ' The address search joins prefecture, city and town, so a term that spans fields,
            ' such as "東京都千代田区", still matches. It uses the trimmed term with any hyphens kept.
            If If(番号検索, r(0).StartsWith(番号), (r(1) & r(2) & r(3)).Contains(検索語)) Then
                ' The String() array fills the four columns in order.
                ds.Rows.Add(r)
            End If
        Next

        ' Widths are set after binding, because the grid builds its columns from the DataTable
        ' when DataSource is assigned.
        DataGridView1.DataSource = ds
        DataGridView1.Columns(0).Width = 90
        DataGridView1.Columns(1).Width = 90
        DataGridView1.Columns(2).Width = 160
        DataGridView1.Columns(3).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        Label2.Text = ds.Rows.Count & " 件"
    End Sub

    '閉じる
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
