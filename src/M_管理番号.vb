' Lists the rows of the SQLite table 管理番号 in a grid, with a live filter on 分類名, CSV export to the
' desktop, and add, edit and delete actions. The grid reads through BindingSource1 from the table
' "t_管理番号" in 管理番号set, and a hidden Label2 bound to the current row's ID tells delete and edit
' which record to act on. The add and edit forms disable this window while open, and their
' FormClosed events run f_closed, which re-enables it and reloads the table from the database.
Imports System.Data.SQLite
Imports System.IO
Public Class M_管理番号
    ''' <summary>
    ''' One connection is shared by every handler, and each one opens it just before use and closes
    ''' it afterwards.
    ''' </summary>
    Dim cn As New SQLiteConnection("Data Source = data.db")
    Dim dadp As SQLiteDataAdapter
    Dim 管理番号set As New DataSet("t_管理番号")
    Dim cmd As SQLiteCommand

    Private Sub M_管理番号_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Label2.Hide()
        DataGridView1.RowTemplate.Height = 30

        cn.Open()
        dadp = New SQLiteDataAdapter("SELECT * FROM 管理番号", cn)
        ' Fill puts the whole query result into the DataTable named "t_管理番号", which every later
        ' handler reads through BindingSource1.
        dadp.Fill(管理番号set, "t_管理番号")
        BindingSource1.DataSource = 管理番号set.Tables("t_管理番号")
        DataGridView1.DataSource = BindingSource1
        cn.Close()

        ' Label2 follows BindingSource1's current row, so its text is the selected ID that delete
        ' and edit use.
        Label2.DataBindings.Add(New Binding("Text", BindingSource1, "ID"))
        DataGridView1.Columns(2).Width = 200

    End Sub

    Private Sub 新規登録ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 新規登録ToolStripMenuItem.Click
        Dim 新規登録 As New M_管理番号_新規登録
        ' f_closed is the only handler that turns Enabled back on, so it must be attached before
        ' this window is disabled.
        AddHandler 新規登録.FormClosed, New FormClosedEventHandler(AddressOf f_closed)
        Me.Enabled = False
        新規登録.Show()
    End Sub


    Private Sub f_closed(sender As Object, e As FormClosedEventArgs)
        Me.Enabled = True

        ' The upper bound is read once, so the loop runs once per row that existed at the start,
        ' each time removing whichever row is at the top.
        If DataGridView1.Rows.Count > 0 Then
            For i As Integer = 0 To DataGridView1.Rows.Count - 1
                DataGridView1.Rows.RemoveAt(0)
            Next
        End If

        管理番号set.Clear()
        ' The DataSet was cleared above, so Fill rebuilds the table from scratch and rows are not
        ' appended twice.
        cn.Open()
        dadp = New SQLiteDataAdapter("SELECT * FROM 管理番号", cn)
        dadp.Fill(管理番号set, "t_管理番号")
        BindingSource1.DataSource = 管理番号set.Tables("t_管理番号")
        DataGridView1.DataSource = BindingSource1
        cn.Close()
    End Sub

    '検索
    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        'データベースから取得したデータを代入
        Dim dt As DataTable = DirectCast(BindingSource1.DataSource, DataTable)
        ' BindingSource1 lists this same DefaultView, so the filter set here changes what the grid
        ' shows.
        Dim view As DataView = dt.DefaultView

        ' The old filter is dropped first, and the Like pattern then keeps rows whose 分類名 contains
        ' the typed text anywhere; empty text matches every row.
        view.RowFilter = ""

        '特殊文字をエスケープ（検索語：' は重ね、[ ] * % は [ ] で囲む。例 "50%" → "50[%]"）

        view.RowFilter = String.Format("分類名 Like'%{0}%'", 検索語(TextBox1.Text))
    End Sub

    ''' <summary>
    ''' Writes the grid's rows to a Shift_JIS file on the desktop, replacing any file that is
    ''' already there.
    ''' </summary>
    Private Sub CSV出力ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CSV出力ToolStripMenuItem.Click

        If DataGridView1.RowCount = 0 Then
            MessageBox.Show("出力する情報がありません。", "CSVエクスポート", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        If MessageBox.Show("表示中の情報をCSV形式で出力します。", "CSV 出力", MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation) = DialogResult.OK Then

            ' デスクトップのファイル名
            Dim fileName As String = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory) + "\【M_管理番号】.csv"

            Try

                Using writer As StreamWriter = New IO.StreamWriter(fileName, False,
                                                                   System.Text.Encoding.GetEncoding("shift_jis"))

                    ' 行数の取得
                    Dim rowCount As Integer = DataGridView1.Rows.Count

                    ' 新規入力行を除外
                    If DataGridView1.AllowUserToAddRows = True Then

                        ' The empty entry row is counted in Rows.Count; for example, 5 data rows
                        ' plus the entry row give 6, and 5 rows are written.
                        rowCount = rowCount - 1

                    End If

                    ' The header names three columns, while each data line holds one value for
                    ' every grid column.
                    writer.WriteLine("id,管理ID,分類名")

                    '書き込みを繰り返し
                    ' i行目
                    For i As Integer = 0 To (rowCount - 1)

                        'i行目の各列の値を入れる
                        Dim list As New List(Of String)

                        'i行、j列の値をlistへ追加
                        For j As Integer = 0 To (DataGridView1.Columns.Count - 1)

                            list.Add(CSV項目(DataGridView1(j, i).Value))

                        Next

                        'listを配列にしてlineに入れる
                        Dim line() As String = list.ToArray

                        'strにlineをコンマ区切りで入れる
                        Dim str As String = String.Join(",", line)

                        'strを書き込む
                        writer.WriteLine(str)

                    Next

                End Using

                MessageBox.Show("デスクトップに出力が完了しました。" & vbCrLf & vbCrLf &
                                          "ファイルネーム：【M_管理番号】.csv",
                                          "CSV 出力", MessageBoxButtons.OK, MessageBoxIcon.Information)

            Catch ex As Exception

                MessageBox.Show("CSVファイルの出力に失敗しました。", "CSV 出力", MessageBoxButtons.OK, MessageBoxIcon.Error)

            End Try

        End If

    End Sub

    Private Sub 削除ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 削除ToolStripMenuItem.Click

        ' Text still equal to the literal "ID" is taken to mean that no row is selected.
        If Label2.Text = "ID" OrElse DataGridView1.RowCount = 0 Then
            MessageBox.Show("削除する情報が選択されていません。", "管理番号情報削除", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        If MessageBox.Show("管理番号情報を削除します。", "管理番号情報削除", MessageBoxButtons.OKCancel, MessageBoxIcon.Information) = DialogResult.OK Then

            cn.Open()

            Try

                Dim sql As String = " DELETE FROM 管理番号 WHERE ID = @ID"
                cmd = New SQLiteCommand(sql, cn)
                ' The ID comes from Label2, so the row that is deleted is the current row of
                ' BindingSource1.
                cmd.Parameters.AddWithValue("@ID", Label2.Text)
                cmd.ExecuteNonQuery()

                cn.Close()

                ' The database row is already gone, so the selected rows are removed from
                ' BindingSource1 as well and the grid matches without a reload.
                For Each oRow As DataGridViewRow In DataGridView1.SelectedRows()
                    'データ側から消す（Mono ではグリッドの行を消してもデータに残る）
                    If Not oRow.IsNewRow Then _
                            BindingSource1.RemoveAt(oRow.Index)
                Next
                '選んだ行にデータ側を合わせる（Mono では消した後の位置が一行ずれる）
                If DataGridView1.CurrentRow IsNot Nothing Then BindingSource1.Position = DataGridView1.CurrentRow.Index

                MessageBox.Show("管理番号情報を削除しました。", "管理番号情報削除", MessageBoxButtons.OK, MessageBoxIcon.Information)

            Catch ex As Exception

                ' The connection is closed here too, so a failed delete does not leave it open for
                ' the next handler.
                cn.Close()
                MessageBox.Show("管理番号情報を消去できませんでした。", "エラーコード：M_管理番号_削除TSMI-C", MessageBoxButtons.OK, MessageBoxIcon.Error)

            End Try

        End If

    End Sub

    Private Sub 編集ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 編集ToolStripMenuItem.Click
        If Label2.Text = "ID" OrElse DataGridView1.RowCount = 0 Then
            MessageBox.Show("編集する情報が選択されていません。", "管理番号情報削除", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        Else
            ' The edit form's text boxes are bound to BindingSource1's current row, so they show
            ' its 管理ID and 分類名, and f_closed reloads the table when that form closes.
            Dim 編集 As New M_管理番号_編集
            AddHandler 編集.FormClosed, New FormClosedEventHandler(AddressOf f_closed)
            編集.Label6.Text = Label2.Text
            編集.TextBox1.DataBindings.Add(New Binding("Text", BindingSource1, "管理ID"))
            編集.TextBox5.DataBindings.Add(New Binding("Text", BindingSource1, "分類名"))
            Me.Enabled = False
            編集.Show()
        End If
    End Sub
End Class
