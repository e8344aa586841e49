' A Windows Forms screen that shows the 受注元 table from a local SQLite database in a grid and lets
' the user filter it, export it to CSV, delete rows, and open the add and edit forms. Load and
' f_closed both fill the same DataSet through a new adapter and bind its table to the grid through
' BindingSource1. Hidden Label2 is bound to the ID of the current row, and the delete and edit
' handlers both read it. While a child form is open this form is disabled; when the child closes,
' f_closed re-enables it and reloads from the database. The connection is opened only around each
' fill or delete.
Imports System.Data.SQLite
Imports System.IO

Public Class M_受注元
    ''' <summary>
    ''' The relative "data.db" path resolves against the process's current working directory.
    ''' </summary>
    Dim cn As New SQLiteConnection("Data Source = data.db")
    Dim dadp As SQLiteDataAdapter
    Dim 受注元set As New DataSet("t_受注元")
    Dim cmd As SQLiteCommand

    Private Sub M_受注元_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' These labels are never shown; they only carry bound values of the current row for the
        ' handlers below.
        Label2.Hide()
        Label3.Hide()
        Label4.Hide()
        DataGridView1.RowTemplate.Height = 30
        cn.Open()
        dadp = New SQLiteDataAdapter("SELECT * FROM 受注元", cn)
        dadp.Fill(受注元set, "t_受注元")
        BindingSource1.DataSource = 受注元set.Tables("t_受注元")
        DataGridView1.DataSource = BindingSource1
        cn.Close()
        ' From now on Label2.Text follows the ID of whatever row BindingSource1 points at.
        Label2.DataBindings.Add(New Binding("Text", BindingSource1, "ID"))

    End Sub

    Private Sub 新規登録ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 新規登録ToolStripMenuItem.Click
        Dim frm = New M_受注元_新規登録
        ' The same handler serves the add form and the edit form, so both lead to a full reload.
        AddHandler frm.FormClosed, AddressOf f_closed
        ' Disabling this form while using Show lets the child act as modal without blocking this
        ' handler.
        Me.Enabled = False
        frm.Show()
    End Sub

    Private Sub f_closed(sender As Object, e As FormClosedEventArgs)
        Me.Enabled = True
        If DataGridView1.Rows.Count > 0 Then
            ' Count is read once before the loop, and each pass removes the current top row, so
            ' the grid empties from the top down.
            For i = 0 To DataGridView1.Rows.Count - 1
                DataGridView1.Rows.RemoveAt(0)
            Next
        End If
        受注元set.Clear()
        cn.Open()
        dadp = New SQLiteDataAdapter("SELECT * FROM 受注元", cn)
        dadp.Fill(受注元set, "t_受注元")
        BindingSource1.DataSource = 受注元set.Tables("t_受注元")
        DataGridView1.DataSource = BindingSource1
        cn.Close()
    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        '検索
        Dim dv As DataView = CType(BindingSource1.DataSource, DataTable).DefaultView
        ' The filter goes on the table's DefaultView, which BindingSource1 and the grid display,
        ' so typing "東" narrows the grid to names containing 東.
        dv.RowFilter = ""
        ' 検索語 doubles single quotes so they cannot end the filter's string literal, e.g. O'Neil
        ' becomes 'O''Neil', and brackets [ ] * % so they are matched as text.
        dv.RowFilter = String.Format("受注元 Like'%{0}%'", 検索語(TextBox1.Text))

    End Sub

    Private Sub CSV出力ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CSV出力ToolStripMenuItem.Click
        If (DataGridView1.RowCount = 0) Then
            MessageBox.Show("出力する情報がありません。",
                    "CSVエクスポート",
                    MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If MessageBox.Show("表示中の情報をCSV形式で出力します。",
            "CSV 出力",
            MessageBoxButtons.OKCancel, MessageBoxIcon.Information) = DialogResult.OK Then
            Try
                ' StreamWriterオブジェクトの作成
                Using sw As New StreamWriter(
                    Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory) & "\【M_受注元】.csv",
                    False,
                    System.Text.Encoding.GetEncoding("shift_jis"))


                    Dim selectedCount As Integer = DataGridView1.Rows.Count

                    ' The blank new-entry row counts in Rows.Count, so with 5 records and that row
                    ' shown, Count is 6 and 5 lines are written.
                    If DataGridView1.AllowUserToAddRows Then
                        selectedCount -= 1
                    End If
                    '列名を書く
                    sw.WriteLine("id,受注元,仲介金率,仲介手数料,備考,委託金率,委託手数料")

                    ' Only rows in the grid are written, so an active filter also limits the
                    ' export.
                    For i As Integer = 0 To selectedCount - 1
                        Dim colValues As New List(Of String)
                        ' Cells are written in grid column order, which comes from SELECT *, so
                        ' they match the fixed header only if the table's columns are in that
                        ' order.
                        For col As Integer = 0 To DataGridView1.Columns.Count - 1
                            colValues.Add(CSV項目(DataGridView1(col, i).Value))
                        Next
                        Dim stringArray As String() = colValues.ToArray
                        Dim stringArrayText As String = String.Join(",", stringArray)
                        sw.WriteLine(stringArrayText)
                    Next

                End Using

                MessageBox.Show("デスクトップに出力が完了しました。" + vbCrLf + vbCrLf +
                        "ファイルネーム：【M_受注元】.csv",
                    "CSV 出力",
                    MessageBoxButtons.OK, MessageBoxIcon.Information)
            Catch ex As Exception
                MessageBox.Show("CSVファイルの出力に失敗しました。",
                       "CSV 出力",
                       MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub

    Private Sub 削除ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 削除ToolStripMenuItem.Click
        ' A Label2 that still reads "ID" means no row value has been bound into it.
        If Label2.Text = "ID" OrElse DataGridView1.RowCount = 0 Then
            MessageBox.Show("削除する情報が選択されていません。", "受注元情報削除", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        Else
            If (MessageBox.Show("受注元情報を削除します。",
                    "受注元情報削除",
                    MessageBoxButtons.OKCancel, MessageBoxIcon.Information) = DialogResult.OK) Then

                cn.Open()
                Try
                    Dim sql_delete As String = " DELETE FROM 受注元 WHERE ID = @id"
                    cmd = New SQLiteCommand(sql_delete, cn)
                    ' The ID comes from the row currently bound to Label2.
                    cmd.Parameters.AddWithValue("@id", Label2.Text)
                    cmd.ExecuteNonQuery()
                    cn.Close()
                    ' The local rows are removed from the binding source directly rather than
                    ' reloaded from the database.
                    For Each row As DataGridViewRow In DataGridView1.SelectedRows
                        'データ側から消す（Mono ではグリッドの行を消してもデータに残る）
                        If (Not row.IsNewRow) Then BindingSource1.RemoveAt(row.Index)

                    Next
                    '選んだ行にデータ側を合わせる（Mono では消した後の位置が一行ずれる）
                    If DataGridView1.CurrentRow IsNot Nothing Then BindingSource1.Position = DataGridView1.CurrentRow.Index
                    MessageBox.Show("受注元情報を削除しました。", "受注元情報削除", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Catch ex As Exception
                    cn.Close()
                    MessageBox.Show("受注元情報を消去できませんでした。", "エラーコード：M_受注元_削除TSMI-C", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End Try
            End If
        End If
    End Sub

    Private Sub 編集ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 編集ToolStripMenuItem.Click
        If Label2.Text = "ID" OrElse DataGridView1.RowCount = 0 Then
            MessageBox.Show("編集する情報が選択されていません。", "受注元情報削除", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        Dim frm = New M_受注元_編集
        AddHandler frm.FormClosed, AddressOf f_closed

        ' WinForms throws if Text gets a second binding, so these reused labels are unbound before
        ' each edit.
        Label3.DataBindings.Clear()
        Label4.DataBindings.Clear()
        frm.Label6.Text = Label2.Text
        ' The edit form's boxes are bound to the current row, so typing in them changes the row in
        ' this DataSet.
        frm.TextBox1.DataBindings.Add(New Binding("Text", BindingSource1, "受注元"))
        Label3.DataBindings.Add(New Binding("Text", BindingSource1, "仲介金率"))
        frm.TextBox4.DataBindings.Add(New Binding("Text", BindingSource1, "仲介手数料"))
        Label4.DataBindings.Add(New Binding("Text", BindingSource1, "委託金率"))
        frm.TextBox5.DataBindings.Add(New Binding("Text", BindingSource1, "委託手数料"))
        frm.TextBox7.DataBindings.Add(New Binding("Text", BindingSource1, "備考"))

        Dim 仲介金率 = Label3.Text
        ' Trim removes % from both ends, so "10%" becomes "10" for the edit box.
        Dim kinritsu = 仲介金率.Trim("%"c)
        frm.TextBox3.Text = kinritsu

        Dim 委託金率 = Label4.Text
        Dim kinritsu2 = 委託金率.Trim("%"c)
        frm.TextBox2.Text = kinritsu2

        frm.Label6.Hide()
        Me.Enabled = False
        frm.Show()
    End Sub
End Class
