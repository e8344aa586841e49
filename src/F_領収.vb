' Lists invoice (請求) rows whose 状況 is '領収', lets the user narrow them by the combo box or by text
' search, shows the order lines (受注明細) of the selected row, and opens the receipt or delivery-note
' forms or writes a delivery date. On load, the customer list fills ComboBox1, and clearing its
' text runs ComboBox1_TextChanged, which queries 請求 into 請求set and binds it through BindingSource1
' to DataGridView1 and the hidden labels. The label bound to 受注ID raises Label3_TextChanged, which
' loads that order's lines into DataGridView2. Text search only filters the DataView already in
' memory, with no new query. Every handler shares cn and dadp and opens and closes cn around each
' use, so cn must be closed before any handler calls cn.Open.
Imports System.Data.SQLite
Public Class F_領収
    ''' <summary>
    ''' A relative Data Source resolves data.db against the process working directory. This one
    ''' connection is shared by every handler below.
    ''' </summary>
    Dim cn As SQLiteConnection = New SQLiteConnection("Data Source = data.db") ' 要接続
    ''' <summary>
    ''' Replaced by a new adapter for each query, so it only ever holds the last SELECT.
    ''' </summary>
    Dim dadp As SQLiteDataAdapter
    Dim 請求set As New DataSet("t_請求") ' t_請求データセット 接続切断してもデータを保持する機能
    Dim 受注明細set As New DataSet("t_受注明細") ' t_受注明細データセット 接続切断してもデータを保持する機能
    Dim 受注元set As New DataSet("t_受注元") ' t_受注元データセット 接続切断してもデータを保持する機能
    ''' <summary>
    ''' Reused for both UPDATE statements in the delivery-date handler.
    ''' </summary>
    Dim cmd As SQLiteCommand

    ' 納品書フォームへ追加メニュー数値受付制限
    ''' <summary>
    ''' 数字のみ入力受付
    ''' </summary>
    Private Sub ToolStripTextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ToolStripTextBox1.KeyPress
        ' Asc gives the character code, where 48 to 57 are the digits 0 to 9 and 8 is Backspace.
        ' Only typed keys are filtered, and the delivery-date handler checks the length
        ' separately.
        Dim c As Integer = Asc(e.KeyChar)

        If (c < 48 Or c > 57) And c <> 8 Then '48～57と8以外は無効
            e.Handled = True
        End If
    End Sub

    ' F12押下
    ''' <summary>
    ''' F12が押されたら閉じる
    ''' </summary>
    Private Sub F_領収_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F12 Then
            Me.Close()
        End If
    End Sub

    ' フォームロード時
    ''' <summary>
    ''' フォームロード
    ''' </summary>
    Private Sub F_領収_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' These labels stay hidden and hold the current row's bound values, such as Label2 for ID
        ' and Label3 for 受注ID. Other handlers read them as state, and they compare the placeholder
        ' text to tell when nothing is bound yet.
        Label2.Hide()
        Label3.Hide()
        Label6.Hide()
        Label9.Hide()

        Label10.Hide()


        ' Label7 being visible marks an active text search. Button1 shows it, Button2 hides it,
        ' and the empty-result warnings only fire while it is shown.
        Label7.Visible = False

        ' 初期値設定として本日を代入
        Dim 日付 As String = Today.ToString("yyyyMMdd")
        ToolStripTextBox1.Text = 日付

        DataGridView1.RowTemplate.Height = 30 ' 行の高さを予め設定
        DataGridView2.RowTemplate.Height = 30 ' 明細の行の高さ

        ' Opened only for this one Fill and closed again straight away, so later handlers can open
        ' it themselves.
        cn.Open()
        dadp = New SQLiteDataAdapter("SELECT * FROM 受注元 ORDER BY 受注元 ASC", cn) 'アダプタにSQL文と接続情報設定
        dadp.Fill(受注元set, "t_受注元") '受注元データセットに追加
        BindingSource3.DataSource = 受注元set.Tables("t_受注元")
        cn.Close()

        ' テキストボックス、コンボボックス初期化
        ComboBox1.DataSource = BindingSource3
        ComboBox1.DisplayMember = "受注元"


        ' DataGridView1,2 外部キーを非表示にする
        DataGridView1.Columns(0).Visible = False

        DataGridView1.Columns(2).Visible = False '受注ID
        DataGridView1.Columns(4).Visible = False '請求書番号

        DataGridView1.Columns(5).Visible = False '領収書出力日

        DataGridView1.Columns(10).Visible = False '取引先ID

        DataGridView1.Columns(11).Visible = False '納品日

        DataGridView1.Columns(12).Visible = False '請求書出力日
        DataGridView1.Columns(13).Visible = False '納品書出力日

        ' Datagridviewカラム幅調整
        DataGridView1.Columns(1).Width = 95
        DataGridView1.Columns(3).Width = 95
        DataGridView1.Columns(6).Width = 200
        DataGridView1.Columns(7).Width = 38
        DataGridView1.Columns(8).Width = 75
        DataGridView1.Columns(9).Width = 100


        DataGridView2.Columns(0).Visible = False '明細ID
        DataGridView2.Columns(1).Visible = False '受注明細ID
        DataGridView2.Columns(2).Visible = False '請求書番号
        DataGridView2.Columns(11).Visible = False '単価(内)
        DataGridView2.Columns(12).Visible = False '納品日
        DataGridView2.Columns(13).Visible = False '領収日
        DataGridView2.Columns(15).Visible = False '単位ID

        DataGridView2.Columns(1).Width = 100
        DataGridView2.Columns(3).Width = 270
        DataGridView2.Columns(4).Width = 65
        DataGridView2.Columns(5).Width = 40
        DataGridView2.Columns(6).Width = 80
        DataGridView2.Columns(7).Width = 65
        DataGridView2.Columns(8).Width = 65
        DataGridView2.Columns(9).Width = 65
        DataGridView2.Columns(10).Width = 65
        DataGridView2.Columns(14).Width = 80

        ' An empty combo text runs ComboBox1_TextChanged again, and this time it loads every '領収'
        ' row with no status condition.
        ComboBox1.Text = ""
    End Sub

    ''' <summary>
    ''' 検索
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' The search runs only when at least one of the three boxes has text. Otherwise the view
        ' is left as it is.
        If TextBox2.TextLength <> 0 OrElse TextBox3.TextLength <> 0 OrElse TextBox1.TextLength <> 0 Then
            ' The placeholder text is cleared so that an unset 取引先ID puts no limit on the filter.
            If Label6.Text = "取引先ID" Then
                Label6.Text = ""
            End If

            ' TextBox2 is locked and shown pink while a search is applied. Button2 unlocks it and
            ' restores the yellow colour.
            TextBox2.ReadOnly = True
            TextBox2.BackColor = Color.Pink

            ' 抽出、フィルタ
            Dim dv As DataView
            ' A BindingSource over a DataTable works on the table's DefaultView, so the filter set
            ' here changes both the grid and the bound labels without a new query. The cast needs
            ' BindingSource1.DataSource to be the DataTable assigned in ComboBox1_TextChanged.
            dv = DirectCast(BindingSource1.DataSource, DataTable).DefaultView
            ' The filter is cleared and then rebuilt from all four values, each text first passed
            ' through 検索語. For example, with Label6 empty and only TextBox3 set to 12, the
            ' expression starts ('' = '' Or ...), which is true, and then needs 受注ID LIKE '%12%',
            ' while the other two LIKE '%%' tests do not narrow the rows.
            dv.RowFilter = ""

            ' The picked 取引先ID is matched exactly and the other fields with LIKE '%x%', so an empty
            ' field does not narrow the result.
            dv.RowFilter = String.Format("('{0}' = '' Or 取引先ID = '{0}') And 受注ID LIKE '%{1}%' And 請求書番号 LIKE '%{2}%' And 宛名 LIKE '%{3}%'", Label6.Text, 検索語(TextBox3.Text), 検索語(TextBox1.Text), 検索語(TextBox2.Text))

            ' This is the same test as the outer If, so Label7 becomes visible whenever a search
            ' runs.
            If TextBox2.TextLength <> 0 OrElse TextBox3.TextLength <> 0 OrElse TextBox1.TextLength <> 0 Then
                Label7.Visible = True
            End If

            ' The warning appears only when no status is chosen, a search is active and the
            ' filtered grid shows no rows.
            If ComboBox1.Text = "" Then
                If Label7.Visible = True Then
                    If DataGridView1.Rows.Count = 0 Then
                        MessageBox.Show("検索結果がありません。", "領収情報検索", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' 検索テキストボックスをダブルクリックすると取引先選択フォームが開く
    ''' </summary>
    Private Sub TextBox2_DoubleClick(sender As Object, e As EventArgs) Handles TextBox2.DoubleClick
        ' The dialog's Label3 is set before ShowDialog, so the value is already in place when it
        ' loads. ShowDialog blocks this handler until the dialog closes.
        Dim dlg As New F_受注登録_取引先選択

        dlg.Label3.Text = "領収"
        dlg.ShowDialog(Me)
    End Sub


    ' 抽出機能
    ''' <summary>
    ''' ステータスを基準に抽出
    ''' </summary>
    Private Sub ComboBox1_TextChanged(sender As Object, e As EventArgs) Handles ComboBox1.TextChanged
        ' The row count is taken once, and the loop always removes index 0, so it empties the grid
        ' from the top down.
        If DataGridView1.Rows.Count > 0 Then
            For i As Integer = 0 To DataGridView1.Rows.Count - 1
                DataGridView1.Rows.RemoveAt(0)
            Next
        End If

        請求set.Clear()

        ' This Open throws if cn is already open, so every path that opens cn must close it first.
        cn.Open()
        ' With an empty combo, all '領収' rows load. Otherwise the combo text goes in as the @status
        ' parameter for ステータス, not as part of the SQL text.
        If ComboBox1.Text = "" Then
            dadp = New SQLiteDataAdapter("SELECT * FROM 請求 WHERE 状況 = '領収' ORDER BY 領収日 DESC", cn) 'アダプタにSQL文と接続情報設定 
        Else
            dadp = New SQLiteDataAdapter("SELECT * FROM 請求 WHERE 状況 = '領収' and ステータス = @status ORDER BY 領収日 DESC", cn) '領収日が新しい順で表示
            dadp.SelectCommand.Parameters.AddWithValue("@status", ComboBox1.Text)
        End If
        ' 請求set was cleared just before, so Fill puts fresh rows into t_請求 instead of appending
        ' them to the previous load.
        dadp.Fill(請求set, "t_請求") '請求データセットに追加
        BindingSource1.DataSource = 請求set.Tables("t_請求") 'デーブルの位置づけ
        DataGridView1.DataSource = BindingSource1 '請求テーブル表示

        cn.Close()

        ' Adding a second Binding for the same Text property throws, so the old bindings are
        ' removed before new ones are added.
        Label2.DataBindings.Clear() ' データバインディングの削除
        Label3.DataBindings.Clear()
        Label10.DataBindings.Clear()
        Label11.DataBindings.Clear()
        Label12.DataBindings.Clear()
        Label13.DataBindings.Clear()
        Label18.DataBindings.Clear()

        ' データバインディングの追加
        Label2.DataBindings.Add(New Binding("Text", BindingSource1, "ID"))
        Label3.DataBindings.Add(New Binding("Text", BindingSource1, "受注ID"))
        Label10.DataBindings.Add(New Binding("Text", BindingSource1, "取引先ID"))
        Label11.DataBindings.Add(New Binding("Text", BindingSource1, "請求書出力日"))
        Label12.DataBindings.Add(New Binding("Text", BindingSource1, "納品書出力日"))
        Label13.DataBindings.Add(New Binding("Text", BindingSource1, "納品日"))
        Label18.DataBindings.Add(New Binding("Text", BindingSource1, "領収書出力日"))

        ' The same empty-result warning as in Button1 runs after each reload.
        If ComboBox1.Text = "" Then
            If Label7.Visible = True Then
                If DataGridView1.Rows.Count = 0 Then
                    MessageBox.Show("検索結果がありません。", "領収検索", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' クリアボタン押下
    ''' 取引先IDを空で初期化
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Clearing acts only when a search box has text or a search is active (Label7 shown),
        ' otherwise nothing is reset.
        If TextBox2.TextLength <> 0 OrElse TextBox3.TextLength <> 0 OrElse TextBox1.TextLength <> 0 OrElse Label7.Visible Then
            ' Label6 is set to the placeholder and then emptied just below, so it always ends up
            ' "" and the customer condition no longer limits the filter.
            Label6.Text = "取引先ID"
            TextBox2.Clear()
            TextBox3.Clear()
            TextBox1.Clear()

            If Label6.Text = "取引先ID" Then
                Label6.Text = ""
            End If
            ' This undoes the lock and pink colour that Button1 applied.
            TextBox2.ReadOnly = False
            TextBox2.BackColor = Color.FromArgb(255, 255, 192)

            ' 抽出、フィルタ
            Dim dv As DataView
            dv = DirectCast(BindingSource1.DataSource, DataTable).DefaultView
            dv.RowFilter = ""

            ' With Label6 and all three boxes empty, no condition in this filter narrows the view
            ' any more.
            dv.RowFilter = String.Format("('{0}' = '' Or 取引先ID = '{0}') And 受注ID LIKE '%{1}%' And 請求書番号 LIKE '%{2}%' And 宛名 LIKE '%{3}%'", Label6.Text, 検索語(TextBox3.Text), 検索語(TextBox1.Text), 検索語(TextBox2.Text))

            ' Hiding Label7 ends the active search, so the empty-result warnings stop.
            Label7.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' 受注明細表示
    ''' </summary>
    Private Sub Label3_TextChanged(sender As Object, e As EventArgs) Handles Label3.TextChanged
        ' Rows are removed through BindingSource2 so that they leave the bound data as well as the
        ' grid. Without this, the next Fill would add this order's lines beneath the previous
        ' order's.
        If DataGridView2.Rows.Count > 0 Then
            For i As Integer = 0 To DataGridView2.Rows.Count - 1
                'データ側から消す（Mono ではグリッドの行を消してもデータに残る）
                BindingSource2.RemoveAt(0)
            Next
        End If

        ' cn is not opened here. Fill opens a closed connection itself and closes it again
        ' afterwards.
        dadp = New SQLiteDataAdapter("SELECT * FROM 受注明細 WHERE 受注ID = @orderId", cn) '受注IDが等しい
        ' The label text, which is the bound 受注ID of the current invoice row, selects the lines.
        dadp.SelectCommand.Parameters.AddWithValue("@orderId", Label3.Text)
        dadp.Fill(受注明細set, "t_受注明細") 'データセットに追加
        BindingSource2.DataSource = 受注明細set.Tables("t_受注明細") 'デーブルの位置づけ
        DataGridView2.DataSource = BindingSource2 '受注テーブル(明細)表示

        ' Sorting is turned off on every column after each rebind, so the lines stay in the order
        ' the query returned them.
        For Each column As DataGridViewColumn In DataGridView2.Columns
            column.SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        ' データグリッドビューが選択状態にならないようにする
        DataGridView2.ClearSelection()
    End Sub

    ''' <summary>
    ''' データグリッドビュー更新
    ''' </summary>
    Private Sub f_closed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs)
        ' Runs when a child form opened from this form closes. It re-enables this form, which was
        ' disabled while the child was open, then reloads the invoices so the child's changes
        ' show.
        Me.Enabled = True

        ' The reload repeats ComboBox1_TextChanged: empty the grid, clear 請求set, query again and
        ' rebind.
        If DataGridView1.Rows.Count > 0 Then
            For i As Integer = 0 To DataGridView1.Rows.Count - 1
                DataGridView1.Rows.RemoveAt(0)
            Next
        End If

        請求set.Clear()

        cn.Open()
        ' The same status choice applies as in ComboBox1_TextChanged: no condition when the combo
        ' is empty, otherwise @status.
        If ComboBox1.Text = "" Then
            dadp = New SQLiteDataAdapter("SELECT * FROM 請求 WHERE 状況 = '領収' ORDER BY 領収日 DESC", cn) 'アダプタにSQL文と接続情報設定 
        Else
            dadp = New SQLiteDataAdapter("SELECT * FROM 請求 WHERE 状況 = '領収' and ステータス = @status ORDER BY 領収日 DESC", cn) '領収日が新しい順で表示
            dadp.SelectCommand.Parameters.AddWithValue("@status", ComboBox1.Text)
        End If
        dadp.Fill(請求set, "t_請求") '請求データセットに追加
        BindingSource1.DataSource = 請求set.Tables("t_請求") 'デーブルの位置づけ
        DataGridView1.DataSource = BindingSource1 '請求テーブル表示

        cn.Close()

        ' The old bindings are cleared first, because adding a duplicate Text binding would throw.
        Label2.DataBindings.Clear() ' データバインディングの削除
        Label3.DataBindings.Clear()
        Label10.DataBindings.Clear()
        Label11.DataBindings.Clear()
        Label12.DataBindings.Clear()
        Label13.DataBindings.Clear()

        ' データバインディングの追加
        Label2.DataBindings.Add(New Binding("Text", BindingSource1, "ID"))
        Label3.DataBindings.Add(New Binding("Text", BindingSource1, "受注ID"))
        Label10.DataBindings.Add(New Binding("Text", BindingSource1, "取引先ID"))
        Label11.DataBindings.Add(New Binding("Text", BindingSource1, "請求書出力日"))
        Label12.DataBindings.Add(New Binding("Text", BindingSource1, "納品書出力日"))
        Label13.DataBindings.Add(New Binding("Text", BindingSource1, "納品日"))

        ' DataGridView1,2 外部キーを非表示にする
        DataGridView1.Columns(0).Visible = False

        DataGridView1.Columns(2).Visible = False '受注ID

        DataGridView1.Columns(10).Visible = False '取引先ID

        DataGridView1.Columns(11).Visible = False '納品日

        DataGridView1.Columns(12).Visible = False '請求書出力日

        ' Datagridviewカラム幅調整
        DataGridView1.Columns(1).Width = 95
        DataGridView1.Columns(3).Width = 95
        DataGridView1.Columns(6).Width = 200
        DataGridView1.Columns(7).Width = 38
        DataGridView1.Columns(8).Width = 75
        DataGridView1.Columns(9).Width = 100


        DataGridView2.Columns(0).Visible = False '明細ID
        DataGridView2.Columns(1).Visible = False '受注明細ID
        DataGridView2.Columns(2).Visible = False '請求書番号
        DataGridView2.Columns(11).Visible = False '単価(内)
        DataGridView2.Columns(12).Visible = False '納品日
        DataGridView2.Columns(13).Visible = False '領収日

        DataGridView2.Columns(1).Width = 100
        DataGridView2.Columns(3).Width = 270
        DataGridView2.Columns(4).Width = 65
        DataGridView2.Columns(5).Width = 40
        DataGridView2.Columns(6).Width = 80
        DataGridView2.Columns(7).Width = 65
        DataGridView2.Columns(8).Width = 65
        DataGridView2.Columns(9).Width = 65
        DataGridView2.Columns(10).Width = 65
        DataGridView2.Columns(14).Width = 80


        ' The empty-result warning is raised again after the reload.
        If ComboBox1.Text = "" Then
            If Label7.Visible = True Then
                If DataGridView1.Rows.Count = 0 Then
                    MessageBox.Show("検索結果がありません。", "領収検索", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' 入力されたデータを2001/02/03の形式に変換
    ''' </summary>
    ''' <param name="myStr">20010203の形式で入力すること</param>
    Function SetDateStyle(ByVal myStr As String) As String
        ' Removes slashes first, then inserts them by length. For example, 8 characters such as
        ' 20010203 become 2001/02/03, 6 become 2001/02, and 4 become 2001/ with a trailing slash.
        ' Any other length returns the input unchanged, slashes included.
        Dim newStr As String
        Dim s As String = Replace(myStr, "/", "")
        Select Case Len(s)
            Case 4
                newStr = s.Substring(0, 4) & "/" '2001
            Case 6
                newStr = s.Substring(0, 4) & "/" & s.Substring(4, 2) '200102
            Case 8
                newStr = s.Substring(0, 4) & "/" & s.Substring(4, 2) & "/" & s.Substring(6, 2) '20010203
            Case Else
                newStr = myStr
        End Select
        Return newStr
    End Function


    ''' <summary>
    ''' 領収書作成フォームへ
    ''' </summary>
    Private Sub 領収書作成ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 領収書作成ToolStripMenuItem.Click
        ' Label2 still showing its placeholder "ID" means no row has been bound yet. An empty grid
        ' is rejected as well.
        If Label2.Text = "ID" OrElse DataGridView1.RowCount = 0 Then
            MessageBox.Show("領収情報が選択されていません。", "領収書作成", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        Dim frm1 As New F_領収書作成
        ' Label18 holds the row's 領収書出力日, so a non-empty value means that date is already set, and
        ' the child's Label5 is then shown.
        If Label18.Text <> "" Then
            frm1.Label5.Visible = True
        End If
        ' 領収書作成フォームを閉じたときのイベントハンドラー
        AddHandler frm1.FormClosed, AddressOf f_closed

        ' データバインド設定
        frm1.Label1.DataBindings.Add(New Binding("Text", BindingSource1, "受注ID"))
        frm1.TextBox2.DataBindings.Add(New Binding("Text", BindingSource1, "請求書番号"))
        frm1.DateTimePicker2.DataBindings.Add(New Binding("Text", BindingSource1, "領収日"))
        frm1.TextBox1.DataBindings.Add(New Binding("Text", BindingSource1, "宛名"))
        frm1.ComboBox1.DataBindings.Add(New Binding("Text", BindingSource1, "敬称"))

        '領収書作成フォーム表示
        Me.Enabled = False
        ' Show is modeless, so this form stays disabled until f_closed re-enables it.
        frm1.Show()
    End Sub

    ''' <summary>
    ''' 納品書作成フォームへ
    ''' </summary>
    Private Sub 納品書作成ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 納品書作成ToolStripMenuItem.Click
        ' Label3 still showing "受注ID" means no row is bound.
        If Label3.Text = "受注ID" OrElse DataGridView1.RowCount = 0 Then
            MessageBox.Show("請求情報が選択されていません。", "納品書作成", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        Dim frm1 As New F_納品書作成
        ' 納品書作成フォームを閉じたときのイベントハンドラー
        AddHandler frm1.FormClosed, AddressOf f_closed

        ' データバインド設定
        frm1.Label1.DataBindings.Add(New Binding("Text", BindingSource1, "受注ID"))
        frm1.TextBox2.DataBindings.Add(New Binding("Text", BindingSource1, "請求書番号"))
        frm1.TextBox1.DataBindings.Add(New Binding("Text", BindingSource1, "宛名"))
        frm1.ComboBox1.DataBindings.Add(New Binding("Text", BindingSource1, "敬称"))

        '納品書作成フォーム表示
        Me.Enabled = False
        ' This follows the same pattern as the receipt form: the form stays disabled until
        ' f_closed runs.
        frm1.Show()
    End Sub

    ''' <summary>
    ''' 上記の日付で納品を押すと請求・受注テーブルの納品日を更新する
    ''' </summary>
    Private Sub 上記の日付で納品ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 上記の日付で納品ToolStripMenuItem.Click
        If Label3.Text = "受注ID" OrElse DataGridView1.RowCount = 0 Then
            MessageBox.Show("請求情報が選択されていません。", "納品フォームへ追加", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        ' Only 8 characters are accepted. SetDateStyle then turns YYYYMMDD into YYYY/MM/DD in
        ' Label9, and that value is what gets stored.
        If ToolStripTextBox1.TextLength = 8 Then
            Label9.Text = SetDateStyle(ToolStripTextBox1.Text)
        Else
            MessageBox.Show("YYYYMMDD の形式で入力してください。" & vbNewLine & "例：20160101", "納品フォームへ追加", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        ' Both updates run only if the user confirms with OK.
        If MessageBox.Show("[ " & Label9.Text & " ] で納品フォームへ追加します。", "納品フォームへ追加", MessageBoxButtons.OKCancel, MessageBoxIcon.Asterisk) = DialogResult.OK Then
            Try
                cn.Open()
                ' SQLite transactions belong to the connection, so both commands on cn run inside
                ' tr and take effect together only at Commit.
                Dim tr As SQLiteTransaction = cn.BeginTransaction() '二つの更新はまとめて書く

                ' 請求テーブル納品日更新
                Dim query As String = "UPDATE 請求 set '納品日' = @deliveryDate where 受注ID = @orderId"
                cmd = New SQLiteCommand(query, cn)
                cmd.Parameters.AddWithValue("@deliveryDate", Label9.Text)
                ' The row is chosen by the current row's 受注ID, as read from Label3.
                cmd.Parameters.AddWithValue("@orderId", Label3.Text)
                cmd.ExecuteNonQuery()

                ' 受注テーブル納品日更新
                query = "UPDATE 受注 set '納品日' = @deliveryDate, '納品書出力日' = @deliveryNoteDate where 受注ID = @orderId"
                cmd = New SQLiteCommand(query, cn)
                cmd.Parameters.AddWithValue("@deliveryDate", Label9.Text)
                ' The current row's 納品書出力日, taken from the bound Label12, is copied into 受注 along
                ' with the new date.
                cmd.Parameters.AddWithValue("@deliveryNoteDate", Label12.Text)
                cmd.Parameters.AddWithValue("@orderId", Label3.Text)
                cmd.ExecuteNonQuery()
                tr.Commit()

                ' cn is closed before the reload below opens it again.
                cn.Close()


                MessageBox.Show("納品フォームへ追加しました。", "納品フォームへ追加", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)


                ' データグリッドビュー再読み込み
                If DataGridView1.Rows.Count > 0 Then
                    For i As Integer = 0 To DataGridView1.Rows.Count - 1
                        DataGridView1.Rows.RemoveAt(0)
                    Next
                End If

                請求set.Clear()

                cn.Open()
                If ComboBox1.Text = "" Then
                    dadp = New SQLiteDataAdapter("SELECT * FROM 請求 WHERE 状況 = '領収' ORDER BY 領収日 DESC", cn) 'アダプタにSQL文と接続情報設定 
                Else
                    dadp = New SQLiteDataAdapter("SELECT * FROM 請求 WHERE 状況 = '領収' and ステータス = @status ORDER BY 領収日 DESC", cn) '領収日が新しい順で表示
                    dadp.SelectCommand.Parameters.AddWithValue("@status", ComboBox1.Text)
                End If
                dadp.Fill(請求set, "t_請求") '請求データセットに追加
                BindingSource1.DataSource = 請求set.Tables("t_請求") 'デーブルの位置づけ
                DataGridView1.DataSource = BindingSource1 '請求テーブル表示

                cn.Close()

                ' Bindings are removed before they are added again, to avoid duplicate Text
                ' bindings.
                Label3.DataBindings.Clear() ' データバインディングの削除
                Label10.DataBindings.Clear()
                Label11.DataBindings.Clear()
                Label12.DataBindings.Clear()
                Label13.DataBindings.Clear()

                ' データバインディングの追加
                Label3.DataBindings.Add(New Binding("Text", BindingSource1, "受注ID"))
                Label10.DataBindings.Add(New Binding("Text", BindingSource1, "取引先ID"))
                Label11.DataBindings.Add(New Binding("Text", BindingSource1, "請求書出力日"))
                Label12.DataBindings.Add(New Binding("Text", BindingSource1, "納品書出力日"))
                Label13.DataBindings.Add(New Binding("Text", BindingSource1, "納品日"))

                ' DataGridView1,2 外部キーを非表示にする
                DataGridView1.Columns(0).Visible = False

                DataGridView1.Columns(2).Visible = False '受注ID

                DataGridView1.Columns(10).Visible = False '取引先ID

                DataGridView1.Columns(11).Visible = False '納品日

                DataGridView1.Columns(12).Visible = False '請求書出力日

                ' Datagridviewカラム幅調整
                DataGridView1.Columns(1).Width = 95
                DataGridView1.Columns(3).Width = 95
                DataGridView1.Columns(6).Width = 200
                DataGridView1.Columns(7).Width = 38
                DataGridView1.Columns(8).Width = 75
                DataGridView1.Columns(9).Width = 100


                DataGridView2.Columns(0).Visible = False '明細ID
                DataGridView2.Columns(1).Visible = False '受注明細ID
                DataGridView2.Columns(2).Visible = False '請求書番号
                DataGridView2.Columns(11).Visible = False '単価(内)
                DataGridView2.Columns(12).Visible = False '納品日
                DataGridView2.Columns(13).Visible = False '領収日

                DataGridView2.Columns(1).Width = 100
                DataGridView2.Columns(3).Width = 270
                DataGridView2.Columns(4).Width = 65
                DataGridView2.Columns(5).Width = 40
                DataGridView2.Columns(6).Width = 80
                DataGridView2.Columns(7).Width = 65
                DataGridView2.Columns(8).Width = 65
                DataGridView2.Columns(9).Width = 65
                DataGridView2.Columns(10).Width = 65
                DataGridView2.Columns(14).Width = 80
            Catch ex As Exception
                ' Closing here keeps the shared connection from staying open, since the next
                ' cn.Open would fail on an open connection. An uncommitted update is rolled back.
                cn.Close()
                ' The message includes the exception text, under a fixed error code in the title.
                MessageBox.Show("納品フォームへ追加できませんでした。" & vbCrLf & ex.Message, "エラーコード：F_領収-納品T-C", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

        End If
    End Sub
End Class
