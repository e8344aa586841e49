' Shows 品目 rows in DataGridView1 and, for the current row, the matching 仕入 and 発注 rows in
' DataGridView2 and DataGridView3, and applies stock, order and discard changes to those tables.
' Moving through grid 1 changes the bound Label3, and Label3_TextChanged refills both detail grids
' and rebinds hidden labels to their current rows. Those hidden labels hold the values that the
' menu handlers read when they build their SQL. All handlers share one connection and reuse one
' adapter and one command, opening and closing the connection around each step. Child forms are
' opened without blocking while this form is disabled; their FormClosed handlers enable it again,
' and f_closed also reloads the 品目 list.
Imports System.ComponentModel
Imports System.Data.Common
Imports System.Data.SQLite

Public Class F_商品仕入
    ''' <summary>
    ''' Lets through only ASCII 48–57 (the digits) and 8 (backspace); any other key is marked
    ''' Handled and never reaches the box, so typing "a" (97) does nothing.
    ''' </summary>
    Private Sub ToolStripTextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ToolStripTextBox1.KeyPress
        Dim KeyCode As Integer = Asc(e.KeyChar)
        If KeyCode < 48 Or KeyCode > 57 Then
            If KeyCode <> 8 Then
                e.Handled = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same digit-and-backspace filter for the discard quantity box, whose text is later parsed as
    ''' a number.
    ''' </summary>
    Private Sub ToolStripTextBox2_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ToolStripTextBox2.KeyPress
        Dim KeyCode As Integer = Asc(e.KeyChar)
        If KeyCode < 48 Or KeyCode > 57 Then
            If KeyCode <> 8 Then
                e.Handled = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' F12 closes the form from any control whose key press reaches this handler.
    ''' </summary>
    Private Sub F_商品仕入_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F12 Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' The relative "data.db" path is resolved by SQLite against the process's current directory.
    ''' Opening an already open connection throws, so every Open below must be matched by a Close,
    ''' including in the Catch blocks.
    ''' </summary>
    Dim cn As New SQLiteConnection("Data Source = data.db")
    Dim dadp As SQLiteDataAdapter
    ''' <summary>
    ''' Each DataSet holds one table of the same name. Fill appends rows to an existing table, so
    ''' each reload below first clears the set or removes its rows.
    ''' </summary>
    Dim 品目set As New DataSet("t_品目")
    Dim 仕入set As New DataSet("t_仕入")
    Dim 発注set As New DataSet("t_発注")
    Dim cmd As SQLiteCommand

    Private Sub F_商品仕入_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' These labels stay hidden and serve as bound holders for the fields of the current rows
        ' that the handlers read.
        Label3.Hide()
        Label8.Hide()
        Label9.Hide()
        Label10.Hide()
        Label11.Hide()
        Label12.Hide()
        Label13.Hide()
        Label14.Hide()
        Label15.Hide()
        Label16.Hide()
        Label17.Hide()
        Label18.Hide()
        Label19.Hide()
        Label20.Hide()
        Label22.Hide()
        Label23.Hide()
        Label24.Hide()
        ' Label7's visibility is used as a flag meaning "a search is active", and it gates the
        ' empty-result message.
        Label7.Visible = False

        '　一覧の高さを30に
        DataGridView1.RowTemplate.Height = 30
        DataGridView2.RowTemplate.Height = 30
        DataGridView3.RowTemplate.Height = 30
        ' Defaults the receive date box to today as eight digits, which is the only length the
        ' receive handler accepts.
        Dim 本日 = Today.ToString("yyyyMMdd")
        ToolStripTextBox1.Text = 本日

        '　データベース選択
        cn.Open()
        ' Loads only 品目 rows whose 在庫数 is not the empty string, sorted by 品目. The same query is
        ' repeated in every reload below, so changes to it must be made everywhere.
        dadp = New SQLiteDataAdapter("SELECT * FROM 品目 WHERE 在庫数 NOT IN ('') ORDER BY 品目 ASC", cn)
        dadp.Fill(品目set, "t_品目")
        BindingSource1.DataSource = 品目set.Tables("t_品目") ' これで品目の情報がBindingSource1に保存された
        DataGridView1.DataSource = BindingSource1 ' 全件表示
        cn.Close()

        Label3.DataBindings.Clear() '最初にバインディングを解除
        Label11.DataBindings.Clear() '最初にバインディングを解除
        Label12.DataBindings.Clear() '最初にバインディングを解除
        ' Once bound, each change of current row in grid 1 rewrites Label3.Text, which fires
        ' Label3_TextChanged and reloads grids 2 and 3 for that ID.
        Label3.DataBindings.Add(New Binding("Text", BindingSource1, "ID")) '各テキストボックスにバインド
        Label11.DataBindings.Add(New Binding("Text", BindingSource1, "在庫数")) '各テキストボックスにバインド
        Label12.DataBindings.Add(New Binding("Text", BindingSource1, "発注数")) '各テキストボックスにバインド

        ' 表示列数設定
        DataGridView1.Columns(0).Visible = False
        DataGridView1.Columns(1).Width = 70
        DataGridView1.Columns(2).Width = 400
        DataGridView1.Columns(3).Width = 70
        DataGridView1.Columns(4).Width = 60
        DataGridView1.Columns(5).Width = 60

        ' 表示列数設定
        DataGridView2.Columns(0).Visible = False
        DataGridView2.Columns(1).Visible = False
        DataGridView2.Columns(2).Width = 75
        DataGridView2.Columns(3).Width = 60
        DataGridView2.Columns(4).Width = 40
        DataGridView2.Columns(5).Width = 40
        DataGridView2.Columns(6).Width = 80
        DataGridView2.Columns(7).Width = 40

        ' 表示列数設定
        DataGridView3.Columns(0).Visible = False
        DataGridView3.Columns(1).Visible = False
        DataGridView3.Columns(2).Width = 75
        DataGridView3.Columns(3).Width = 60
        DataGridView3.Columns(4).Width = 40
        DataGridView3.Columns(5).Width = 120
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If TextBox3.TextLength >= 0 And TextBox1.TextLength >= 0 Then
            Dim dv As DataView = CType(BindingSource1.DataSource, DataTable).DefaultView
            dv.RowFilter = "" '一度フィルタリングを解除しないと正しく動作しない
            ' Both terms go through 検索語 and are wrapped in %…% for a substring match on each
            ' column. With both boxes empty, each pattern becomes '%%'.
            dv.RowFilter = String.Format("管理ID LIKE '%{0}%' And 品目 LIKE '%{1}%'", 検索語(TextBox3.Text), 検索語(TextBox1.Text))
            If (TextBox3.TextLength <> 0 Or TextBox1.TextLength <> 0) Then
                Label7.Visible = True
            End If
            ' The warning only appears when a term was entered and the filtered grid shows no
            ' rows.
            If Label7.Visible = True And DataGridView1.Rows.Count = 0 Then
                MessageBox.Show("検索結果がありません。", "受注検索", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        End If
    End Sub
    Private Sub TextBox2_DoubleClick(sender As Object, e As EventArgs)
        Dim f As New F_受注登録_取引先選択
        f.Label3.Text = "受注"
        f.ShowDialog(Me)
    End Sub
    Private Sub Label3_TextChanged(sender As Object, e As EventArgs) Handles Label3.TextChanged
        ' Removes the first row once per row counted, so the loop ends with the binding emptied
        ' before the next Fill adds the newly selected item's rows.
        If DataGridView2.Rows.Count > 0 Then
            For i As Integer = 0 To DataGridView2.Rows.Count - 1
                BindingSource2.RemoveAt(0)  'データ側から消す（Mono ではグリッドの行を消してもデータに残る）
            Next
        End If
        ' Fill opens and closes the closed connection on its own, so no Open or Close is needed
        ' around it.
        dadp = New SQLiteDataAdapter("SELECT * FROM 仕入 WHERE 品目ID = @itemId ORDER BY 仕入日 DESC", cn)
        dadp.SelectCommand.Parameters.AddWithValue("@itemId", Label3.Text)
        ' DataSetに増えた行数を返す
        dadp.Fill(仕入set, "t_仕入")
        BindingSource2.DataSource = 仕入set.Tables("t_仕入")  ' これで仕入の情報がBindingSource2に保存された
        DataGridView2.DataSource = BindingSource2 ' 全件表示
        ' A control cannot hold two Text bindings, so the old ones are cleared before binding
        ' again on every reload.
        Label17.DataBindings.Clear()
        Label18.DataBindings.Clear()
        Label19.DataBindings.Clear()
        Label20.DataBindings.Clear()
        Label22.DataBindings.Clear()
        Label23.DataBindings.Clear()
        Label24.DataBindings.Clear()
        Label17.DataBindings.Add(New Binding("Text", BindingSource2, "ID"))
        Label18.DataBindings.Add(New Binding("Text", BindingSource2, "品目ID"))
        ' Label19 tracks the current purchase's 残数. Its TextChanged handler copies it into the
        ' discard quantity box.
        Label19.DataBindings.Add(New Binding("Text", BindingSource2, "残数"))
        ' Label20 holds the current purchase's 破棄 value, which the discard handler checks and adds
        ' to.
        Label20.DataBindings.Add(New Binding("Text", BindingSource2, "破棄"))
        Label22.DataBindings.Add(New Binding("Text", BindingSource2, "仕入先"))
        Label23.DataBindings.Add(New Binding("Text", BindingSource2, "仕入額"))
        Label24.DataBindings.Add(New Binding("Text", BindingSource2, "数量"))

        ' Same remove-then-refill sequence for the 発注 rows, which are listed oldest 発注日 first.
        If DataGridView3.Rows.Count > 0 Then
            For i As Integer = 0 To DataGridView3.Rows.Count - 1
                BindingSource3.RemoveAt(0)  'データ側から消す（Mono ではグリッドの行を消してもデータに残る）
            Next
        End If
        dadp = New SQLiteDataAdapter("SELECT * FROM 発注 WHERE 品目ID = @itemId ORDER BY 発注日 ASC", cn)
        dadp.SelectCommand.Parameters.AddWithValue("@itemId", Label3.Text)
        ' DataSetに増えた行数を返す
        dadp.Fill(発注set, "t_発注")
        BindingSource3.DataSource = 発注set.Tables("t_発注")  ' これで発注の情報がBindingSource3に保存された
        DataGridView3.DataSource = BindingSource3 ' 全件表示
        Label8.DataBindings.Clear()
        Label9.DataBindings.Clear()
        Label13.DataBindings.Clear()
        Label15.DataBindings.Clear()
        Label16.DataBindings.Clear()
        ' Label8 (order ID), Label9 (its 品目ID), Label13 (quantity), Label15 and Label16 supply the
        ' cancel and receive handlers.
        Label8.DataBindings.Add(New Binding("Text", BindingSource3, "ID"))
        Label9.DataBindings.Add(New Binding("Text", BindingSource3, "品目ID"))
        Label13.DataBindings.Add(New Binding("Text", BindingSource3, "数量"))
        Label15.DataBindings.Add(New Binding("Text", BindingSource3, "仕入額"))
        Label16.DataBindings.Add(New Binding("Text", BindingSource3, "仕入先"))
    End Sub


    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        TextBox3.Clear()
        ' Clearing Label3 fires Label3_TextChanged, which reloads the detail grids with an empty
        ' item ID.
        Label3.Text = ""
        TextBox1.Clear()
        If TextBox3.TextLength >= 0 And TextBox1.TextLength >= 0 Then
            Dim dv As DataView = CType(BindingSource1.DataSource, DataTable).DefaultView
            dv.RowFilter = "" '一度フィルタリングを解除しないと正しく動作しない
            ' Applies the filter again with both boxes now empty. Hiding Label7 means a later
            ' empty grid does not raise the no-results message.
            dv.RowFilter = String.Format("管理ID LIKE '%{0}%' And 品目 LIKE '%{1}%'", 検索語(TextBox3.Text), 検索語(TextBox1.Text))
            Label7.Visible = False
        End If
    End Sub

    Private Sub 仕入ウインドウを開くToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 仕入ウインドウを開くToolStripMenuItem.Click
        ' 品目の未選択
        If Label3.Text = "ID" Or DataGridView1.RowCount = 0 Then
            MessageBox.Show("品目情報が選択されていません。", "仕入処理", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            Dim f As New F_商品仕入_仕入登録
            ' f_closed re-enables this form and reloads the lists once the child closes.
            AddHandler f.FormClosed, AddressOf f_closed
            ' The child's Label5 follows the current 品目 row's ID through BindingSource1.
            f.Label5.DataBindings.Add(New Binding("Text", BindingSource1, "ID"))
            ' Show returns at once, so the form is disabled here and enabled again only in the
            ' FormClosed handler.
            Me.Enabled = False
            f.Show()
        End If
    End Sub
    ''' <summary>
    ''' Shared by the three child forms opened from this one.
    ''' </summary>
    Private Sub f_closed(sender As Object, e As FormClosedEventArgs) '子フォームが閉じた後
        Me.Enabled = True '親フォームを有効化
        '　一覧の項目クリアー
        If DataGridView1.Rows.Count > 0 Then
            For i As Integer = 0 To DataGridView1.Rows.Count - 1
                DataGridView1.Rows.RemoveAt(0)
            Next
        End If
        品目set.Clear()
        cn.Open()
        dadp = New SQLiteDataAdapter("SELECT * FROM 品目 WHERE 在庫数 NOT IN ('') ORDER BY 品目 ASC", cn)
        dadp.Fill(品目set, "t_品目")
        BindingSource1.DataSource = 品目set.Tables("t_品目")
        DataGridView1.DataSource = BindingSource1
        cn.Close()

        Label3.DataBindings.Clear() '最初にバインディングを解除
        Label3.Text = "" '空にしてから再バインド（同じIDでも一覧を読み直す）
        Label3.DataBindings.Add(New Binding("Text", BindingSource1, "ID")) '各テキストボックスにバインド

        ' Applies the current search boxes again to the reloaded rows and repeats the empty-result
        ' check from Button1_Click.
        Dim dv As DataView = CType(BindingSource1.DataSource, DataTable).DefaultView
        dv.RowFilter = "" '一度フィルタリングを解除しないと正しく動作しない
        dv.RowFilter = String.Format("管理ID LIKE '%{0}%' And 品目 LIKE '%{1}%'", 検索語(TextBox3.Text), 検索語(TextBox1.Text))
        If (TextBox3.TextLength <> 0 Or TextBox1.TextLength <> 0) Then
            Label7.Visible = True
        End If
        If Label7.Visible = True And DataGridView1.Rows.Count = 0 Then
            MessageBox.Show("検索結果がありません。", "受注検索", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    Private Sub 発注登録ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 発注登録ToolStripMenuItem.Click
        ' 品目の未選択
        If Label3.Text = "ID" Or DataGridView1.RowCount = 0 Then
            MessageBox.Show("品目情報が選択されていません。", "発注登録", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            Dim f As New F_商品仕入_発注登録
            AddHandler f.FormClosed, AddressOf f_closed
            f.Label5.DataBindings.Add(New Binding("Text", BindingSource1, "ID"))
            Me.Enabled = False
            f.Show()
        End If
    End Sub

    Private Sub 発注キャンセルToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 発注キャンセルToolStripMenuItem.Click
        ' 発注の未選択
        If Label8.Text = "ID" Or DataGridView3.RowCount = 0 Then
            MessageBox.Show("発注情報が選択されていません。", "キャンセル処理", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            Dim 確認 = MessageBox.Show("発注のキャンセル処理を実行します。", "キャンセル処理", MessageBoxButtons.OKCancel, MessageBoxIcon.Information)
            If 確認 <> DialogResult.Cancel Then
                Dim 発注数 As Integer
                Dim 数量 As Integer
                Dim sqlstr As String
                Dim sqlstr2 As String
                Dim row As DataGridViewRow
                Dim 残発注数 As Integer
                発注数 = Integer.Parse(Label12.Text) '発注数
                数量 = Integer.Parse(Label13.Text) '発注数
                残発注数 = 発注数 - 数量
                Try
                    cn.Open()
                    sqlstr = "UPDATE 品目 set '発注数' = @hachu where ID = @id"
                    cmd = New SQLiteCommand(sqlstr, cn)
                    cmd.Parameters.AddWithValue("@hachu", CStr(残発注数))
                    ' The item ID comes from the order row (Label9), not from Label3.
                    cmd.Parameters.AddWithValue("@id", CLng(Label9.Text))
                    ' The UPDATE and the DELETE run on separate opens with no transaction, so an
                    ' exception in the DELETE comes after the 発注数 change has already been written.
                    cmd.ExecuteNonQuery()
                    cn.Close()
                    cn.Open()
                    sqlstr2 = " DELETE FROM 発注 WHERE ID = @orderId"
                    cmd = New SQLiteCommand(sqlstr2, cn)
                    cmd.Parameters.AddWithValue("@orderId", Label8.Text)
                    cmd.ExecuteNonQuery()
                    cn.Close()

                    ' Drops the cancelled order from the bound list to match the row just deleted
                    ' in the database.
                    For Each row In DataGridView3.SelectedRows
                        If Not row.IsNewRow Then
                            BindingSource3.RemoveAt(row.Index)  'データ側から消す（Mono ではグリッドの行を消してもデータに残る）
                        End If
                    Next
                    If DataGridView3.CurrentRow IsNot Nothing Then BindingSource3.Position = DataGridView3.CurrentRow.Index  '選んだ行にデータ側を合わせる（Mono では消した後の位置が一行ずれる）
                    品目set.Clear()

                    ' Reloading 品目 rebinds grid 1, so Label11 and Label12 show the new counts.
                    cn.Open()
                    dadp = New SQLiteDataAdapter("SELECT * FROM 品目 WHERE 在庫数 NOT IN ('') ORDER BY 品目 ASC", cn)
                    dadp.Fill(品目set, "t_品目")
                    BindingSource1.DataSource = 品目set.Tables("t_品目")
                    DataGridView1.DataSource = BindingSource1
                    cn.Close()
                    MessageBox.Show("発注のキャンセル処理を実行しました。", "キャンセル処理", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Catch ex As Exception
                    MessageBox.Show("発注のキャンセル処理に失敗しました。", "エラーコード：F_商品仕入_発注キャンセルTSMI-C", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    cn.Close()
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Removes "/" and then formats by length: 4 chars give "1234/", 6 give "1234/56", and 8 give
    ''' "1234/56/78". Any other length returns the input unchanged, slashes included. Digits are not
    ''' checked as a real date.
    ''' </summary>
    Function SetDateStyle(myStr As String) As String
        Dim myStrDate As String
        Dim tmp As String
        tmp = Replace(myStr, "/", "")

        If Len(tmp) = 4 Then
            myStrDate = tmp.Substring(0, 4) & "/"
        ElseIf Len(tmp) = 6 Then
            myStrDate = tmp.Substring(0, 4) & "/" & tmp.Substring(4, 2)
        ElseIf Len(tmp) = 8 Then
            myStrDate = tmp.Substring(0, 4) & "/" & tmp.Substring(4, 2) & "/" & tmp.Substring(6, 2)
        Else
            myStrDate = myStr
        End If

        SetDateStyle = myStrDate
    End Function

    Private Sub 上記の日付で仕入処理ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 上記の日付で仕入処理ToolStripMenuItem.Click
        ' 発注_の未選択
        If Label8.Text = "ID" Or DataGridView3.RowCount = 0 Then
            MessageBox.Show("発注情報が選択されていません。", "仕入処理", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            ' Only exactly eight characters are accepted, and the result in Label14 is what gets
            ' stored as 仕入日.
            If ToolStripTextBox1.TextLength = 8 Then
                Label14.Text = SetDateStyle(ToolStripTextBox1.Text)
            Else
                MessageBox.Show("YYYYMMDD の形式で入力してください。" & vbNewLine & "例：20160101", "仕入処理", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub '処理を抜ける
            End If
            Dim 確認 = MessageBox.Show("[ " & Label14.Text & " ] で仕入処理を実行します。", "仕入処理", MessageBoxButtons.OKCancel, MessageBoxIcon.Information)
            If 確認 <> DialogResult.Cancel Then
                Dim 在庫数 As Integer
                Dim 数量 As Integer
                Dim 発注数 As Integer
                Dim sqlstr As String
                Dim sqlstr2 As String
                Dim sqlstr3 As String
                Dim row As DataGridViewRow
                在庫数 = Integer.Parse(Label11.Text)
                数量 = Integer.Parse(Label13.Text) ' 発注数
                数量 = 在庫数 + 数量
                発注数 = Integer.Parse(Label12.Text) ' 発注数
                発注数 = 発注数 - Integer.Parse(Label13.Text)

                Try
                    ' UPDATE, INSERT and DELETE each run on their own open with no transaction, so
                    ' a failure partway leaves the earlier statements applied.
                    cn.Open()
                    sqlstr = "UPDATE 品目 set '在庫数' = @zaiko, '発注数' = @hachu where ID = @id"
                    cmd = New SQLiteCommand(sqlstr, cn)
                    cmd.Parameters.AddWithValue("@zaiko", CStr(数量))
                    cmd.Parameters.AddWithValue("@hachu", CStr(発注数))
                    cmd.Parameters.AddWithValue("@id", CLng(Label9.Text))
                    cmd.ExecuteNonQuery()
                    cn.Close()
                    cn.Open()
                    ' The new purchase starts with 残数 equal to the ordered quantity and takes its
                    ' price and supplier from the order row.
                    sqlstr2 = "INSERT INTO 仕入('品目ID','仕入日','仕入額','数量','残数','仕入先') VALUES(@itemId,@date,@price,@qty,@remain,@supplier)"
                    cmd = New SQLiteCommand(sqlstr2, cn)
                    cmd.Parameters.AddWithValue("@itemId", Label9.Text)
                    cmd.Parameters.AddWithValue("@date", Label14.Text)
                    cmd.Parameters.AddWithValue("@price", Label15.Text)
                    cmd.Parameters.AddWithValue("@qty", Label13.Text)
                    cmd.Parameters.AddWithValue("@remain", Label13.Text)
                    cmd.Parameters.AddWithValue("@supplier", Label16.Text)
                    cmd.ExecuteNonQuery()
                    cn.Close()
                    cn.Open()
                    sqlstr3 = " DELETE FROM 発注 WHERE ID = @orderId"
                    cmd = New SQLiteCommand(sqlstr3, cn)
                    cmd.Parameters.AddWithValue("@orderId", Label8.Text)
                    cmd.ExecuteNonQuery()
                    cn.Close()

                    For Each row In DataGridView3.SelectedRows
                        If Not row.IsNewRow Then
                            BindingSource3.RemoveAt(row.Index)  'データ側から消す（Mono ではグリッドの行を消してもデータに残る）
                        End If
                    Next
                    品目set.Clear()
                    ' Clearing Label3 makes the rebinding during the reload register as a change,
                    ' so the 仕入 and 発注 grids are read again even for the same item.
                    Label3.Text = "" '空にして読み込み後に仕入一覧を読み直す

                    cn.Open()
                    dadp = New SQLiteDataAdapter("SELECT * FROM 品目 WHERE 在庫数 NOT IN ('') ORDER BY 品目 ASC", cn)
                    dadp.Fill(品目set, "t_品目")
                    BindingSource1.DataSource = 品目set.Tables("t_品目")
                    DataGridView1.DataSource = BindingSource1
                    cn.Close()
                Catch ex As Exception
                    MessageBox.Show("仕入処理に失敗しました。", "エラーコード：F_商品仕入_CMS-C", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    cn.Close()
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only re-enables the form; nothing is reloaded after the ID selection window closes.
    ''' </summary>
    Private Sub f1_closed(sender As Object, e As FormClosedEventArgs) '子フォームが閉じた後
        Me.Enabled = True '親フォームを有効化
    End Sub
    Private Sub TextBox3_DoubleClick(sender As Object, e As EventArgs) Handles TextBox3.DoubleClick
        Dim f As New F_管理ID選択
        AddHandler f.FormClosed, AddressOf f1_closed
        ' Sets the child's Label2 to this form's name before showing it non-modally with this form
        ' as owner.
        f.Label2.Text = "商品仕入"
        Me.Enabled = False
        f.Show(Me)
    End Sub

    Private Sub 上記の数量を破棄ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 上記の数量を破棄ToolStripMenuItem.Click
        ' 仕入の未選択
        If DataGridView2.RowCount = 0 Then
            MessageBox.Show("仕入情報がありません。", "仕入破棄", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            Dim 残数 As Integer = 0
            Dim 破棄数 As Integer = 0
            Dim 在庫数 As Integer = 0
            ' Compares the label's literal text with "破棄". Otherwise Label20 holds a numeric count
            ' or is empty.
            If Label20.Text = "破棄" Then
                MessageBox.Show("この仕入は既に破棄されています。", "仕入破棄", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ElseIf Label19.Text <= 0 Then
                MessageBox.Show("この仕入は残数がありません。", "仕入破棄", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Else
                残数 = CInt(Label19.Text - ToolStripTextBox2.Text) '仕入差し引き残り
                ' A negative result means the request is larger than what remains of this
                ' purchase.
                If 残数 <= -1 Then
                    MessageBox.Show("残数を超過しています。" & vbNewLine & "残数以内で破棄登録を実行してください。", "仕入破棄", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Else
                    在庫数 = CInt(Label11.Text - ToolStripTextBox2.Text) '在庫差し引き残り
                    If 在庫数 <= -1 Then
                        MessageBox.Show("在庫情報が間違っています。" & vbNewLine & "先に在庫、または残数を調節してください。", "仕入破棄", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Else
                        Try
                            Dim sqlstr As String
                            破棄数 = Integer.Parse(ToolStripTextBox2.Text)
                            ' Adds this discard to any earlier discard on the same purchase. A
                            ' previous 2 plus a new 3 is stored as 5.
                            If Label20.Text <> "" Then
                                Dim 重複破棄数 = Integer.Parse(Label20.Text)
                                破棄数 = 破棄数 + 重複破棄数
                            End If

                            ' Stock is updated on the item (Label3) and 残数/破棄 on the purchase
                            ' (Label17) within one open.
                            cn.Open()
                            sqlstr = "UPDATE 品目 set '在庫数' = @zaiko where ID = @id"
                            cmd = New SQLiteCommand(sqlstr, cn)
                            cmd.Parameters.AddWithValue("@zaiko", CStr(在庫数))
                            cmd.Parameters.AddWithValue("@id", CLng(Label3.Text))
                            cmd.ExecuteNonQuery()
                            sqlstr = "UPDATE 仕入 set '残数' = @zansu ,'破棄' = @haki where ID = @id"
                            cmd = New SQLiteCommand(sqlstr, cn)
                            cmd.Parameters.AddWithValue("@zansu", CStr(残数))
                            cmd.Parameters.AddWithValue("@haki", CStr(破棄数))
                            cmd.Parameters.AddWithValue("@id", CLng(Label17.Text))
                            cmd.ExecuteNonQuery()
                            cn.Close()
                            Dim i As Integer
                            ' Saves grid 1's current row so it can be selected again after the
                            ' reload, falling back to 0 when there is no current cell.
                            Try
                                i = DataGridView1.CurrentCell.RowIndex
                            Catch ex As Exception
                                i = 0
                            End Try
                            品目set.Clear()
                            cn.Open()
                            dadp = New SQLiteDataAdapter("SELECT * FROM 品目 WHERE 在庫数 NOT IN ('') ORDER BY 品目 ASC", cn)
                            dadp.Fill(品目set, "t_品目")
                            BindingSource1.DataSource = 品目set.Tables("t_品目")
                            DataGridView1.DataSource = BindingSource1
                            cn.Close()

                            ' 再検索
                            仕入set.Clear()
                            cn.Open()
                            dadp = New SQLiteDataAdapter("SELECT * FROM 仕入 WHERE 品目ID = @itemId ORDER BY 仕入日 DESC", cn)
                            dadp.SelectCommand.Parameters.AddWithValue("@itemId", Label3.Text)
                            dadp.Fill(仕入set, "t_仕入")
                            BindingSource2.DataSource = 仕入set.Tables("t_仕入")
                            DataGridView2.DataSource = BindingSource2
                            cn.Close()

                            ' Column 1 is used because column 0 is hidden, and a hidden cell
                            ' cannot be made the current cell.
                            DataGridView1.CurrentCell = DataGridView1(1, i)
                            MessageBox.Show("仕入を破棄しました。", "仕入破棄", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Catch ex As Exception
                            cn.Close()
                            MessageBox.Show("仕入破棄に失敗しました。", "エラーコード：F_商品仕入_破棄TSMI-C", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End Try
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub Label19_TextChanged(sender As Object, e As EventArgs) Handles Label19.TextChanged
        ' Whenever the current purchase changes, the discard box defaults to its full 残数.
        ' "Label19" and "0" both become "0".
        If Label19.Text = "Label19" Or Label19.Text = "0" Then
            ToolStripTextBox2.Text = "0"
        Else
            ToolStripTextBox2.Text = Label19.Text
        End If
        ' A "0" set above is cleared at once by the box's TextChanged, so an empty box is the zero case.
        If ToolStripTextBox2.Text = "" Then
            上記の数量を破棄ToolStripMenuItem.Enabled = False
        Else
            上記の数量を破棄ToolStripMenuItem.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Setting "0" is turned into Clear, which raises this event again with empty text and disables
    ''' the discard item, so zero is never submitted.
    ''' </summary>
    Private Sub ToolStripTextBox2_TextChanged(sender As Object, e As EventArgs) Handles ToolStripTextBox2.TextChanged
        If ToolStripTextBox2.Text = "" Then
            上記の数量を破棄ToolStripMenuItem.Enabled = False
        ElseIf ToolStripTextBox2.Text = "0" Then
            ToolStripTextBox2.Clear()
        Else
            上記の数量を破棄ToolStripMenuItem.Enabled = True
        End If
    End Sub

    Private Sub ContextMenuStrip3_Opening(sender As Object, e As CancelEventArgs) Handles ContextMenuStrip3.Opening
        ' Both purchase actions are offered only when grid 2 has rows.
        If DataGridView2.Rows.Count > 0 Then
            仕入追加ToolStripMenuItem.Enabled = True
            破棄ToolStripMenuItem.Enabled = True
        Else
            仕入追加ToolStripMenuItem.Enabled = False
            破棄ToolStripMenuItem.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' The child's controls follow the current 仕入 row through BindingSource2 and the item's 在庫数
    ''' through BindingSource1. f_closed reloads everything once the child closes.
    ''' </summary>
    Private Sub 仕入追加ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 仕入追加ToolStripMenuItem.Click
        Dim f As New F_追加仕入

        AddHandler f.FormClosed, AddressOf f_closed
        f.Label11.DataBindings.Add(New Binding("Text", BindingSource2, "ID"))
        f.Label5.DataBindings.Add(New Binding("Text", BindingSource2, "品目ID"))
        f.Label6.DataBindings.Add(New Binding("Text", BindingSource2, "残数"))
        f.TextBox3.DataBindings.Add(New Binding("Text", BindingSource2, "仕入額"))
        f.Label10.DataBindings.Add(New Binding("Text", BindingSource2, "仕入額"))
        f.TextBox2.DataBindings.Add(New Binding("Text", BindingSource2, "仕入先"))
        f.Label9.DataBindings.Add(New Binding("Text", BindingSource2, "数量"))
        f.Label12.DataBindings.Add(New Binding("Text", BindingSource1, "在庫数"))
        Me.Enabled = False
        f.Show()
    End Sub

    Private Sub ContextMenuStrip2_Opening(sender As Object, e As CancelEventArgs) Handles ContextMenuStrip2.Opening
        ' Both order actions are offered only when the order grid has rows.
        If DataGridView3.Rows.Count <= 0 Then
            ToolStripMenuItem1.Enabled = False
            発注キャンセルToolStripMenuItem.Enabled = False
        Else
            ToolStripMenuItem1.Enabled = True
            発注キャンセルToolStripMenuItem.Enabled = True
        End If
    End Sub

End Class
