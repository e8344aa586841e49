' Maintains the supplier master table in the SQLite file data.db through one grid. Rows are loaded
' into a DataSet and exposed through BindingSource1, so the grid, the hidden ID label and the edit
' form's text boxes all follow that source's current row. The new and edit forms open while this
' form is disabled, and both share f_closed, which re-enables the form and reloads the whole table
' from the database. Searching filters the loaded rows in memory, CSV export writes the grid rows
' to the desktop, and deletion runs a DELETE by the ID held in Label2 before removing the selected
' rows from the binding source.
Imports System.Data.SQLite
Imports System.IO
Public Class M_仕入先
    ''' <summary>
    ''' One connection is shared by every handler and is opened and closed around each database use
    ''' rather than held open.
    ''' </summary>
    Dim cn As New SQLiteConnection("Data Source = data.db")
    Dim dadp As SQLiteDataAdapter
    ''' <summary>
    ''' The table "t_仕入先" in this DataSet is filled from the 仕入先 table at load and refilled whenever
    ''' a child form closes.
    ''' </summary>
    Dim 仕入先set As New DataSet("t_仕入先")
    Dim cmd As SQLiteCommand

    '★※※　Form_Load　
    Private Sub M_仕入先_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Label2.Hide()
        DataGridView1.RowTemplate.Height = 30


        With cn

            .Open()
            dadp = New SQLiteDataAdapter("SELECT * FROM 仕入先", cn)
            dadp.Fill(仕入先set, "t_仕入先")
            BindingSource1.DataSource = 仕入先set.Tables("t_仕入先")
            DataGridView1.DataSource = BindingSource1
            .Close()

            ' Label2 stays hidden and carries the current row's ID; delete and edit read it, and
            ' treat the text "ID" as no row selected.
            Label2.DataBindings.Add(New Binding("Text",
                                      BindingSource1, "ID"))

        End With

    End Sub

    '★※※　新規登録　
    Private Sub 新規登録ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 新規登録ToolStripMenuItem.Click
        Dim f As New M_仕入先_新規登録
        AddHandler f.FormClosed, AddressOf f_closed
        ' The form stays disabled until the new form closes and f_closed runs.
        Me.Enabled = False
        f.Show()
    End Sub
    Private Sub f_closed(sender As Object, e As FormClosedEventArgs)
        Me.Enabled = True

        ' Rows are removed at index 0 each time, so the count taken before the loop covers every
        ' row.
        If DataGridView1.Rows.Count > 0 Then
            For i As Integer = 0 To DataGridView1.Rows.Count - 1
                DataGridView1.Rows.RemoveAt(0)
            Next
        End If

        仕入先set.Clear()
        ' The dataset is cleared and refilled from the database, so rows saved or changed by the
        ' child forms appear and the grid and Label2 are rebound to the fresh table.
        With cn
            .Open()
            dadp = New SQLiteDataAdapter("SELECT * FROM 仕入先", cn)
            dadp.Fill(仕入先set, "t_仕入先")

            BindingSource1.DataSource = 仕入先set.Tables("t_仕入先")
            DataGridView1.DataSource = BindingSource1
            .Close()
        End With
    End Sub


    '■※※　検索クエリ
    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged


        ' BindingSource1 is bound to the DataTable, whose DefaultView the grid shows, so setting
        ' RowFilter narrows the grid without querying the database.
        Dim dv As System.Data.DataView =
    DirectCast(
        BindingSource1.DataSource,
        DataTable
    ).DefaultView

        'デフォルト・ビューのフィルタをセット
        dv.RowFilter = ""
        ' Quotes are doubled so the filter expression stays valid, e.g. O'Hara becomes
        ' Like'%O''Hara%'; % and * typed by the user are bracketed and matched as text.
        dv.RowFilter = $"仕入先名 Like'%{検索語(TextBox1.Text)}%'"

    End Sub

    '=====================================================================================================================
    '          							---  C S V 　エ ク ス ポ ー ト  ---
    '=====================================================================================================================
    Private Sub CSV出力ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CSV出力ToolStripMenuItem.Click

        If DataGridView1.RowCount = 0 Then '1  |  出力する情報がない場合
            MessageBox.Show("出力する情報がありません。",
                        "CSVエクスポート",
                        MessageBoxButtons.OK,
                        MessageBoxIcon.Exclamation)
        Else

            If MessageBox.Show("表示中の情報をCSV形式で出力します。",
                           "CSV 出力",
                           MessageBoxButtons.OKCancel,
                           MessageBoxIcon.Information) = System.Windows.Forms.DialogResult.OK Then

                ' The file on the desktop is overwritten on each export and written as Shift_JIS;
                ' any exception while writing shows the failure message instead of the completion
                ' one.
                Try
                    Dim row_count As Integer

                    'CSV出力
                    Using mywriter As New System.IO.StreamWriter(
                    System.Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory) +
                    "\【M_仕入先】.csv", False, System.Text.Encoding.GetEncoding("shift_jis")
                )

                        ' With three data rows and AllowUserToAddRows on, Rows.Count is 4 and the
                        ' blank entry row is dropped, leaving 3 rows to write.
                        row_count = DataGridView1.Rows.Count

                        '■⇒　新規行を除外 > AllowUserToAddRowsを参照
                        If DataGridView1.AllowUserToAddRows = True Then
                            row_count = row_count - 1
                        End If


                        'ヘッダー部作成・書き込み
                        mywriter.WriteLine("id,仕入先名,電話番号,郵便番号,住所,仕入先メモ")
                        'データ部作成・書き込み
                        For y As Integer = 0 To row_count - 1
                            Dim l As New List(Of String)


                            For c = 0 To DataGridView1.Columns.Count - 1
                                ' Cells are read by column index, one field per grid column, each
                                ' passed through CSV項目 before the fields are joined with commas.
                                l.Add(CSV項目(DataGridView1.Item(c, y).Value))
                            Next

                            Dim csv_data() As String = l.ToArray()
                            Dim joined = String.Join(",", csv_data)

                            mywriter.WriteLine(joined)

                        Next
                    End Using

                    MessageBox.Show("デスクトップに出力が完了しました。" + vbCrLf + vbCrLf +
                                "ファイルネーム：" +
                                "【M_仕入先】.csv",
                                "CSV 出力",
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Information)


                Catch ex As Exception
                    MessageBox.Show("CSVファイルの出力に失敗しました。",
                                "CSV 出力",
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Error)
                End Try

            End If
        End If
    End Sub


    '★※※　削　除　イ　ベ　ン　ト　※※
    Private Sub 削除ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 削除ToolStripMenuItem.Click

        ' A row must be selected and the grid must hold rows before anything is deleted.
        If Me.Label2.Text = "ID" OrElse DataGridView1.RowCount = 0 Then '1  | IDが未選択の場合
            MessageBox.Show("削除する情報が選択されていません。", "仕入先情報削除", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else

            If MessageBox.Show("仕入先情報を削除します。", "仕入先情報削除", MessageBoxButtons.OKCancel, MessageBoxIcon.Information) = DialogResult.OK Then

                'DELETEクエリ
                With cn
                    .Open()
                    Try

                        Dim sql As String = " DELETE FROM 仕入先 WHERE ID = @ID"
                        cmd = New SQLiteCommand(sql, cn)
                        ' The ID comes from the bound label text as a parameter, not concatenated
                        ' into the SQL.
                        cmd.Parameters.AddWithValue("@ID", Me.Label2.Text)
                        cmd.ExecuteNonQuery()
                        ' The connection is closed before the grid is updated; the Catch block
                        ' closes it too when the DELETE fails.
                        .Close()

                        '行(Row)削除
                        For Each r As DataGridViewRow In DataGridView1.SelectedRows
                            ' The blank entry row has no data behind it, so only real rows are
                            ' removed from the binding source.
                            If r.IsNewRow = False Then   '新規追加する行ではない場合'
                                'データ側から消す（Mono ではグリッドの行を消してもデータに残る）
                                BindingSource1.RemoveAt(r.Index)
                            End If
                        Next
                        '選んだ行にデータ側を合わせる（Mono では消した後の位置が一行ずれる）
                        If DataGridView1.CurrentRow IsNot Nothing Then BindingSource1.Position = DataGridView1.CurrentRow.Index
                        MessageBox.Show("仕入先情報を削除しました。", "仕入先情報削除", MessageBoxButtons.OK, MessageBoxIcon.Information)


                    Catch ex As Exception
                        .Close()
                        MessageBox.Show("仕入先情報を消去できませんでした。", "エラーコード：M_仕入先_削除TSMI-C", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try

                End With
            End If
        End If

    End Sub

    '★※※　編　集　イ　ベ　ン　ト　※※
    Private Sub 編集ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 編集ToolStripMenuItem.Click

        If Me.Label2.Text = "ID" OrElse DataGridView1.RowCount = 0 Then '1  | IDが未選択の場合
            MessageBox.Show("編集する情報が選択されていません。", "仕入先情報削除", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            ' The edit form shares f_closed, so closing it re-enables this form and reloads the
            ' table.
            Dim f2 As New M_仕入先_編集
            AddHandler f2.FormClosed, AddressOf f_closed
            Me.Enabled = False
            f2.Show()

            'IDをバインディングする
            f2.Label6.Text = Me.Label2.Text

            ' These bindings use the same BindingSource, so the text boxes show the current row
            ' and edits flow back into the in-memory row; the reload in f_closed then replaces it
            ' with the database contents.
            f2.TextBox1.DataBindings.Add(New Binding("Text", BindingSource1, "仕入先名"))
            f2.TextBox3.DataBindings.Add(New Binding("Text", BindingSource1, "電話番号"))
            f2.TextBox4.DataBindings.Add(New Binding("Text", BindingSource1, "郵便番号"))
            f2.TextBox5.DataBindings.Add(New Binding("Text", BindingSource1, "住所"))
            f2.TextBox7.DataBindings.Add(New Binding("Text", BindingSource1, "仕入先メモ"))
        End If

    End Sub

End Class
