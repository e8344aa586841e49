' Keeps a grid of the SQLite 品目 table in a DataSet and lets the user filter, export, delete and
' edit rows. Load and f_closed fill the t_品目 table and bind it to the grid through BindingSource1.
' The hidden Label2 follows the current row's ID, and the delete and edit handlers read the target
' key from it. Child forms disable this form while open, and their FormClosed handlers re-enable
' it; for the new and edit forms the handler also reloads the table.
Imports System.Data.SQLite
Imports System.IO
Imports System.Text
Public Class M_品目
    ''' <summary>
    ''' The relative path is resolved against the process's current directory, so the program's
    ''' working directory decides which database file opens.
    ''' </summary>
    Dim cn As New SQLiteConnection("Data Source = data.db")
    Dim dadp As SQLiteDataAdapter
    ''' <summary>
    ''' Shared by the load, reload, filter, delete and edit handlers; every binding here points into
    ''' its t_品目 table.
    ''' </summary>
    Dim 品目set As New DataSet("t_品目")
    Dim cmd As SQLiteCommand


    Private Sub M_品目_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Label2.Hide()
        DataGridView1.RowTemplate.Height = 30

        cn.Open()

        dadp = New SQLiteDataAdapter("SELECT * FROM 品目", cn)
        ' Fill opens nothing itself here because the connection is already open; closing it
        ' afterwards leaves the disconnected DataSet usable.
        dadp.Fill(品目set, "t_品目")
        BindingSource1.DataSource = 品目set.Tables("t_品目")
        DataGridView1.DataSource = BindingSource1

        cn.Close()

        ' Binds to the current row's ID, so Label2.Text changes as the grid selection moves and
        ' serves as the selected key.
        Label2.DataBindings.Add(New Binding("Text", BindingSource1, "ID"))


    End Sub

    Private Sub 新規登録ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 新規登録ToolStripMenuItem.Click

        Dim F1 As New M_品目_新規登録

        AddHandler F1.FormClosed, AddressOf f_closed


        ' Disabled rather than shown modally; f_closed is the only path that re-enables it.
        Me.Enabled = False


        F1.Show()

    End Sub

    ''' <summary>
    ''' The row count is taken once before the loop, so index 0 is removed that many times. The
    ''' DataSet is then cleared and refilled, so the grid shows only what is in the database.
    ''' </summary>
    Private Sub f_closed(sender As Object, e As FormClosedEventArgs)
        'フォーム2が閉じられるときに実行されるイベント

        Me.Enabled = True
        'データのクリア
        If DataGridView1.Rows.Count > 0 Then
            For i As Integer = 0 To DataGridView1.Rows.Count - 1
                DataGridView1.Rows.RemoveAt(0)
            Next
        End If

        品目set.Clear()

        cn.Open()

        dadp = New SQLiteDataAdapter("SELECT * FROM 品目", cn)
        dadp.Fill(品目set, "t_品目")
        BindingSource1.DataSource = 品目set.Tables("t_品目")
        DataGridView1.DataSource = BindingSource1

        cn.Close()

    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        Dim dv As DataView
        dv = CType(BindingSource1.DataSource, DataTable).DefaultView

        ' Clearing first drops the old filter before the new one is applied to the DefaultView
        ' that BindingSource1 presents.
        dv.RowFilter = ""
        ' 検索語 doubles quotes and brackets [ ] * %, so no typed character can break the filter expression.
        ' Both search boxes set the same RowFilter, so only the box edited last filters the list.
        dv.RowFilter = String.Format("品目 Like'%{0}%'", 検索語(TextBox1.Text))
    End Sub

    Private Sub CSV出力ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CSV出力ToolStripMenuItem.Click
        If DataGridView1.RowCount = 0 Then
            MessageBox.Show("出力する情報がありません。", "CSVエクスポート",
                            MessageBoxButtons.OK,
                            MessageBoxIcon.Exclamation)

        ElseIf MessageBox.Show("表示中の情報をCSV形式で出力します。", "CSV 出力",
                        MessageBoxButtons.OKCancel,
                        MessageBoxIcon.Information) = Windows.Forms.DialogResult.OK Then

            Try
                ' Append is False, so each export overwrites the same desktop file in Shift_JIS.
                Using w As StreamWriter = New StreamWriter(Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory) & "\【M_品目】.csv", False, Encoding.GetEncoding("shift_jis"))

                    Dim nRows As Integer = DataGridView1.Rows.Count

                    If DataGridView1.AllowUserToAddRows Then '行追加許可なら

                        ' Example: three data rows plus the new-row placeholder give Rows.Count 4,
                        ' so 3 rows are written.
                        nRows = nRows - 1 '行はないことに(見えないことに)

                    End If

                    '見出し
                    w.WriteLine("id,管理ID,品目,単価,在庫数,発注数")

                    '値
                    For r As Integer = 0 To nRows - 1 '行
                        Dim strList = New System.Collections.Generic.List(Of String)

                        ' Cells go out in grid column order, while the header above is fixed text,
                        ' so they match only when the columns come in that order.
                        For c As Integer = 0 To DataGridView1.Columns.Count - 1 '列

                            strList.Add(CSV項目(DataGridView1(c, r).Value))

                        Next

                        Dim strArray = strList.ToArray
                        Dim strJoin = String.Join(",", strArray)

                        w.WriteLine(strJoin)

                    Next

                End Using
                MessageBox.Show("デスクトップに出力が完了しました。" & vbNewLine & vbNewLine &
                                 "ファイルネーム：【M_品目】.csv", "CSV 出力",
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Information)
            Catch ex As Exception
                MessageBox.Show("CSVファイルの出力に失敗しました。", "CSV 出力",
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Error)

            End Try
        End If
    End Sub

    Private Sub 削除ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 削除ToolStripMenuItem.Click
        ' The text "ID" is treated as meaning no row is bound.
        If Label2.Text = "ID" OrElse DataGridView1.RowCount = 0 Then

            MessageBox.Show("削除する情報が選択されていません。", "品目情報削除",
            MessageBoxButtons.OK,
            MessageBoxIcon.Error)

        ElseIf MessageBox.Show("品目情報を削除します。", "品目情報削除",
                        MessageBoxButtons.OKCancel,
                        MessageBoxIcon.Information) = Windows.Forms.DialogResult.OK Then

            cn.Open()

            Try
                Dim dell As String = " DELETE FROM 品目 WHERE ID = @ID"

                ' Only the row whose ID is in Label2, the current row, is deleted from the
                ' database.
                cmd = New SQLiteCommand(dell, cn)
                cmd.Parameters.AddWithValue("@ID", Label2.Text)

                cmd.ExecuteNonQuery()

                cn.Close()

                Dim row As DataGridViewRow

                ' Removing through BindingSource1 marks the rows deleted only in the local
                ' DataSet; nothing calls Update, so the database changes only through the DELETE
                ' above.
                For Each row In DataGridView1.SelectedRows
                    If Not row.IsNewRow Then
                        'データ側から消す（Mono ではグリッドの行を消してもデータに残る）
                        BindingSource1.RemoveAt(row.Index)
                    End If
                Next
                '選んだ行にデータ側を合わせる（Mono では消した後の位置が一行ずれる）
                If DataGridView1.CurrentRow IsNot Nothing Then BindingSource1.Position = DataGridView1.CurrentRow.Index

                '完了メッセージ
                MessageBox.Show("品目情報を削除しました。", "品目情報削除",
                MessageBoxButtons.OK,
                MessageBoxIcon.Information)

            Catch ex As Exception
                ' Also reached after the Close inside Try has already run, if a later step throws.
                cn.Close()

                MessageBox.Show("品目情報を消去できませんでした。", "エラーコード：M_品目_削除TSMI-C",
                MessageBoxButtons.OK,
                MessageBoxIcon.Error)

            End Try
        End If
    End Sub

    Private Sub 編集ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 編集ToolStripMenuItem.Click
        If Label2.Text = "ID" OrElse DataGridView1.RowCount = 0 Then

            MessageBox.Show("編集する情報が選択されていません。", "品目情報削除",
            MessageBoxButtons.OK,
            MessageBoxIcon.Error)

        Else


            Dim F1 As New M_品目_編集

            ' Closing the edit form reloads the table from the database, which replaces anything
            ' typed into the bound boxes that did not reach it.
            AddHandler F1.FormClosed, AddressOf f_closed

            F1.Label6.Text = Label2.Text

            ' These boxes bind to the same BindingSource1, so typing in them writes straight into
            ' the current row of 品目set.
            F1.TextBox1.DataBindings.Add(New Binding("Text", BindingSource1, "管理ID"))
            F1.TextBox2.DataBindings.Add(New Binding("Text", BindingSource1, "品目"))
            F1.TextBox3.DataBindings.Add(New Binding("Text", BindingSource1, "単価"))
            F1.TextBox4.DataBindings.Add(New Binding("Text", BindingSource1, "在庫数"))
            F1.TextBox5.DataBindings.Add(New Binding("Text", BindingSource1, "発注数"))

            Me.Enabled = False

            F1.Show()

        End If
    End Sub

    Private Sub TextBox2_TextChanged(sender As Object, e As EventArgs) Handles TextBox2.TextChanged
        Dim dv As DataView
        dv = CType(BindingSource1.DataSource, DataTable).DefaultView

        dv.RowFilter = ""
        dv.RowFilter = String.Format("管理ID Like'%{0}%'", 検索語(TextBox2.Text))
    End Sub

    ''' <summary>
    ''' Only re-enables the form; unlike f_closed it does not reload the grid.
    ''' </summary>
    Private Sub f1_closed(sender As Object, e As FormClosedEventArgs)
        'フォーム2が閉じられるときに実行されるイベント

        Me.Enabled = True

    End Sub

    Private Sub TextBox2_DoubleClick(sender As Object, e As EventArgs) Handles TextBox2.DoubleClick
        Dim F1 As New F_管理ID選択

        AddHandler F1.FormClosed, AddressOf f1_closed

        ' Writes this form's name into the selection form's Label2 before it is shown.
        F1.Label2.Text = "M_品目"
        Me.Enabled = False
        ' Passing Me makes this form the owner of the selection form.
        F1.Show(Me)
    End Sub
End Class
