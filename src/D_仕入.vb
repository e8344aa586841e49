' Loads the 仕入 table from the SQLite file into a grid, deletes the current record on request and
' exports the shown rows to a CSV file on the desktop. On load, a data adapter fills a DataSet,
' and BindingSource1 binds it to both the grid and a hidden label, so the label carries the
' current row's ID. Delete uses that ID in the database command and then removes the selected rows
' through the binding source. Export reads cell values straight from the grid. The shared
' connection is opened and closed around each database step.
Imports System.Data.SQLite
Imports System.IO
Imports System.Text

Public Class D_仕入

    ''' <summary>
    ''' The relative Data Source resolves data.db against the working directory, and this one
    ''' connection is shared by load and delete.
    ''' </summary>
    Dim cn As New SQLiteConnection("Data Source = data.db")

    Dim dadp As SQLiteDataAdapter
    Dim 仕入set As New System.Data.DataSet("t_仕入")
    Dim cmd As SQLiteCommand

    Private Sub D_仕入_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.Label2.Hide()

        Me.DataGridView1.RowTemplate.Height = 30

        cn.Open()

        '仕入情報を仕入テーブルから呼び出し
        dadp = New SQLite.SQLiteDataAdapter("SELECT * FROM 仕入", cn)
        ' Fill loads the whole 仕入 table into the DataSet table "t_仕入", which the grid and the
        ' label both reach through BindingSource1.
        dadp.Fill(仕入set, "t_仕入")
        Me.BindingSource1.DataSource = 仕入set.Tables("t_仕入")

        Me.DataGridView1.DataSource = Me.BindingSource1

        cn.Close()

        ' Label2 is hidden but bound to the ID column, so its Text follows BindingSource1's
        ' current row and supplies the key that delete uses.
        Me.Label2.DataBindings.Add(New Binding("Text", BindingSource1, "ID"))

    End Sub
    Private Sub 削除ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 削除ToolStripMenuItem.Click
        ' A label still reading "ID" counts as no selection, and so does an empty grid.
        If Me.Label2.Text = "ID" OrElse Me.DataGridView1.RowCount = 0 Then
            MessageBox.Show("削除する情報が選択されていません。", "仕入情報削除", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            If MessageBox.Show("仕入情報を削除します。", "仕入情報削除", MessageBoxButtons.OKCancel, MessageBoxIcon.Information) = DialogResult.OK Then
                cn.Open()
                Try
                    Dim sql As String = " DELETE FROM 仕入 WHERE ID = @ID"
                    cmd = New SQLiteCommand(sql, cn)
                    ' The ID comes from the bound label, which follows the binding source's
                    ' current row, not from the grid's selected rows.
                    cmd.Parameters.AddWithValue("@ID", Me.Label2.Text)
                    cmd.ExecuteNonQuery()
                    cn.Close()

                    'DataGridView上の選択行を削除
                    For Each row As DataGridViewRow In DataGridView1.SelectedRows
                        ' The placeholder row for adding new entries has no data item behind it,
                        ' so it is skipped.
                        If Not row.IsNewRow Then
                            'データ側から消す（Mono ではグリッドの行を消してもデータに残る）
                            BindingSource1.RemoveAt(row.Index)
                        End If
                    Next
                    '選んだ行にデータ側を合わせる（Mono では消した後の位置が一行ずれる）
                    If DataGridView1.CurrentRow IsNot Nothing Then BindingSource1.Position = DataGridView1.CurrentRow.Index

                    MessageBox.Show("仕入情報を削除しました。", "仕入情報削除", MessageBoxButtons.OK, MessageBoxIcon.Information)

                Catch ex As Exception
                    ' The connection is closed here as well, because an exception skips the Close
                    ' inside the Try.
                    cn.Close()
                    MessageBox.Show("仕入情報を消去できませんでした。", "エラーコード：D_仕入_削除TSMI-C", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
        End If
    End Sub
    Private Sub CSV出力ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CSV出力ToolStripMenuItem.Click
        If Me.DataGridView1.RowCount = 0 Then
            MessageBox.Show("出力する情報がありません。", "CSVエクスポート",
                            MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        If MessageBox.Show("表示中の情報をCSV形式で出力します。", "CSV 出力",
                    MessageBoxButtons.OKCancel, MessageBoxIcon.Information) = DialogResult.OK Then
            Try
                ' Passing False overwrites any earlier file of the same name, and the text is
                ' written as Shift_JIS.
                Using sw As StreamWriter = New StreamWriter(Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory) & "\" & "【D_仕入】.csv", False, Encoding.GetEncoding("shift_jis"))

                    '行の数を調べる
                    Dim rowCount As Integer = Me.DataGridView1.Rows.Count

                    ' For example, 5 data rows plus the add-row placeholder give Rows.Count 6, so
                    ' rowCount becomes 5 and rows 0 to 4 are written.
                    If Me.DataGridView1.AllowUserToAddRows Then
                        rowCount -= 1
                    End If

                    ' The header is fixed text, while each data line has one field per grid column
                    ' in column index order.
                    sw.WriteLine("id,品目ID,仕入日,仕入値,数量,残数,仕入先,破棄")

                    '本体を出力
                    For r As Integer = 0 To rowCount - 1

                        '行{r}の各列を文字リストにする
                        Dim columnStrList As New List(Of String)
                        For c As Integer = 0 To DataGridView1.Columns.Count - 1
                            ' Each cell value passes through CSV項目 before the fields are joined
                            ' with commas.
                            columnStrList.Add(CSV項目(DataGridView1(c, r).Value))
                        Next

                        'リストを","で区切って出力
                        Dim columnStrArray As String() = columnStrList.ToArray()
                        Dim columnStr As String = String.Join(",", columnStrArray)
                        sw.WriteLine(columnStr)
                    Next
                End Using

                MessageBox.Show("デスクトップに出力が完了しました。" & vbCrLf & vbCrLf &
                                "ファイルネーム：" & "【D_仕入】.csv",
                                "CSV 出力", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Catch ex As Exception
                ' Any failure while opening or writing the file ends here, such as the file being
                ' open in another program.
                MessageBox.Show("CSVファイルの出力に失敗しました。", "CSV 出力",
                                MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If

    End Sub

End Class
