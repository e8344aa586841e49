' Cancels lines of one sales order: on load it fills DataGridView1 with the order's 受注明細 rows.
' Hidden labels bound to BindingSource1 carry the current row's ID, item ID, purchase ID and
' quantity. Cancelling one line or the whole order puts that quantity back on the item's 在庫数 and
' the purchase's 残数, then deletes the detail row, and a whole-order cancel also deletes the 受注
' row. When the form closes, the remaining lines are summed and the totals written back to the 受注
' row. Every handler shares the one connection `cn` and opens and closes it around each step, so
' two handlers must not hold it open at the same time.
Imports System.Data.SQLite

Public Class F_受注キャンセル

    ''' <summary>
    ''' One connection shared by every handler; it is opened and closed per operation, and calling
    ''' Open while it is already open throws.
    ''' </summary>
    Dim cn As New SQLiteConnection("Data Source = data.db")
    Dim dadp As SQLiteDataAdapter
    ''' <summary>
    ''' Each DataSet holds a single table under the name used in Fill and in BindingSource lookups.
    ''' </summary>
    Dim 受注明細set As New DataSet("t_受注明細")
    Dim 品目set As New DataSet("t_品目")
    Dim 仕入set As New DataSet("t_仕入")
    Dim cmd As SQLiteCommand
    Private Sub F_受注キャンセル_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The hidden labels act as variables; the click handlers read values such as item ID and
        ' quantity from their Text.
        Label1.Hide()   '  受注ID
        Label2.Hide()  ' 受注明細ID
        Label7.Hide()  '品目ID
        Label8.Hide()  ' 在庫数
        Label9.Hide()  ' _残数
        Label10.Hide() ' 仕入ID
        Label11.Hide() ' 数量
        Label12.Hide() '合金額
        Label13.Hide() ' 合消費税
        Label14.Hide() ' 合仕入額
        Label15.Hide() ' 合外注費
        Label16.Hide() ' 合仲介金


        DataGridView1.RowTemplate.Height = 30


        'まずは受注明細を全てデータグリッドに表示する(多分Loadで良い)
        cn.Open()
        ' The order key is whatever text Label1 holds when the form loads; only that order's
        ' detail lines are loaded.
        dadp = New SQLiteDataAdapter("SELECT * FROM 受注明細 WHERE 受注ID = @id", cn)
        dadp.SelectCommand.Parameters.AddWithValue("@id", Label1.Text)
        dadp.Fill(受注明細set, "t_受注明細")
        BindingSource1.DataSource = 受注明細set.Tables("t_受注明細")
        DataGridView1.DataSource = BindingSource1
        cn.Close()
        'bindingsourceにバインド風表示
        Label2.DataBindings.Add(New Binding("Text", BindingSource1, "ID"))
        ' These bindings follow BindingSource1's current row, so selecting another grid row
        ' changes the hidden IDs and quantity the cancel handlers use.
        Label7.DataBindings.Add(New Binding("Text", BindingSource1, "品目ID"))
        Label10.DataBindings.Add(New Binding("Text", BindingSource1, "仕入ID"))
        Label11.DataBindings.Add(New Binding("Text", BindingSource1, "数量"))

        'データグリッドを表示整形する
        DataGridView1.Columns(0).Visible = False
        ' Column indexes are positional, so hiding and widths depend on the column order of 受注明細.
        DataGridView1.Columns(1).Visible = False
        DataGridView1.Columns(2).Visible = False
        DataGridView1.Columns(11).Visible = False
        DataGridView1.Columns(12).Visible = False
        DataGridView1.Columns(13).Visible = False
        DataGridView1.Columns(15).Visible = False
        DataGridView1.Columns(1).Width = 100
        DataGridView1.Columns(3).Width = 270
        DataGridView1.Columns(4).Width = 65
        DataGridView1.Columns(5).Width = 40
        DataGridView1.Columns(6).Width = 80
        DataGridView1.Columns(7).Width = 65
        DataGridView1.Columns(8).Width = 65
        DataGridView1.Columns(9).Width = 65
        DataGridView1.Columns(10).Width = 65
        DataGridView1.Columns(14).Width = 80

    End Sub

    Private Sub キャンセルToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles キャンセルToolStripMenuItem.Click
        ' Label2 is compared with "ID", which is treated as the marker for having no bound detail
        ' row.
        If (Label2.Text = "ID") Or (DataGridView1.RowCount = 0) Then  'label2.text = 受注明細テーブルのid
            MessageBox.Show("キャンセルする明細がありません。", "キャンセル", MessageBoxButtons.OK, MessageBoxIcon.Error)
        ElseIf DataGridView1.RowCount = 1 Then
            ' The last remaining line cannot be cancelled alone; removing it here would leave an
            ' order with no lines, so the whole-order button must be used.
            MessageBox.Show("全ての明細をキャンセルする場合は、全キャンセルを実行してください。", "キャンセル", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Else
            If MessageBox.Show("この明細をキャンセルします。", "キャンセル", MessageBoxButtons.OKCancel, MessageBoxIcon.Information) = DialogResult.OK Then

                cn.Open()


                Try
                    'まずは品目テーブルに明細葉の数量を返す
                    '型の変換も必要かもしれない。
                    '品目テーブルから現在の在庫数を持ってくる  DataGridView2　にデータ取得
                    If DataGridView2.RowCount <> 0 Then BindingSource2.RemoveAt(0)
                    ' BindingSource2.RemoveAt(0) on the line above drops the previously loaded
                    ' row, so after Fill the table holds only this item and Label8 binds to it.
                    ' The item is queried again here because Label7_TextChanged does not fire if
                    ' the ID is unchanged.
                    dadp = New SQLiteDataAdapter("SELECT * FROM 品目 WHERE ID = @id", cn)
                    dadp.SelectCommand.Parameters.AddWithValue("@id", Label7.Text)
                    dadp.Fill(品目set, "t_品目")
                    BindingSource2.DataSource = 品目set.Tables("t_品目")
                    DataGridView2.DataSource = BindingSource2
                    Label8.DataBindings.Clear()
                    Label8.DataBindings.Add(New Binding("Text", BindingSource2, "在庫数"))  'label8に品目テーブルから在庫数を取得

                    '同様に残数を持ってくる
                    If DataGridView3.RowCount <> 0 Then BindingSource3.RemoveAt(0)
                    dadp = New SQLiteDataAdapter("SELECT * FROM 仕入 WHERE ID = @id", cn)
                    dadp.SelectCommand.Parameters.AddWithValue("@id", Label10.Text)
                    dadp.Fill(仕入set, "t_仕入")
                    BindingSource3.DataSource = 仕入set.Tables("t_仕入")
                    DataGridView3.DataSource = BindingSource3
                    Label9.DataBindings.Clear()
                    Label9.DataBindings.Add(New Binding("Text", BindingSource3, "残数"))  'label9に仕入テーブルから残数を取得


                    'キャンセルした数を在庫数に足して＜残数に返して＞アップデート
                    If Label8.Text <> "" Then
                        ' Example: 在庫数 10, 残数 2 and a cancelled 数量 of 3 write 13 and 5. If the
                        ' item row was not found, Label8 is empty and the stock return is skipped,
                        ' but the detail row is still deleted.
                        Dim ZAIKO As Integer = CInt(Label8.Text)
                        Dim ZANSUU As Integer = CInt(Label9.Text)
                        Dim su As Integer = CInt(Label11.Text)
                        Dim SQL = "UPDATE " & "品目" & " set " & "'在庫数'" & " = @val where ID = @id"
                        cmd = New SQLiteCommand(SQL, cn)
                        cmd.Parameters.AddWithValue("@val", CStr(ZAIKO + su))
                        cmd.Parameters.AddWithValue("@id", Label7.Text)
                        cmd.ExecuteNonQuery()
                        SQL = "UPDATE " & "仕入" & " set " & "'残数'" & " = @val where ID = @id"
                        cmd = New SQLiteCommand(SQL, cn)
                        cmd.Parameters.AddWithValue("@val", CStr(ZANSUU + su))
                        cmd.Parameters.AddWithValue("@id", Label10.Text)
                        cmd.ExecuteNonQuery()
                    End If


                    '明細をキャンセルする
                    '各テキストボックスの値＝受注明細テーブルの明細葉のidを消す
                    Dim br As String
                    ' The delete uses the detail row ID in Label2, which is the row the stock
                    ' return was computed from.
                    br = " DELETE FROM 受注明細 WHERE ID = @id"
                    cmd = New SQLiteCommand(br, cn)
                    cmd.Parameters.AddWithValue("@id", Label2.Text)
                    cmd.ExecuteNonQuery()
                    ' The connection must be closed before the grid removal below: removing a row
                    ' moves the bindings, which changes Label7 and Label10 and fires their
                    ' TextChanged handlers, and those call cn.Open.
                    cn.Close()

                    'データグリッドから第明細を削除
                    For Each r As DataGridViewRow In DataGridView1.SelectedRows
                        '選択なのに最後行がSELECTされてる場合のガード
                        If False = r.IsNewRow Then
                            'データ側から消す（Mono ではグリッドの行を消してもデータに残る）
                            BindingSource1.RemoveAt(r.Index)
                        End If
                    Next

                    MessageBox.Show("明細をキャンセルしました。", "キャンセル", MessageBoxButtons.OK, MessageBoxIcon.Information)

                Catch ex As Exception
                    ' Closing here lets the next attempt or a TextChanged handler open the
                    ' connection again.
                    cn.Close()
                    MessageBox.Show("明細を消去できませんでした。", "エラーコード：F_キャンセル_削除TSMI-C", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        ' The confirmation defaults to the second button (Cancel), so pressing Enter does not
        ' cancel the whole order.
        If MessageBox.Show("このをキャンセルします。", "キャンセル", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button2) = DialogResult.OK Then


            ' Each pass handles the first grid row and then removes it from BindingSource1. This
            ' shrinks RowCount, which is what ends the loop.
            Do 'データグリッド1に行があるうちは continue。処理としては上から1行を削除するのを繰り返す
                Try

                    'まずは品目テーブルに明細葉の数量を返す
                    DataGridView1.CurrentCell = DataGridView1(3, 0)


                    '品目テーブルから現在の在庫数を持ってくる  DataGridView2　にデータ取得
                    If DataGridView2.RowCount <> 0 Then BindingSource2.RemoveAt(0)
                    ' DataGridView1's CurrentCell is set to row 0 on a visible column (3), since
                    ' columns 0–2 are hidden; this moves the bindings to the first line. This Fill
                    ' runs while cn is closed, and the data adapter opens and closes the
                    ' connection itself in that case.
                    dadp = New SQLiteDataAdapter("SELECT * FROM 品目 WHERE ID = @id", cn)
                    dadp.SelectCommand.Parameters.AddWithValue("@id", Label7.Text)
                    dadp.Fill(品目set, "t_品目")
                    BindingSource2.DataSource = 品目set.Tables("t_品目")
                    DataGridView2.DataSource = BindingSource2
                    Label8.DataBindings.Clear()
                    Label8.DataBindings.Add(New Binding("Text", BindingSource2, "在庫数"))  'label8に品目テーブルから在庫数を取得

                    '同様に残数を持ってくる
                    'データグリッドの更新
                    If DataGridView3.RowCount <> 0 Then BindingSource3.RemoveAt(0)

                    ' From here the connection stays open for the rest of the iteration's queries
                    ' and updates.
                    cn.Open()
                    dadp = New SQLiteDataAdapter("SELECT * FROM 仕入 WHERE ID = @id", cn)
                    dadp.SelectCommand.Parameters.AddWithValue("@id", Label10.Text)
                    dadp.Fill(仕入set, "t_仕入")
                    BindingSource3.DataSource = 仕入set.Tables("t_仕入")
                    DataGridView3.DataSource = BindingSource3
                    Label9.DataBindings.Clear()
                    Label9.DataBindings.Add(New Binding("Text", BindingSource3, "残数"))  'label9に仕入テーブルから残数を取得

                    'キャンセルした数を在庫数に足して＜残数に返して＞アップデート
                    If Label8.Text <> "" Then
                        Dim ZAIKO As Integer = CInt(Label8.Text)
                        Dim ZANSUU As Integer = CInt(Label9.Text)
                        Dim su As Integer = CInt(Label11.Text)
                        Dim SQL = "UPDATE " & "品目" & " set " & "'在庫数'" & " = @val where ID = @id"
                        cmd = New SQLiteCommand(SQL, cn)
                        cmd.Parameters.AddWithValue("@val", CStr(ZAIKO + su))
                        cmd.Parameters.AddWithValue("@id", Label7.Text)
                        cmd.ExecuteNonQuery()
                        SQL = "UPDATE " & "仕入" & " set " & "'残数'" & " = @val where ID = @id"
                        cmd = New SQLiteCommand(SQL, cn)
                        cmd.Parameters.AddWithValue("@val", CStr(ZANSUU + su))
                        cmd.Parameters.AddWithValue("@id", Label10.Text)
                        cmd.ExecuteNonQuery()
                    End If

                    '各テキストボックスの値＝受注明細テーブルの明細葉のidを消す
                    Dim br As String
                    ' Deletes the detail row whose ID the bindings took from the first grid row.
                    br = " DELETE FROM 受注明細 WHERE ID = @id"
                    cmd = New SQLiteCommand(br, cn)
                    cmd.Parameters.AddWithValue("@id", Label2.Text)
                    cmd.ExecuteNonQuery()
                    ' Closed before removing the grid row for the same reason as in the
                    ' single-line cancel: the binding change fires TextChanged handlers that open
                    ' cn.
                    cn.Close()

                    'データグリッドから第明細を削除
                    For Each r As DataGridViewRow In DataGridView1.SelectedRows
                        '選択なのに最後行がSELECTされてる場合のガード
                        If False = r.IsNewRow Then
                            'データ側から消す（Mono ではグリッドの行を消してもデータに残る）
                            BindingSource1.RemoveAt(r.Index)
                        End If
                    Next

                Catch ex As Exception
                    ' On failure the loop is left through Exit Sub. The 受注 row is then not deleted
                    ' and Me.Close is skipped, so lines already cancelled stay cancelled and the
                    ' form remains open.
                    cn.Close()
                    MessageBox.Show("をキャンセルできませんでした。", "エラーコード：F_キャンセル_B1-C", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub

                End Try

            Loop Until DataGridView1.RowCount = 0 'データグリッドに行がある間は続ける

            ' Reached only after every detail line was removed, so the order header is deleted
            ' last.
            cn.Open()
            '受注IDをキーに受注テーブルの伝票葉を消す

            Dim br2 As String
            br2 = " DELETE FROM 受注 WHERE 受注ID = @id"
            cmd = New SQLiteCommand(br2, cn)
            cmd.Parameters.AddWithValue("@id", Label1.Text)
            cmd.ExecuteNonQuery()
            cn.Close()


            MessageBox.Show("をキャンセルしました。", "キャンセル", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End If
        ' Runs whether the dialog returned OK or Cancel, so declining the confirmation also closes
        ' the form.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Keeps the item row and the Label8 binding in step with the current detail row whenever the
    ''' bound item ID changes, including while bindings are first set up on load.
    ''' </summary>
    Private Sub Label7_TextChanged(sender As Object, e As EventArgs) Handles Label7.TextChanged
        '品目テーブル再取得
        If DataGridView2.RowCount <> 0 Then BindingSource2.RemoveAt(0)
        cn.Open()
        dadp = New SQLiteDataAdapter("SELECT * FROM 品目 WHERE ID = @id", cn)
        dadp.SelectCommand.Parameters.AddWithValue("@id", Label7.Text)
        dadp.Fill(品目set, "t_品目")
        BindingSource2.DataSource = 品目set.Tables("t_品目")
        DataGridView2.DataSource = BindingSource2
        cn.Close()
        Label8.DataBindings.Clear()
        Label8.DataBindings.Add(New Binding("Text", BindingSource2, "在庫数"))
    End Sub

    ''' <summary>
    ''' Same as the item refresh, for the purchase row and the Label9 (残数) binding.
    ''' </summary>
    Private Sub Label10_TextChanged(sender As Object, e As EventArgs) Handles Label10.TextChanged
        '仕入テーブル再取得
        If DataGridView3.RowCount <> 0 Then BindingSource3.RemoveAt(0)
        cn.Open()
        dadp = New SQLiteDataAdapter("SELECT * FROM 仕入 WHERE ID = @id", cn)
        dadp.SelectCommand.Parameters.AddWithValue("@id", Label10.Text)
        dadp.Fill(仕入set, "t_仕入")
        BindingSource3.DataSource = 仕入set.Tables("t_仕入")
        DataGridView3.DataSource = BindingSource3
        cn.Close()
        Label9.DataBindings.Clear()
        Label9.DataBindings.Add(New Binding("Text", BindingSource3, "残数"))

    End Sub

    ''' <summary>
    ''' After the form closes, the order totals are recomputed from the lines still in the grid. If
    ''' every line was cancelled, RowCount is 0 and nothing is written, since the 受注 row was already
    ''' deleted.
    ''' </summary>
    Private Sub F_受注キャンセル_Closed(sender As Object, e As EventArgs) Handles MyBase.Closed


        If DataGridView1.RowCount = 0 Then
            Exit Sub
        Else

            Try
                ' Each column is summed row by row; for example, 小計金額 values 1000 and 2500 give
                ' 3500. 仕入額 and 外注費 are summed as Double, while the other columns are summed as
                ' Integer.
                Dim shoukei As Integer
                Dim kingaku As Integer = 0
                For Each row As DataGridViewRow In DataGridView1.Rows
                    shoukei = row.Cells("小計金額").Value
                    kingaku += shoukei
                Next
                Label12.Text = kingaku.ToString

                Dim zei As Integer
                Dim shouhizei As Integer = 0
                For Each row As DataGridViewRow In DataGridView1.Rows
                    zei = row.Cells("消費税額").Value
                    shouhizei += zei
                Next
                Label13.Text = shouhizei.ToString

                Dim siireGaku As Double
                Dim siire As Double = 0
                For Each row As DataGridViewRow In DataGridView1.Rows
                    siireGaku = row.Cells("仕入額").Value
                    siire += siireGaku
                Next
                Label14.Text = siire.ToString

                Dim gaityuHi As Double
                Dim gaityu As Double = 0
                For Each row As DataGridViewRow In DataGridView1.Rows
                    gaityuHi = row.Cells("外注費").Value
                    gaityu += gaityuHi
                Next
                Label15.Text = gaityu.ToString

                Dim tyukaiKin As Integer
                Dim tyukai As Integer = 0
                For Each row As DataGridViewRow In DataGridView1.Rows
                    tyukaiKin = row.Cells("仲介金").Value
                    tyukai += tyukaiKin
                Next
                Label16.Text = tyukai.ToString

                cn.Open()
                ' The totals are passed as the label strings they were just written to, keyed by
                ' the order ID in Label1.
                Dim SQL = "UPDATE " & "受注" & " set " & "'合計金額'" & " = @kingaku ," & "'合計消費税'" & " = @zei ," & "'合計仕入額'" & " = @siire ," & "'合計外注費'" & " = @gaityu ," & "'合計仲介金'" & " = @tyukai where 受注ID = @id"
                cmd = New SQLiteCommand(SQL, cn)
                cmd.Parameters.AddWithValue("@kingaku", Label12.Text)
                cmd.Parameters.AddWithValue("@zei", Label13.Text)
                cmd.Parameters.AddWithValue("@siire", Label14.Text)
                cmd.Parameters.AddWithValue("@gaityu", Label15.Text)
                cmd.Parameters.AddWithValue("@tyukai", Label16.Text)
                cmd.Parameters.AddWithValue("@id", Label1.Text)
                cmd.ExecuteNonQuery()
                cn.Close()

            Catch ex As Exception

                ' A failure here only reports the error. The form is already closed, so the totals
                ' stay as they were.
                MessageBox.Show("情報を更新できませんでした。", "エラーコード：F_-f_closed", MessageBoxButtons.OK, MessageBoxIcon.Error)
                cn.Close()
            End Try
        End If
    End Sub

End Class
