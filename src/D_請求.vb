' Loads the whole 請求 table into an in-memory DataSet shown in the grid, deletes the current row's
' record, and exports the grid to a CSV file on the desktop. The load handler must run first,
' because it fills the table and binds Label2 to the ID column of BindingSource1. Deletion reads
' the record's key from that label. The grid and label both follow the same BindingSource
' position, so the current row decides what is deleted.
Imports System
Imports System.Data
Imports System.Data.Common
Imports System.Data.SQLite
Imports System.IO

Public Class D_請求

    ''' <summary>
    ''' The relative path resolves against the process's working directory, and the connection is
    ''' opened only around each database step.
    ''' </summary>
    Private cn As New SQLiteConnection("Data Source = data.db")
    Private dadp As SQLiteDataAdapter
    ''' <summary>
    ''' This in-memory copy is the grid's data source, so a delete must remove the row both from the
    ''' database and from this table.
    ''' </summary>
    Private 請求set As New DataSet("t_請求")
    Private cmd As SQLiteCommand

    Private Sub D_請求_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' テスト用
        Label2.Hide()
        ' DataGridView1
        DataGridView1.RowTemplate.Height = 30
        cn.Open()
        Me.dadp = New SQLiteDataAdapter("SELECT * FROM 請求", Me.cn)
        ' Fill loads every column in table order into table "t_請求", and that order later drives
        ' the CSV columns.
        Me.dadp.Fill(Me.請求set, "t_請求")
        BindingSource1.DataSource = Me.請求set.Tables("t_請求")
        DataGridView1.DataSource = BindingSource1
        cn.Close()
        ' テスト用
        Label2.DataBindings.Add(New Binding("Text", BindingSource1, "ID"))
    End Sub

    Private Sub 削除ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 削除ToolStripMenuItem.Click
        ' The text "ID" is treated as meaning no record is bound, and an empty grid likewise
        ' leaves nothing to delete.
        If Label2.Text = "ID" OrElse DataGridView1.RowCount = 0 Then
            MessageBox.Show("削除する情報が選択されていません。", "請求情報削除", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        Else
            If MessageBox.Show("請求情報を削除します。", "請求情報削除", MessageBoxButtons.OKCancel, MessageBoxIcon.Information) = DialogResult.OK Then
                cn.Open()
                Dim sql As String
                Try
                    sql = " DELETE FROM 請求 WHERE ID = @ID"
                    cmd = New SQLiteCommand(sql, cn)
                    ' The key is the label's text, so whichever row BindingSource1 is positioned
                    ' on is the one deleted from the database.
                    cmd.Parameters.AddWithValue("@ID", Label2.Text)
                    cmd.ExecuteNonQuery()
                    cn.Close()
                    For Each row As DataGridViewRow In DataGridView1.SelectedRows
                        ' MultiSelect is off, so at most the one deleted row leaves the grid,
                        ' without reloading from the database.
                        'データ側から消す（Mono ではグリッドの行を消してもデータに残る）
                        If Not (row.IsNewRow) Then BindingSource1.RemoveAt(row.Index)
                    Next
                    '選んだ行にデータ側を合わせる（Mono では消した後の位置が一行ずれる）
                    If DataGridView1.CurrentRow IsNot Nothing Then BindingSource1.Position = DataGridView1.CurrentRow.Index
                    MessageBox.Show("請求情報を削除しました。", "請求情報削除", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Catch ex As Exception
                    ' Close is repeated here because the success path closes before updating the
                    ' grid, so an exception at either point still leaves the connection closed.
                    cn.Close()
                    MessageBox.Show("請求情報を消去できませんでした。", "エラーコード：D_請求_削除TSMI-C", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
        End If
    End Sub

    Private Sub CSV出力ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CSV出力ToolStripMenuItem.Click
        If DataGridView1.RowCount = 0 Then
            MessageBox.Show("出力する情報がありません。", "CSVエクスポート", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If MessageBox.Show("表示中の情報をCSV形式で出力します。", "CSV 出力", MessageBoxButtons.OKCancel, MessageBoxIcon.Information) = DialogResult.OK Then

            Try
                ' ユーザーのデスクトップに出力
                Using w As New StreamWriter(System.Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory) & "\【D_請求・領収】.csv", False, System.Text.Encoding.GetEncoding("shift_jis"))
                    ' 行数を取得
                    Dim rows As Integer = DataGridView1.Rows.Count
                    ' データグリッドの「追加行」は出力去れないようにする（ただし、追加行が使われている場合）
                    If DataGridView1.AllowUserToAddRows Then
                        ' For example, 3 data rows plus the add-row give a RowCount of 4, so rows
                        ' becomes 3 and i runs from 0 to 2.
                        rows -= 1
                    End If
                    ' ヘッダーをファイルに書き込む
                    w.WriteLine("id,受注ID,取引先ID,請求書番号,請求日,支払い期限,宛名,敬称,請求金額,ステータス,状況,請求書出力日,納品書出力日,納品日,領収日,領収書出力日")
                    ' The header is fixed, but each row writes every grid column in SELECT *
                    ' order, so the 請求 table must keep exactly these 16 columns in this order.
                    For i As Integer = 0 To rows - 1
                        ' 1行データを取得
                        Dim lst As New List(Of String)
                        For j = 0 To DataGridView1.Columns.Count - 1
                            ' DataGridView1(j, i) takes column j of row i, so fields follow the
                            ' grid's column order. Each value goes through CSV項目 before joining.
                            lst.Add(CSV項目(DataGridView1(j, i).Value))
                        Next
                        Dim line = lst.ToArray
                        ' csvの区切り文字(, comma)で連結
                        Dim csvBuf = String.Join(",", line)
                        ' ファイルへ書き込む
                        w.WriteLine(csvBuf)
                    Next
                End Using
                ' 成功メッセージ
                MessageBox.Show("デスクトップに出力が完了しました。" & vbCrLf & vbCrLf & "ファイルネーム：【D_請求・領収】.csv", "CSV 出力", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Catch ex As Exception
                ' 失敗メッセージ
                MessageBox.Show("CSVファイルの出力に失敗しました。", "CSV 出力", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub
End Class
