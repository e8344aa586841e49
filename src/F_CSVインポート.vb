' Imports auction CSV files into a SQLite database. Loading the form fills a client table that is
' bound both to the combo box and to hidden labels carrying that client's rates and fees. Button2
' picks a file and enables Button1. Button1 reads every CSV row, then for each row computes tax
' and commissions and inserts into 受注, 受注明細 and 請求. It then shows the parsed rows in the grid. The
' labels only carry values after Load has bound them, so Button1 depends on Load having run and on
' a client being selected.
Imports System.Data.SQLite
Imports System.Globalization
Imports System.IO
Imports Microsoft.Win32

Public Class F_CSVインポート
    'DB接続先選択
    Dim cn As SQLiteConnection = New SQLiteConnection("Data Source = data.db")
    Dim dadp As SQLiteDataAdapter
    ''' <summary>
    ''' Filled once at Load; BindingSource1 over this table keeps the combo box and the hidden
    ''' labels on the same current client.
    ''' </summary>
    Dim 受注元set As New DataSet("t_受注元")
    ''' <summary>
    ''' Replaced with a new command for each INSERT, so no parameters carry over between statements.
    ''' </summary>
    Dim cmd As SQLiteCommand

    Private Sub F_CSVインポート_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F12 Then
            Me.Close()
        End If
    End Sub

    '初期化
    Private Sub F_CSVインポート_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Label1.Text = ""
        Label2.Hide()
        Label3.Hide()
        Label4.Hide()
        Label5.Hide()
        Label6.Hide()
        Button1.Enabled = False
        ToolStripStatusLabel1.Text = "CSVファイルを選択してください。"

        'DB設定
        cn.Open()
        ' Sorting by 受注元 orders the combo box list by client name.
        dadp = New SQLiteDataAdapter("SELECT * FROM 受注元 ORDER BY 受注元 ASC", cn)
        dadp.Fill(受注元set, "t_受注元")
        BindingSource1.DataSource = 受注元set.Tables("t_受注元")
        cn.Close()

        'コンボボックス設定
        ComboBox1.DataSource = BindingSource1
        ' The combo shows the name, while its selection moves BindingSource1's position, which the
        ' label bindings below follow.
        ComboBox1.DisplayMember = "受注元"

        '受注元ID設定
        Label4.DataBindings.Add(New Binding("Text", BindingSource1, "ID"))

        'パラメーター 各率と手数料
        Label5.DataBindings.Add(New Binding("Text", BindingSource1, "仲介金率"))
        ' These hidden labels are the only source Button1 reads the selected client's rates and
        ' fees from; the rate texts may end in '%'.
        Label6.DataBindings.Add(New Binding("Text", BindingSource1, "仲介手数料"))
        Label2.DataBindings.Add(New Binding("Text", BindingSource1, "委託金率"))
        Label3.DataBindings.Add(New Binding("Text", BindingSource1, "委託手数料"))
    End Sub

    Private Sub DataGridView1_CellPainting(sender As Object, e As DataGridViewCellPaintingEventArgs) Handles DataGridView1.CellPainting
        ' Only row-header cells of data rows are custom-drawn, so column headers and the top-left
        ' corner keep default painting.
        If e.ColumnIndex < 0 And 0 <= e.RowIndex Then
            e.Paint(e.ClipBounds, DataGridViewPaintParts.All)    ' セルを描画する
            Dim index As Rectangle = e.CellBounds   ' セル位置・サイズ
            index.Inflate(-2, -2)                   ' 若干小さくする
            ' Draws a 1-based row number, right-aligned inside the slightly shrunk header cell.
            TextRenderer.DrawText(e.Graphics, (e.RowIndex + 1).ToString(), e.CellStyle.Font, index, e.CellStyle.ForeColor, TextFormatFlags.Right Or TextFormatFlags.VerticalCenter)
            e.Handled = True
        End If
    End Sub

    '[オークション] CSVファイルをDBにインポート
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim filename As String
        Dim fpath As String

        filename = Path.GetFileName(OpenFileDialog1.FileName)

        ' Empty combo text means no client is registered or selected, so no rate labels can be
        ' read.
        If ComboBox1.Text = "" Then
            MessageBox.Show("受注元を登録・選択してください。", "[オークション] 販売登録", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If MessageBox.Show(filename & " をインポートします。", "[オークション] 販売登録", MessageBoxButtons.OKCancel, MessageBoxIcon.Warning) = DialogResult.Cancel Then
            Exit Sub
        End If

        Label1.Text = "処理中..."
        Button1.Enabled = False

        ' All rows are read before any database write, so a malformed line aborts the import
        ' before anything is inserted.
        Dim dataArray As New ArrayList()
        'オークションCSVファイルのオープン指定
        fpath = OpenFileDialog1.FileName
        'ファイルのオープン
        Dim MyTextFieldParser As New FileIO.TextFieldParser(fpath, System.Text.Encoding.GetEncoding(932))
        'フィールドは区切り文字で
        MyTextFieldParser.TextFieldType = FileIO.FieldType.Delimited
        '区切り文字の指定
        MyTextFieldParser.Delimiters = New String() {","}
        ' Quoted fields may contain commas without being split.
        MyTextFieldParser.HasFieldsEnclosedInQuotes = True   '引用符使用
        MyTextFieldParser.TrimWhiteSpace = True   '各フィールドの先頭にある空白や文字が取り除かれる

        Try
            Do Until MyTextFieldParser.EndOfData
                Dim currentFields As String() = MyTextFieldParser.ReadFields
                dataArray.Add(currentFields)
            Loop
        Catch ex As FileIO.MalformedLineException
            '読めない行があれば何も取り込まずに戻す
            MessageBox.Show("CSVファイルを読み込めませんでした。" & vbCrLf & ex.Message, "[オークション] CSVファイルのインポート", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Label1.Text = ""
            Button1.Enabled = True
            Exit Sub
        Finally
            ' Runs even on the Exit Sub in the Catch, so the file is always released.
            MyTextFieldParser.Close()
        End Try

        'データセット作成
        Dim ds As New DataTable
        Dim i As Integer

        ' The grid table types count and amount as Integer, so the CInt conversions below must
        ' succeed.
        ds.Columns.Add(New DataColumn("オークションID"))
        ds.Columns.Add(New DataColumn("タイトル"))
        ds.Columns.Add(New DataColumn("落札者"))
        ds.Columns.Add(New DataColumn("落札数", GetType(Integer)))
        ds.Columns.Add(New DataColumn("落札金額", GetType(Integer)))
        ds.Columns.Add(New DataColumn("終了日時"))

        '全てのデータを走査
        For Each currentRow As String() In dataArray
            '全てのフィールドを走査 テーブルに追加
            cn.Open()
            ' A failure anywhere in a row lands in the Catch. The grid row keeps only the fields
            ' set before the failure, and any INSERTs already executed for that row stay in the
            ' database. A row with fewer than 30 fields or non-numeric count or amount ends this
            ' way.
            Try
                ds.Rows.Add()
                ' i is the zero-based index of the row just added; it drives the progress text and
                ' the final count.
                i = ds.Rows.Count - 1
                ds.Rows(i).Item(0) = currentRow(0)  'DB:オークションID = 1行目(0)
                ds.Rows(i).Item(1) = currentRow(2)  'DB:タイトル = 1行目(2)
                ds.Rows(i).Item(2) = currentRow(10)  'DB:落札者 = 1行目(10)
                ds.Rows(i).Item(3) = CInt(currentRow(5))  'DB:落札数 = 1行目(5)
                ds.Rows(i).Item(4) = CInt(currentRow(29))  'DB:落札金額 = 1行目(29)
                ds.Rows(i).Item(5) = currentRow(4)  'DB:終了時間 = 1行目(4)

                '消費税額と税抜金額を計算
                Dim tax As Integer = CInt(CDbl(currentRow(29)) / 13.5)
                Dim notax As Integer = Integer.Parse(CDbl(currentRow(29)) - tax)
                'テーブルに追加するデータを定義・計算
                Dim 受注日 As Date              '受注日
                Dim 合計仲介金 As Integer       '合計仲介金
                Dim 合計委託金 As Integer       '合計委託金
                Dim 支払い期限 As Date          '請求書の支払い期限
                Dim sql As String               'executeNonQueryを使用してINSERTするコマンドを格納する変数
                Dim 仲介手数料 As Integer       '仲介手数料
                Dim 仲介金率 As Double          '仲介金率
                Dim 委託手数料 As Integer       '委託手数料
                Dim 委託金率 As Double          '委託金率
                ' Below, rates are the label text with '%' stripped, divided by 100, and fees are
                ' whole numbers. With notax 1000, 仲介 rate 10% and fee 100: 0.1·1000·1.08 + 100 =
                ' 208. The 委託 total uses what remains after the 仲介 share: with rate 5% and fee 50,
                ' 0.05·(1000 − 100)·1.08 + 50 = 98.6, which CInt rounds to 99.
                Dim pdline As Integer           '支払い期限までの日数

                '数値データ取得処理
                仲介手数料 = CInt(Label6.Text)
                仲介金率 = Double.Parse(CDbl(Label5.Text.Trim("%")) / 100)
                委託手数料 = CInt(Label3.Text)
                委託金率 = Double.Parse(CDbl(Label2.Text.Trim("%")) / 100)

                合計仲介金 = CInt(仲介金率 * notax * 1.08 + 仲介手数料)
                合計委託金 = CInt(委託金率 * (notax - 仲介金率 * notax) * 1.08 + 委託手数料)

                '受注日の設定

                Dim cultClm As CultureInfo = New CultureInfo("ja-JP")
                受注日 = CDate(DateTime.Parse(currentRow(4), cultClm, System.Globalization.DateTimeStyles.AssumeLocal).ToString("yyyy/MM/dd"))

                '受注テーブルの追加クエリ
                sql = "INSERT INTO 受注('受注ID','受注元ID','取引先','受注日','納品日','合計金額','合計消費税','合計仲介金','ステータス','見積flg') VALUES(@id,@clientId,@partner,@orderDate,'0',@total,@tax,@commission,@status,'1')"
                ' 受注日 comes from the end time parsed as ja-JP, formatted as yyyy/MM/dd and
                ' converted back, dropping the time of day. The 受注 row stores the pre-tax total,
                ' with 納品日 fixed to '0' and 見積flg to '1'.
                cmd = New SQLiteCommand(sql, cn)
                cmd.Parameters.AddWithValue("@id", currentRow(0))
                cmd.Parameters.AddWithValue("@clientId", Label4.Text)
                cmd.Parameters.AddWithValue("@partner", currentRow(10))
                ' CStr formats the date with the current culture, so the stored text follows the
                ' machine's settings.
                cmd.Parameters.AddWithValue("@orderDate", CStr(受注日))
                cmd.Parameters.AddWithValue("@total", CStr(notax))
                cmd.Parameters.AddWithValue("@tax", CStr(tax))
                cmd.Parameters.AddWithValue("@commission", CStr(合計仲介金))
                cmd.Parameters.AddWithValue("@status", ComboBox1.Text)
                cmd.ExecuteNonQuery()

                '受注明細テーブルの追加クエリ
                sql = "INSERT INTO 受注明細('受注ID','品目','数量','単価','小計金額','消費税額','仲介金','委託金','見積flg') VALUES(@id,@item,@qty,@unitPrice,@subtotal,@tax,@commission,@consignment,'1')"
                ' The detail row reuses the auction ID as 受注ID, linking it to the 受注 row just
                ' inserted.
                cmd = New SQLiteCommand(sql, cn)
                cmd.Parameters.AddWithValue("@id", currentRow(0))
                cmd.Parameters.AddWithValue("@item", currentRow(2))
                cmd.Parameters.AddWithValue("@qty", currentRow(5))
                ' Unit price is the pre-tax total over the quantity as a Double, e.g. 1000 / 2 =
                ' 500; uneven splits keep their fraction in the string.
                cmd.Parameters.AddWithValue("@unitPrice", CStr(notax / CDbl(currentRow(5))))
                cmd.Parameters.AddWithValue("@subtotal", CStr(notax))
                cmd.Parameters.AddWithValue("@tax", CStr(tax))
                cmd.Parameters.AddWithValue("@commission", CStr(合計仲介金))
                cmd.Parameters.AddWithValue("@consignment", CStr(合計委託金))
                cmd.ExecuteNonQuery()

                'SettlementDueDate = 支払い期限
                ' The number of days until payment is due comes from the registry, with 30 when
                ' the value is missing. When the key itself is absent, GetValue returns Nothing,
                ' which also gives 30.
                pdline = CInt(If(Registry.GetValue("HKEY_CURRENT_USER\Software\dsm",
"pdline", 30), 30))
                支払い期限 = 受注日.AddDays(pdline)

                '請求テーブルの追加クエリ
                sql = "INSERT INTO 請求('受注ID','請求書番号','請求日','支払い期限','宛名','請求金額','ステータス','状況') VALUES(@id,@invoiceNo,@invoiceDate,@dueDate,@addressee,@amount,@status,'未収')"
                ' The invoice uses the auction ID as both 受注ID and invoice number, and bills the
                ' raw tax-inclusive amount from field 29 rather than notax.
                cmd = New SQLiteCommand(sql, cn)
                cmd.Parameters.AddWithValue("@id", currentRow(0))
                cmd.Parameters.AddWithValue("@invoiceNo", currentRow(0))
                cmd.Parameters.AddWithValue("@invoiceDate", CStr(受注日))
                cmd.Parameters.AddWithValue("@dueDate", CStr(支払い期限))
                cmd.Parameters.AddWithValue("@addressee", currentRow(10))
                cmd.Parameters.AddWithValue("@amount", currentRow(29))
                cmd.Parameters.AddWithValue("@status", ComboBox1.Text)
                cmd.ExecuteNonQuery()

                'プログレスバー表示
                ProgressBar1.Maximum = i
                ProgressBar1.Value = i
                Label1.Text = i.ToString() + " 件目のデータを処理中..."
                '画面を更新
                Label1.Update()
            Catch ex As Exception
                'エラー時の処理
                Label1.Text = i.ToString() + " 件目のデータを処理中..."
            End Try
            ' Runs after the Catch as well, so the connection is closed after every row whether or
            ' not it succeeded.
            cn.Close()
        Next
        ' The final count i + 1 equals the rows in the grid table, including rows whose inserts
        ' failed.
        MessageBox.Show("処理が完了しました。", "[オークション] CSVファイルのインポート", MessageBoxButtons.OK, MessageBoxIcon.Information)
        'データの件数
        Label1.Text = "元のデータ " & (i + 1) & " 件"
        'データグリッドビューにテーブルを表示
        DataGridView1.DataSource = ds
    End Sub

    '[オークション] インポートするCSVファイルを開く
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Each click resets the dialog; Button1 later reads OpenFileDialog1.FileName, so the file
        ' chosen here is the one imported.
        With OpenFileDialog1
            '初期表示するファイル名
            .FileName = ".csv"
            '初期表示するディレクトリ
            .InitialDirectory = ""
            'ファイルの種類のフィルタ
            .Filter = "CSVファイル(*.csv)|*.csv"
            'ダイアログのタイトル
            .Title = "インポートする [オークション] のCSVファイルを選択してください "
            '最後に開いていたフォルダを記憶
            .RestoreDirectory = True

            'ファイルが存在しないときは警告文を表示
            .CheckFileExists = True
            'パスが存在しないときは警告文を表示
            .CheckPathExists = True

            'ファイルの選択 選択した場合のメッセージ補足と変数への取込み処理
            If .ShowDialog() = DialogResult.OK Then
                MessageBox.Show(OpenFileDialog1.FileName, "CSVファイルが選択されました。", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Dim filename As String
                filename = Path.GetFileName(OpenFileDialog1.FileName)
                ToolStripStatusLabel1.Text = filename
                ' Only a confirmed selection enables Button1; cancelling disables it again, even
                ' if a file was picked before.
                Button1.Enabled = True
            Else
                '選択をキャンセルした場合の処理
                Button1.Enabled = False
                ToolStripStatusLabel1.Text = "CSVファイルを選択してください。"
            End If
        End With
    End Sub
End Class
