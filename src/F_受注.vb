' Lists open orders from the SQLite file (rows with 納品日 '0' and 見積flg '1'), optionally narrowed to
' the status picked in ComboBox1, and shows the detail lines of the current order. A change to
' ComboBox1's text reloads the list. Bindings then copy the current row's 受注ID into hidden Label3,
' whose TextChanged loads DataGridView2, while other hidden labels carry 取引先, 取引先ID and status for
' the menu actions. The search and clear buttons only change the RowFilter on the table already
' loaded. The 請求 action writes a bill row and marks the order in one transaction, and f_closed
' reloads the list when the registration or cancellation form closes.
Imports System.Data.SQLite
Imports Microsoft.Win32

Public Class F_受注
    'データベース変数作成
    Dim cn As New SQLiteConnection("Data Source = data.db")     'データベース接続情報
    ''' <summary>
    ''' Reused by every query in the form; each handler builds a new adapter into this variable
    ''' before filling.
    ''' </summary>
    Dim dadp As SQLiteDataAdapter                               'データ アダプタ
    ''' <summary>
    ''' Holds the order list; it is cleared before each reload, so refills do not pile up rows.
    ''' </summary>
    Dim 受注set As New DataSet("t_受注")                        'テーブル名「受注」
    Dim 受注明細set As New DataSet("t_受注明細")                '同時に使いたい複数のテーブルを処理するには複数の DataSet オブジェクトを使うのがよい。
    Dim 受注元set As New DataSet("t_受注元")
    ''' <summary>
    ''' Shared command object, rebuilt for each statement.
    ''' </summary>
    Dim cmd As SQLiteCommand

    '取引先と受注IDは半角のみとする
    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        ' Only codes 48–57 (digits 0–9) and 8 (Backspace) get through; any other key is marked
        ' handled, so the character never reaches the box. TextBox1 feeds the 受注日 search term.
        Dim c As Integer = Asc(e.KeyChar)
        If (c < 48 Or c > 57) And c <> 8 Then
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Same digit-and-Backspace rule, here for the 受注ID search box.
    ''' </summary>
    Private Sub TextBox3_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox3.KeyPress
        Dim c As Integer = Asc(e.KeyChar)
        If (c < 48 Or c > 57) And c <> 8 Then
            e.Handled = True
        End If
    End Sub

    'F12:閉じる
    Private Sub F_受注_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Runs on the form's own KeyDown.
        If e.KeyCode = Keys.F12 Then
            Close()
        End If
    End Sub

    'Loadイベント　起動時
    Private Sub F_受注_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' These labels stay hidden because they only carry values: Label3 holds the current 受注ID,
        ' Label6 the chosen 取引先ID, Label2 the formatted date term, and Labels 9–12 the bound order
        ' fields.
        Label2.Hide()
        Label3.Hide()
        Label6.Hide()
        Label9.Hide()
        Label10.Hide()
        Label11.Hide()
        Label12.Hide()
        Label7.Visible = False
        DataGridView1.RowTemplate.Height = 30
        DataGridView2.RowTemplate.Height = 30
        'data.dbを読み込み
        cn.Open()
        ' Only the 受注元 list is loaded here; the order list comes from ComboBox1_TextChanged.
        dadp = New SQLiteDataAdapter("SELECT * FROM 受注元 ORDER BY 受注元 ASC", cn)
        dadp.Fill(受注元set, "t_受注元")
        BindingSource3.DataSource = 受注元set.Tables("t_受注元")
        cn.Close()
        ' Binding the combo changes its text, which runs ComboBox1_TextChanged and fills
        ' DataGridView1 (and, through Label3, DataGridView2). The column indexes below need those
        ' generated columns, so this binding has to come first.
        ComboBox1.DataSource = BindingSource3
        ComboBox1.DisplayMember = "受注元"
        'DataGridView1の非表示列指定
        DataGridView1.Columns(0).Visible = False
        DataGridView1.Columns(2).Visible = False
        DataGridView1.Columns(3).Visible = False
        DataGridView1.Columns(6).Visible = False
        DataGridView1.Columns(13).Visible = False
        DataGridView1.Columns(14).Visible = False
        'DataGridView1の幅設定
        DataGridView1.Columns(1).Width = 95   '注文ID
        DataGridView1.Columns(4).Width = 150  '取引先
        DataGridView1.Columns(5).Width = 75   '受注日
        DataGridView1.Columns(7).Width = 70   '納品日
        DataGridView1.Columns(8).Width = 75   '請求日
        DataGridView1.Columns(9).Width = 75   '支払期限
        DataGridView1.Columns(10).Width = 75  '入金日
        DataGridView1.Columns(11).Width = 75  '売上月
        DataGridView1.Columns(12).Width = 100 'ステータス

        'DataGridView2の非表示列指定
        DataGridView2.Columns(0).Visible = False  '通し番号
        DataGridView2.Columns(1).Visible = False  '受注ID
        DataGridView2.Columns(2).Visible = False  '受注日
        DataGridView2.Columns(11).Visible = False '備考1
        DataGridView2.Columns(12).Visible = False '備考2
        DataGridView2.Columns(13).Visible = False '備考3
        DataGridView2.Columns(15).Visible = False '表示順
        'DataGridView2の幅設定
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
        ' An empty text runs ComboBox1_TextChanged once more, now without a status condition, so
        ' the form opens with every open order.
        ComboBox1.Text = ""
    End Sub

    '日付の見栄えを整える
    Public Function SetDateStyle(ByVal myStr As String) As String
        ' Slashes are stripped first, so a typed "2016/01" is handled like "201601".
        Dim strTmp As String

        strTmp = Replace(myStr, "/", "")
        'myStrの長さによって入力された日付を YYYY/MM/DD の形に整形する
        If Len(strTmp) = 4 Then
            SetDateStyle = strTmp.Substring(0, 4) + "/"
        ElseIf Len(strTmp) = 6 Then
            SetDateStyle = strTmp.Substring(0, 4) + "/" + strTmp.Substring(4, 2)
        ElseIf Len(strTmp) = 8 Then
            SetDateStyle = strTmp.Substring(0, 4) + "/" + strTmp.Substring(4, 2) + "/" + strTmp.Substring(6, 2)
        Else
            SetDateStyle = myStr
        End If

    End Function

    '検索ボタンクリック
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Nothing happens unless at least one of the 取引先, 受注ID or 受注日 boxes has text.
        If TextBox2.TextLength <> 0 OrElse TextBox3.TextLength <> 0 OrElse TextBox1.TextLength <> 0 Then
            If TextBox1.TextLength = 4 Then
                Label2.Text = SetDateStyle(TextBox1.Text)
            ElseIf TextBox1.TextLength = 6 Then
                Label2.Text = SetDateStyle(TextBox1.Text)
            ElseIf TextBox1.TextLength = 8 Then
                Label2.Text = SetDateStyle(TextBox1.Text)
            ElseIf TextBox1.TextLength = 0 Then
                Label2.Text = ""
            Else
                ' Date lengths other than 0, 4, 6 or 8 stop here, and the current filter stays as
                ' it was.
                MessageBox.Show("受注日を YYYY, YYYYMM, YYYYMMDD の形式で入力してください。" + ControlChars.NewLine + "例：2016, 201601, 20160101", "受注検索", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            ' The designer text is a placeholder; an empty value lets the first term match any 取引先ID.
            If Label6.Text = "取引先ID" Then
                Label6.Text = ""
            End If

            ' The 取引先 box is locked and turned pink while a filter is active; Button2 unlocks it.
            Me.TextBox2.ReadOnly = True
            Me.TextBox2.BackColor = Color.Pink
            With CType(BindingSource1.DataSource, DataTable).DefaultView
                .RowFilter = ""
                ' All terms are joined with And. An empty box turns into LIKE '%%', which matches
                ' every row, so only the filled boxes narrow the list. The filter works on the
                ' DefaultView of the table bound to BindingSource1, so it needs the load done in
                ' ComboBox1_TextChanged.
                .RowFilter = String.Format("('{0}' = '' Or 取引先ID = '{0}') And 受注ID LIKE '%{1}%' And 受注日 LIKE '%{2}%' And 取引先 LIKE '%{3}%'", Label6.Text, TextBox3.Text, Label2.Text, 検索語(TextBox2.Text))
            End With
            If TextBox2.TextLength <> 0 OrElse TextBox3.TextLength <> 0 OrElse TextBox1.TextLength <> 0 Then
                ' Label7 being visible marks that a search filter is on; Button2 hides it again.
                Label7.Visible = True
            End If
            ' The no-result warning only appears when no status is chosen.
            If ComboBox1.Text = "" AndAlso Label7.Visible = True AndAlso DataGridView1.Rows.Count = 0 Then
                MessageBox.Show("検索結果がありません。", "受注検索", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        End If
    End Sub
    '検索窓ダブルクリック
    Private Sub TextBox2_DoubleClick(sender As Object, e As EventArgs) Handles TextBox2.DoubleClick
        '検索窓をダブルクリックすることで、F_受注登録_取引先選択を開く
        Dim sub1 As New F_受注登録_取引先選択
        ' The dialog is shown modally with this form as owner, after its Label3 is set to "受注".
        sub1.Label3.Text = "受注"
        sub1.ShowDialog(Me)
    End Sub

    '受注フォームのコンボボックスを変更すると発火（ステータス）
    Private Sub ComboBox1_TextChanged(sender As Object, e As EventArgs) Handles ComboBox1.TextChanged
        '受注IDが0の受注を削除
        cn.Open()
        ' Rows with 受注ID '0' are the placeholders inserted by 新規受注登録ToolStripMenuItem_Click; each
        ' reload removes them, so they never show in the list.
        Dim sql = " DELETE FROM 受注 WHERE 受注ID = '0'"
        cmd = New SQLiteCommand(sql, cn)
        cmd.ExecuteNonQuery()
        cn.Close()

        'DataGridView1を検索したタイミングでクリア
        If DataGridView1.Rows.Count > 0 Then
            ' Removes row 0 once per starting row, so the loop count stays right even though the
            ' collection shrinks.
            For i As Integer = 0 To DataGridView1.Rows.Count - 1
                DataGridView1.Rows.RemoveAt(0)
            Next
        End If

        受注set.Clear()

        '未納品の取引
        If ComboBox1.Text = "" Then
            ' Rows stay in this list only while 納品日 is '0'; the 請求 action changes it to take an
            ' order out.
            dadp = New SQLiteDataAdapter("SELECT * FROM 受注 WHERE 納品日 = '0' and 見積flg = '1' ORDER BY 受注日 ASC", cn)
        Else
            dadp = New SQLiteDataAdapter("SELECT * FROM 受注 WHERE 納品日 = '0' and 見積flg = '1' and ステータス = @status ORDER BY 受注日 ASC", cn)
            ' The status is passed as a parameter, so its text is never spliced into the SQL.
            dadp.SelectCommand.Parameters.AddWithValue("@status", ComboBox1.Text)
        End If
        dadp.Fill(受注set, "t_受注")
        BindingSource1.DataSource = 受注set.Tables("t_受注")
        DataGridView1.DataSource = BindingSource1
        ' Each control property can hold only one binding, so the old ones are removed before they
        ' are added again.
        Label3.DataBindings.Clear()
        Label3.Text = "" '空にしてから再バインド（同じ受注IDでも明細を読み直す）
        Label9.DataBindings.Clear()
        Label10.DataBindings.Clear()
        Label11.DataBindings.Clear()
        Label12.DataBindings.Clear()

        ' Label3 follows the current row's 受注ID, and its TextChanged loads the detail rows.
        Label3.DataBindings.Add(New Binding("Text", BindingSource1, "受注ID"))
        Label9.DataBindings.Add(New Binding("Text", BindingSource1, "取引先"))
        Label10.DataBindings.Add(New Binding("Text", BindingSource1, "取引先ID"))
        Label11.DataBindings.Add(New Binding("Text", BindingSource1, "ステータス"))
        ' Label12 receives the same 受注ID as Label3.
        Label12.DataBindings.Add(New Binding("Text", BindingSource1, "受注ID"))

        'データがないか、検索がヒットしなかった場合
        If ComboBox1.Text = "" AndAlso Label7.Visible = True AndAlso DataGridView1.Rows.Count = 0 Then
            MessageBox.Show("検索結果がありません。", "受注検索", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub
    'クリアボタン
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        '取引先、受注日、受注IDのいずれかに文字があるか、検索中（Label7 表示）なら消す
        If TextBox2.TextLength <> 0 OrElse TextBox3.TextLength <> 0 OrElse TextBox1.TextLength <> 0 OrElse Label7.Visible Then
            ' Label6 is set to the placeholder and then at once to empty, so it always ends up ""
            ' and the 取引先ID term matches any row.
            Label6.Text = "取引先ID"
            TextBox2.Clear()
            TextBox3.Clear()
            TextBox1.Clear()
            Label2.Text = ""
            If Label6.Text = "取引先ID" Then
                Label6.Text = ""
            End If
            Me.TextBox2.ReadOnly = False
            ' Returns the 取引先 box to its editable state and pale yellow colour.
            Me.TextBox2.BackColor = Color.FromArgb(255, 255, 192)
            With CType(BindingSource1.DataSource, DataTable).DefaultView
                .RowFilter = ""
                ' With all boxes now empty, every term matches, so this filter shows the whole
                ' loaded list.
                .RowFilter = String.Format("('{0}' = '' Or 取引先ID = '{0}') And 受注ID LIKE '%{1}%' And 受注日 LIKE '%{2}%'", Label6.Text, TextBox3.Text, Label2.Text)
            End With
            Label7.Visible = False
        End If
    End Sub

    'DataGridView1をクリックするとstring changed
    Private Sub Label3_TextChanged(sender As Object, e As EventArgs) Handles Label3.TextChanged

        'DataGridView1の検索 Label3のIDを持つ受注明細を検索、表示
        'DataGridView2を検索したタイミングでクリア
        If DataGridView2.Rows.Count > 0 Then
            ' Removes row 0 once per starting row, the same way the DataGridView1 loop does.
            For i As Integer = 0 To DataGridView2.Rows.Count - 1
                'データ側から消す（Mono ではグリッドの行を消してもデータに残る）
                BindingSource2.RemoveAt(0)
            Next
        End If

        ' Detail rows are matched against the 受注ID held in Label3.
        dadp = New SQLiteDataAdapter("SELECT * FROM 受注明細 WHERE 受注ID = @id", cn)
        ' When Label3 is empty, for instance after the last order is removed, the query looks for
        ' a 受注ID of "".
        dadp.SelectCommand.Parameters.AddWithValue("@id", Label3.Text)
        dadp.Fill(受注明細set, "t_受注明細")
        BindingSource2.DataSource = 受注明細set.Tables("t_受注明細")
        DataGridView2.DataSource = BindingSource2
        'DataGridView2ソート不可
        For Each c As DataGridViewColumn In DataGridView2.Columns
            ' Set after every load, since each reload reassigns the grid's data source.
            c.SortMode = DataGridViewColumnSortMode.NotSortable
        Next
        'DataGridView2のセル選択を解除
        DataGridView2.ClearSelection()
    End Sub

    '請求フォームへ追加（見積を請求に切り分ける）
    Private Sub 請求フォームへ追加ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 請求フォームへ追加ToolStripMenuItem.Click
        If DataGridView1.RowCount = 0 Then
            MessageBox.Show("受注情報が選択されていません。", "請求フォームへ移動", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        ' "ID" is the text Label3 shows when no order row is bound.
        If Label3.Text = "ID" Then
            MessageBox.Show("受注情報が選択されていません。", "請求フォームへ移動", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        '今日の日付を取得（請求日）
        Dim kyou As DateTime = Today
        Dim 請求日 As Date
        Dim limit As Date
        請求日 = kyou.ToString("yyyy/MM/dd")
        Dim dayline As Integer
        Dim day As Date
        ' GetValue yields 30 when the dsm key exists without a pdline value; with no key at
        ' all it returns Nothing, which also gives 30 days.
        dayline = If(Registry.GetValue("HKEY_CURRENT_USER\Software\dsm", "pdline", 30), 30)
        day = DateAndTime.Today
        ' The payment deadline is today plus dayline days; with the default of 30, a bill made on
        ' the 1st of a 31-day month is due on the 31st.
        limit = day.AddDays(dayline).ToString("yyyy/MM/dd")

        '[警告]請求フォームへ移動。よろしいですか？（OK）（キャンセル）
        If MessageBox.Show("請求フォームへ移動します。", "請求フォームへ移動", MessageBoxButtons.OKCancel, MessageBoxIcon.Information) = DialogResult.OK Then

            '請求フォームに合計、消費税額を反映させる
            Dim a As Integer = 0
            Dim z As Integer = 0
            Dim b As Integer     'balance変数（b, z）売上原価や消費税額などがDataGridView2から複数選択されれた場合の計算に使うよう
            Dim y As Integer     '合計用変数
            ' Both loops go over every row of DataGridView2, not only the selected ones. For
            ' example, subtotals of 1000 and 500 with tax of 100 and 50 give uriage = 1650.
            For Each r As DataGridViewRow In DataGridView2.Rows
                b = CType(r.Cells("小計金額").Value, Integer)
                a += b
            Next
            For Each s As DataGridViewRow In DataGridView2.Rows
                y = CType(s.Cells("消費税額").Value, Integer)
                z += y
            Next
            '売上合計計算
            Dim uriage As Integer
            uriage = a + z
            '年を取得
            Dim day1 As Date
            ' The two-digit year goes through an Integer, so a leading zero is dropped: the year
            ' 2005 gives 5, not 05.
            Dim 年 As Integer
            day1 = DateAndTime.Today
            年 = day1.ToString("yy")
            'data.dbにInsertする SQLite3
            Try
                ' The 請求 row and the order's mark are written in one transaction, so if either
                ' throws, neither stays and the order stays in the list.
                cn.Open()
                Dim tr As SQLiteTransaction = cn.BeginTransaction()
                ' The honorific is fixed to 様 in the SQL, while the status copies the order's
                ' current status from Label11.
                Dim sql = "INSERT INTO 請求('受注ID','取引先ID','請求書番号','請求日','支払い期限','宛名','敬称','請求金額','ステータス') VALUES(@jid,@tid,@no,@sday,@limit,@name,'様',@amount,@status)"
                cmd = New SQLiteCommand(sql, cn)
                cmd.Parameters.AddWithValue("@jid", Label3.Text)
                cmd.Parameters.AddWithValue("@tid", Label10.Text)
                ' The invoice number is year and 受注ID, then "-" and 取引先ID; year 25, 受注ID 12 and
                ' 取引先ID 340 give "2512-340" (without the "-", 1 and 23 would match 12 and 3).
                cmd.Parameters.AddWithValue("@no", 年 & Label3.Text & "-" & Label10.Text)
                cmd.Parameters.AddWithValue("@sday", CStr(請求日))
                cmd.Parameters.AddWithValue("@limit", CStr(limit))
                cmd.Parameters.AddWithValue("@name", Label9.Text)
                cmd.Parameters.AddWithValue("@amount", CStr(uriage))
                cmd.Parameters.AddWithValue("@status", Label11.Text)
                cmd.ExecuteNonQuery()
                '受注情報の納品日にUpdateで書き込む
                ' Any 納品日 other than '0' drops the order out of the list query in
                ' ComboBox1_TextChanged.
                Dim sql2 As String = "UPDATE 受注 set '納品日' = '未納' where 受注ID = @id"
                cmd = New SQLiteCommand(sql2, cn)
                cmd.Parameters.AddWithValue("@id", Label3.Text)
                cmd.ExecuteNonQuery()
                ' The commit comes before any change to the list, so a failed insert or update
                ' leaves the grid untouched.
                tr.Commit()
                cn.Close()

                'DataGridViewで選択されている行を削除
                For Each r As DataGridViewRow In DataGridView1.SelectedRows
                    '追加行でない場合のみ
                    If (Not r.IsNewRow) Then
                        'DataGridView1から削除
                        'データ側から消す（Mono ではグリッドの行を消してもデータに残る）
                        BindingSource1.RemoveAt(r.Index)
                    End If
                Next
                '選んだ行にデータ側を合わせる（Mono では消した後の位置が一行ずれ、空になってもラベルが残る）
                If DataGridView1.CurrentRow IsNot Nothing Then BindingSource1.Position = DataGridView1.CurrentRow.Index Else Label3.Text = ""
                '完了
                MessageBox.Show("請求フォームへ移動しました。", "請求フォームへ移動", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Catch ex As SQLiteException When ex.ResultCode = SQLiteErrorCode.Constraint
                ' The connection is closed here because a later cn.Open on a still-open connection
                ' throws. Closing also rolls back what was not committed.
                cn.Close()
                ' 請求.受注ID is UNIQUE, so a constraint error means the bill already exists.
                MessageBox.Show("この受注IDは既に請求フォームに追加されています。", "請求フォームへ移動", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Catch ex As Exception
                ' Closing before the message means the next handler can open cn again.
                cn.Close()
                MessageBox.Show("請求フォームへ移動できませんでした。" & vbCrLf & ex.Message, "エラーコード：F_受注-請求T-C", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub

    'フォームが閉じたときに発火
    Private Sub f_closed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs)
        '戻ってきた時に自動検索
        ComboBox1.Text = "dbnull"
        ComboBox1.Text = ""
        ' Re-enables this form, which was disabled when the child form opened; this handler is
        ' attached only by the registration and cancellation menu items.
        Me.Enabled = True
    End Sub

    '新規注文登録フォームへ
    Private Sub 新規受注登録ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 新規受注登録ToolStripMenuItem.Click
        cn.Open()
        Try
            ' Any leftover placeholder is deleted first, so this path never leaves two '0' rows.
            Dim sql1 = " DELETE FROM 受注 WHERE 受注ID = '0'"
            cmd = New SQLiteCommand(sql1, cn)
            cmd.ExecuteNonQuery()
            'data.dbにInsert SQLite3
            Dim sql = "INSERT INTO 受注('受注ID','受注日','取引先ID','受注元ID') VALUES('" + "0" + "','" + "0" + "','" + "0" + "','" + "0" + "')"
            cmd = New SQLiteCommand(sql, cn)
            cmd.ExecuteNonQuery()
            cn.Close()
        Catch ex As Exception
            MessageBox.Show("受注登録を開始できませんでした。", "エラーコード：F_受注-受注登録Tool", MessageBoxButtons.OK, MessageBoxIcon.Error)
            cn.Close()
            ' If the placeholder cannot be written, the whole order form closes instead of opening
            ' registration.
            Me.Close()
            Exit Sub
        End Try
        Dim 受注 As New F_受注登録
        AddHandler 受注.FormClosed, AddressOf f_closed
        ' Registration opens modelessly, so this form is disabled until f_closed runs.
        Me.Enabled = False
        受注.Show(Me)

    End Sub

    '受注キャンセル
    Private Sub 受注キャンセルToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 受注キャンセルToolStripMenuItem.Click
        If DataGridView1.RowCount = 0 Then
            MessageBox.Show("受注情報が選択されていません。", "受注キャンセル", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If Label3.Text = "ID" Then
            MessageBox.Show("受注情報が選択されていません。", "受注キャンセル", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        '受注キャンセルフォームへ遷移
        Dim 受注キャンセル As New F_受注キャンセル
        受注キャンセル.Label1.DataBindings.Add(New Binding("Text", BindingSource1, "受注ID"))
        受注キャンセル.Label5.DataBindings.Add(New Binding("Text", BindingSource1, "受注日"))
        受注キャンセル.Label6.DataBindings.Add(New Binding("Text", BindingSource1, "取引先"))
        '受注キャンセルフォームが閉じた時にf_closedを発火
        AddHandler 受注キャンセル.FormClosed, AddressOf f_closed
        ' Both the disable and the modal dialog keep this form idle; f_closed re-enables it and
        ' reloads the list after a cancellation.
        Me.Enabled = False
        受注キャンセル.ShowDialog(Me)
    End Sub

    '受注書作成
    Private Sub 受注書作成ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 受注書作成ToolStripMenuItem.Click
        ' Same guard as the other actions: no rows, or Label3 still showing "ID", means no order
        ' is selected.
        If Label3.Text = "ID" OrElse DataGridView1.RowCount = 0 Then
            MessageBox.Show("受注情報が選択されていません。", "受注書作成", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        '受注書作成フォームへ
        Dim 受注 As New F_受注書作成

        '見積書コード生成
        Dim 年 As Integer
        ' The code built below has the same year + 受注ID + "-" + 取引先ID form as the bill number, so
        ' both documents share one number.
        Dim day1 As Date = DateAndTime.Today
        年 = day1.ToString("yy")
        '見積書コード入力
        受注.Label1.DataBindings.Add(New Binding("Text", BindingSource1, "受注ID"))
        受注.TextBox2.Text = 年 & Label3.Text & "-" & Label10.Text
        '受注日入力
        受注.DateTimePicker2.DataBindings.Add(New Binding("Text", BindingSource1, "受注日"))
        '取引先入力
        受注.TextBox1.DataBindings.Add(New Binding("Text", BindingSource1, "取引先"))
        '敬称に様入れる
        受注.ComboBox1.Text = "様"
        '開く
        受注.ShowDialog()
    End Sub

    '外注発注書作成
    Private Sub 発注書作成ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 発注書作成ToolStripMenuItem.Click
        ' Same selection guard as 受注書作成.
        If Label3.Text = "ID" OrElse DataGridView1.RowCount = 0 Then
            MessageBox.Show("受注情報が選択されていません。", "外注発注書作成", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        '外注発注書作成フォームを開く
        Dim 発注 As New F_外注発注書作成
        '見積書コード生成
        Dim 年 As Integer
        ' Same code format as 受注書作成; the fields are bound to BindingSource1, so they show the
        ' current order row. No f_closed is attached, so the list is not reloaded afterwards.
        Dim day1 As Date = DateAndTime.Today
        年 = day1.ToString("yy")
        '見積書コード入力
        発注.Label1.DataBindings.Add(New Binding("Text", BindingSource1, "受注ID"))
        発注.TextBox2.Text = 年 & Label3.Text & "-" & Label10.Text
        '受注日入力
        発注.DateTimePicker2.DataBindings.Add(New Binding("Text", BindingSource1, "受注日"))
        '取引先入力
        発注.TextBox1.DataBindings.Add(New Binding("Text", BindingSource1, "取引先"))
        '敬称に様入れる
        発注.ComboBox1.Text = "様"
        '開く
        発注.ShowDialog()
    End Sub

    '右クリックコンテキストメニュー内容
    Private Sub ContextMenuStrip1_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening
        発注書作成ToolStripMenuItem.Enabled = False

    End Sub

End Class
