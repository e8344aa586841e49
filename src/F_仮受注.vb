' Lists provisional orders (受注 rows with 納品日 '0' and 見積flg '0') from the SQLite file data.db,
' shows the detail lines of the current one, and hands it to other forms for registration,
' cancellation, quote printing or conversion to a real order. ComboBox1_TextChanged does the
' reload: it refills 受注set, rebinds DataGridView1 through BindingSource1 and rebinds the hidden
' labels. Label3 is bound to 受注ID, so each change of current row runs Label3_TextChanged, which
' reloads the detail grid. Search and clear only set a RowFilter on the table already loaded, so a
' reload must have run first. Child forms that are shown modelessly disable this form, and
' f_closed re-enables it and forces a reload by changing ComboBox1.Text.
Imports System.Data.SQLite


Public Class F_仮受注
    ''' <summary>
    ''' Shared by all handlers; each explicit Open here is followed by a Close, and the adapters'
    ''' Fill calls open and close it themselves when it is closed.
    ''' </summary>
    Dim cn As New SQLiteConnection("Data Source = data.db")
    Dim dadp As SQLiteDataAdapter
    ''' <summary>
    ''' Each DataSet holds one table, named in its Fill call; 受注set is cleared before each reload so
    ''' rows are not appended twice.
    ''' </summary>
    Dim 受注set As New DataSet("t_受注")
    Dim 受注明細set As New DataSet("t_受注明細")
    Dim 受注元set As New DataSet("t_受注元")

    Dim cmd As SQLiteCommand

    '入力数値制限：確定（テンキーの入力を許可）
    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress
        '0～9と、バックスペース以外の時は、イベントをキャンセルする
        Dim KeyAscii As Integer = Asc(e.KeyChar)
        ' Swallowing the key keeps typed text to digits, so TextBox1 can only reach the 4, 6 or 8
        ' length checks in Button1_Click with numeric text.
        If KeyAscii < 48 Or KeyAscii > 57 Then
            If KeyAscii <> 8 Then
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub TextBox3_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox3.KeyPress
        '0～9と、バックスペース以外の時は、イベントをキャンセルする
        Dim KeyAscii As Integer = Asc(e.KeyChar)
        ' Keeping TextBox3 to digits matters because Button1_Click puts its text into the
        ' RowFilter without escaping.
        If KeyAscii < 48 Or KeyAscii > 57 Then
            If KeyAscii <> 8 Then
                e.Handled = True
            End If
        End If
    End Sub

    'フォームのキー設定：確定
    'F12 フォームを閉じる
    Private Sub F_仮受注_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F12 Then Me.Close()
    End Sub

    '画面初期化：確定
    Private Sub F_仮受注_Load(sender As Object, e As EventArgs) Handles Me.Load
        'v007作成日を宣言
        Dim 作成日 As String = Today.ToString("yyyyMMdd")
        ' This yyyyMMdd default is the text ToolStripMenuItem1_Click checks for 8 characters and
        ' turns into the 受注日 written on conversion.
        ToolStripTextBox1.Text = 作成日

        '不要なラベルを非表示化
        Label2.Hide()
        ' These labels stay on the form as hidden holders: later code reads their Text as filter
        ' state or as columns of the current row.
        Label3.Hide()
        Label6.Hide()
        Label9.Hide()
        Label10.Hide()
        Label11.Hide()
        Label7.Visible = False
        Label12.Hide()
        Label13.Hide()
        Label14.Hide()
        Label15.Hide()
        Label16.Hide()
        Label17.Hide()
        Label18.Hide()


        'v005 行高さデフォルト設定：行高さを15→30に変更
        DataGridView1.RowTemplate.Height = 30
        DataGridView2.RowTemplate.Height = 30

        '受注元リストを作成する
        cn.Open()
        dadp = New SQLiteDataAdapter("SELECT * FROM 受注元 ORDER BY 受注元 ASC", cn)
        dadp.Fill(受注元set, "t_受注元")
        BindingSource3.DataSource = 受注元set.Tables("t_受注元")
        cn.Close()

        '見積用コンボボックスに受注元リストを配置する
        ComboBox1.DataSource = BindingSource3
        ' Binding the list and the reset at the end of Load both change ComboBox1.Text, and that
        ' runs ComboBox1_TextChanged, which loads and binds the grids.
        ComboBox1.DisplayMember = "受注元"

        ' 非表示項目記述
        'v007 伝票フラグを削除
        DataGridView1.Columns(0).Visible = False '受注ID
        'v004 伝票フラグを非表示化
        DataGridView1.Columns(2).Visible = False '取引先ID
        'v007 納品日を非表示化
        DataGridView1.Columns(3).Visible = False '取引先ID
        'v006 納期を非表示化
        DataGridView1.Columns(6).Visible = False '取引先ID
        ' Columns are addressed by position, so these indexes follow the column order SELECT *
        ' returns for 受注; adding or reordering table columns shifts them.
        DataGridView1.Columns(13).Visible = False '見積flg
        DataGridView1.Columns(14).Visible = False 'ステータス


        DataGridView1.Columns(1).Width = 95         '受注ID
        DataGridView1.Columns(4).Width = 150        '取引先
        DataGridView1.Columns(5).Width = 75         '受注日
        DataGridView1.Columns(7).Width = 70         '合計金額
        DataGridView1.Columns(8).Width = 75         '合計消費税
        DataGridView1.Columns(9).Width = 75         '合計仕入額
        DataGridView1.Columns(10).Width = 75        '合計外注費
        DataGridView1.Columns(11).Width = 75        '合計仲介金
        DataGridView1.Columns(12).Width = 100       '納期

        'v007 "受注ID"を"見積ID"に変更
        DataGridView1.Columns(1).HeaderText = "見積ID"
        DataGridView1.Columns(5).HeaderText = "見積日"

        ' DataGridView2 indexes likewise follow the column order of 受注明細.
        DataGridView2.Columns(0).Visible = False '納品日
        DataGridView2.Columns(1).Visible = False '受注ID
        DataGridView2.Columns(2).Visible = False '取引先ID
        DataGridView2.Columns(11).Visible = False '仕入原価
        DataGridView2.Columns(12).Visible = False '仕入ID
        DataGridView2.Columns(13).Visible = False '仕入先ID
        DataGridView2.Columns(15).Visible = False 'ステータス

        DataGridView2.Columns(1).Width = 100   '項目
        DataGridView2.Columns(3).Width = 270   '品名/磨き内容
        DataGridView2.Columns(4).Width = 65   '型式・サイズ
        DataGridView2.Columns(5).Width = 40    '数
        DataGridView2.Columns(6).Width = 80    '単位
        DataGridView2.Columns(7).Width = 65    '単価
        DataGridView2.Columns(8).Width = 65      '金額
        DataGridView2.Columns(9).Width = 65    '消費税
        DataGridView2.Columns(10).Width = 65    '仲介金
        DataGridView2.Columns(14).Width = 80    '納期

        ' Clearing the text runs ComboBox1_TextChanged with no status, so the grid opens with
        ' every provisional order.
        ComboBox1.Text = ""

    End Sub

    '「検索」ボタン：改修中
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        '取引先TextBox、ID TextBox、見積日TextBoxにてフィルタ
        If TextBox2.TextLength <> 0 Or TextBox3.TextLength <> 0 Or TextBox1.TextLength <> 0 Then
            '見積日のフォーマットを整える
            If TextBox1.TextLength = 4 Then
                ' Example: 201601 becomes 2016/01 in Label2, so the filter below keeps rows whose
                ' 受注日 contains 2016/01.
                Label2.Text = SetDateStyle(TextBox1.Text)
            ElseIf TextBox1.TextLength = 6 Then
                Label2.Text = SetDateStyle(TextBox1.Text)
            ElseIf TextBox1.TextLength = 8 Then
                Label2.Text = SetDateStyle(TextBox1.Text)
            ElseIf TextBox1.TextLength = 0 Then
                Label2.Text = ""
            Else
                ' Any other length, such as 5 or 7 digits, stops the search and leaves the current
                ' filter in place.
                MessageBox.Show("仮受注日を YYYY, YYYYMM, YYYYMMDD の形式で入力してください。" & vbCrLf & "例：2016, 201601, 20160101", "仮受注検索", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            '取引先IDにてフィルタする場合、フィルタしやすいように文字列の形式を変更する
            If Label6.Text = "取引先ID" Then
                ' Label6 holding its literal caption means no company is set; emptying it makes
                ' the first filter term true for every row.
                Label6.Text = ""
            End If

            'v007 検索時の不具合を修正
            TextBox2.ReadOnly = True
            ' The company box is locked and tinted while a search is applied; Button2_Click
            ' unlocks it and restores its colour.
            TextBox2.BackColor = Color.Pink

            ' Precondition: BindingSource1.DataSource is the t_受注 DataTable set by
            ' ComboBox1_TextChanged. Filtering its DefaultView narrows DataGridView1 without a
            ' query; for example TextBox3 "12" keeps IDs 12, 112 and 120.
            Dim dv As DataView = DirectCast(BindingSource1.DataSource, DataTable).DefaultView

            'Default状態にしてから検索（フィルタリング）状態にする
            dv.RowFilter = ""
            ' Only the company name goes through 検索語 (quotes doubled, [ ] * % taken as text).
            ' TextBox3 accepts digits only, and Label2 holds only digits and '/'.
            dv.RowFilter =
                String.Format("('{0}' = '' Or 取引先ID = '{0}') And 受注ID LIKE '%{1}%' And 受注日 LIKE '%{2}%' And 取引先 LIKE '%{3}%'", Label6.Text, TextBox3.Text, Label2.Text, 検索語(TextBox2.Text))

            ' Label7 marks an active search; the empty-result message below and Button2_Click both
            ' read it.
            If TextBox2.TextLength <> 0 Or TextBox3.TextLength <> 0 Or TextBox1.TextLength <> 0 Then
                Label7.Visible = True
            End If

            ' The empty-result message appears only when no status text is set.
            If ComboBox1.Text = "" Then
                If Label7.Visible = True Then
                    If DataGridView1.Rows.Count = 0 Then
                        MessageBox.Show("検索結果がありません。", "仮受注検索", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    End If
                End If
            End If

        End If
    End Sub

    '取引先から検索：確定
    Private Sub TextBox2_DoubleClick(sender As Object, e As EventArgs) Handles TextBox2.DoubleClick
        ' The selection form opens modally; this handler sets only its caption label and reads
        ' nothing back after it closes.
        Dim F_検索_取引先 As New F_受注登録_取引先選択
        'v006 ラベルの文字を"受注"→"仮受注"に変更
        F_検索_取引先.Label3.Text = "仮受注"
        F_検索_取引先.ShowDialog(Me)
    End Sub

    '「ステータス」コンボボックス変更：確定  見積状態TextChangedイベント表示条件をSelectIndexeChangedイベントへ移行：20160808
    Private Sub ComboBox1_TextChanged(sender As Object, e As EventArgs) Handles ComboBox1.TextChanged
        '不具合解消のため、不要な行を削除
        cn.Open()
        Dim ssql1 As String
        ' Removes the row with 受注ID '0' that 新規受注登録 inserts, on every reload, including the one
        ' f_closed triggers.
        ssql1 = " DELETE FROM 受注 WHERE 受注ID = '0'"
        cmd = New SQLiteCommand(ssql1, cn)
        cmd.ExecuteNonQuery()
        cn.Close()

        '「ステータス」選択状態を初期化
        Dim i As Integer
        If DataGridView1.Rows.Count > 0 Then
            ' Removing index 0 Count times empties the grid however the remaining rows shift after
            ' each removal.
            For i = 0 To DataGridView1.Rows.Count - 1
                DataGridView1.Rows.RemoveAt(0)
            Next
        End If
        受注set.Clear()

        '「ステータス」コンボボックスの選択値を読み込む
        If ComboBox1.Text = "" Then
            ' 納品日 '0' and 見積flg '0' keep rows not yet delivered or converted;
            ' ToolStripMenuItem1_Click sets 見積flg to '1', which drops a row from this list.
            dadp = New SQLiteDataAdapter("SELECT * FROM 受注 WHERE 納品日 = '0' and 見積flg = '0' ORDER BY 受注日 ASC",
                                         cn)
        Else
            dadp = New SQLiteDataAdapter(
                "SELECT * FROM 受注 WHERE 納品日 = '0' and 見積flg = '0' and ステータス = @status ORDER BY 受注日 ASC", cn)
            ' The selected text is passed as a parameter, so quotes in it cannot change the query.
            dadp.SelectCommand.Parameters.AddWithValue("@status", ComboBox1.Text)
        End If
        dadp.Fill(受注set, "t_受注")
        BindingSource1.DataSource = 受注set.Tables("t_受注")
        '見積状態IDはDataGridView2-9-e で記述（見積状態表示条件）
        DataGridView1.DataSource = BindingSource1

        'v004注意事項参照

        Label3.DataBindings.Clear()
        Label3.Text = "" '空にしてから再バインド（同じ受注IDでも明細を読み直す）
        Label9.DataBindings.Clear()
        Label10.DataBindings.Clear()
        Label11.DataBindings.Clear()

        ' From here on, each move of BindingSource1's current row changes Label3 and so reloads
        ' DataGridView2 for that 受注ID.
        Label3.DataBindings.Add(New Binding("Text", BindingSource1, "受注ID"))
        Label9.DataBindings.Add(New Binding("Text", BindingSource1, "取引先"))
        ' Label10 carries 取引先ID for the quote number built in 見積書作成ToolStripMenuItem_Click.
        Label10.DataBindings.Add(New Binding("Text", BindingSource1, "取引先ID"))
        Label11.DataBindings.Add(New Binding("Text", BindingSource1, "ステータス"))

        If ComboBox1.Text = "" Then
            If Label7.Visible = True Then
                If DataGridView1.Rows.Count = 0 Then
                    MessageBox.Show("検索結果がありません。", "仮受注検索", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If
            End If
        End If

    End Sub

    '「クリア」ボタン：確定
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Clear does nothing unless a filter box has text or a search is active (Label7 shown).
        If TextBox2.TextLength <> 0 Or TextBox3.TextLength <> 0 Or TextBox1.TextLength <> 0 Or Label7.Visible Then
            Label6.Text = "取引先ID"
            TextBox2.Clear()
            TextBox3.Clear()
            TextBox1.Clear()
            Label2.Text = ""

            ' Label6 was just set to its caption, so this always empties it, making the company
            ' term match every row.
            If Label6.Text = "取引先ID" Then
                Label6.Text = ""
            End If

            TextBox2.ReadOnly = False
            ' Restores the box's colour after the pink set by Button1_Click.
            TextBox2.BackColor = Color.FromArgb(255, 255, 192)

            Dim dv As DataView = DirectCast(BindingSource1.DataSource, DataTable).DefaultView

            'Default状態にしてから検索（フィルタリング）状態にする
            dv.RowFilter = ""
            ' With every box empty, each term matches all rows.
            dv.RowFilter =
                String.Format("('{0}' = '' Or 取引先ID = '{0}') And 受注ID LIKE '%{1}%' And 受注日 LIKE '%{2}%'", Label6.Text,
                              TextBox3.Text, Label2.Text)
            ' With Label7 hidden, a later empty reload no longer shows the no-result message.
            Label7.Visible = False
        End If
    End Sub

    '仮受注ID選択による相対項目ラベルリンク：改修中
    Private Sub Label3_TextChanged(sender As Object, e As EventArgs) Handles Label3.TextChanged

        'v003 「ステータス」選択状態を初期化
        Dim i As Integer
        If DataGridView2.Rows.Count > 0 Then
            For i = 0 To DataGridView2.Rows.Count - 1
                'データ側から消す（Mono ではグリッドの行を消してもデータに残る）
                BindingSource2.RemoveAt(0)
            Next
        End If

        dadp = New SQLiteDataAdapter("SELECT * FROM 受注明細 WHERE 受注ID = @id", cn)
        ' While ComboBox1_TextChanged blanks Label3 this runs with an empty ID and loads lines
        ' only if a row has an empty 受注ID.
        dadp.SelectCommand.Parameters.AddWithValue("@id", Label3.Text)
        dadp.Fill(受注明細set, "t_受注明細")
        BindingSource2.DataSource = 受注明細set.Tables("t_受注明細")
        DataGridView2.DataSource = BindingSource2

        'v005二列目以降 ヘッダークリックでソート無効
        For Each column As DataGridViewColumn In DataGridView2.Columns
            column.SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        'v007 受注明細のヘッダークリック状態を解除
        DataGridView2.ClearSelection()

    End Sub

    'サブフォーム終了時の動作：改修中
    Private Sub f_closed(sender As Object, e As FormClosedEventArgs)
        ' Setting a different text first guarantees a TextChanged event, so the reset to empty
        ' reloads the list even when ComboBox1 was already empty; the first text runs one extra
        ' reload filtered on that status.
        ComboBox1.Text = "dbnull"
        'v005 フィルタリング項目のデフォルト化を廃止
        ComboBox1.Text = ""
        ' Re-enables this form, which the menu handlers disabled before showing the child form.
        Me.Enabled = True
    End Sub

    '「新規受注登録」メニュー：確定
    Private Sub 新規受注登録ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles 新規受注登録ToolStripMenuItem.Click
        cn.Open()
        Try
            '不要な行があると新規登録ができないので不要な行を削除してから登録開始
            Dim ssql As String
            Dim ssql1 As String
            ' Any leftover row is deleted first so the insert below leaves exactly one row with
            ' 受注ID '0'.
            ssql1 = " DELETE FROM 受注 WHERE 受注ID = '0'"
            cmd = New SQLiteCommand(ssql1, cn)
            cmd.ExecuteNonQuery()

            ' The row with 受注ID '0' is inserted before F_仮受注登録 opens; on close, f_closed triggers
            ' ComboBox1_TextChanged, which deletes any such row still present.
            ssql = "INSERT INTO 受注('受注ID','受注日','取引先ID','受注元ID') VALUES('0','0','0','0')"
            cmd = New SQLiteCommand(ssql, cn)
            cmd.ExecuteNonQuery()
            cn.Close()

        Catch ex As Exception
            MessageBox.Show("仮受注登録を開始できませんでした。", "エラーコード：F_仮受注-受注登録Tool", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            cn.Close()
            ' On failure this form closes instead of opening the registration form.
            Me.Close()
            Exit Sub
        End Try

        Dim F_仮受注登録 As New F_仮受注登録
        ' Show is modeless, so disabling this form is what blocks input; f_closed restores it when
        ' the child closes.
        AddHandler F_仮受注登録.FormClosed, AddressOf f_closed
        Me.Enabled = False '先に処理を行っている間，前面に出ているformで動作をロックする
        F_仮受注登録.Show(Me)
    End Sub

    '「仮受注削除」メニュー：改修中
    Private Sub 仮受注削除ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles 仮受注削除ToolStripMenuItem.Click
        ' No rows, or Label3 still showing "ID", counts as no selection.
        If DataGridView1.RowCount = 0 Then
            MessageBox.Show("受注情報が選択されていません。", "受注キャンセル", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        Else
            If Label3.Text = "ID" Then
                MessageBox.Show("受注情報が選択されていません。", "受注キャンセル", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
        End If

        Dim F_受注キャンセル As New F_受注キャンセル
        ' These bindings follow BindingSource1's current row, so the dialog shows the order
        ' selected in DataGridView1.
        F_受注キャンセル.Label1.DataBindings.Add(New Binding("Text", BindingSource1, "受注ID"))
        F_受注キャンセル.Label5.DataBindings.Add(New Binding("Text", BindingSource1, "受注日"))
        F_受注キャンセル.Label6.DataBindings.Add(New Binding("Text", BindingSource1, "取引先"))
        AddHandler F_受注キャンセル.FormClosed, AddressOf f_closed
        Me.Enabled = False '先に処理を行っている間，前面に出ているformで動作をロックする
        ' ShowDialog returns after the dialog closes, and by then f_closed has re-enabled this
        ' form and reloaded the list.
        F_受注キャンセル.ShowDialog(Me)
    End Sub

    '「見積書作成」メニュー：改修中
    Private Sub 見積書作成ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles 見積書作成ToolStripMenuItem.Click
        If Label3.Text = "ID" Or DataGridView1.RowCount = 0 Then
            MessageBox.Show("仮受注情報が選択されていません。", "見積書作成", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        Dim F_見積書作成 As New F_見積書作成

        Dim 年 As Integer
        ' This is the two-digit year as a number. In 2016 it is 16, so quote ID 123 with company
        ' ID 45 gives the number "16123-45".
        年 = Today.ToString("yy")
        '受注IDラベルを連動
        F_見積書作成.Label1.DataBindings.Add(New Binding("Text", BindingSource1, "受注ID"))
        '見積NOフィールドを連動
        F_見積書作成.TextBox2.Text = 年 & Label3.Text & "-" & Label10.Text
        '見積日付フィールドを連動
        F_見積書作成.DateTimePicker2.DataBindings.Add(New Binding("Text", BindingSource1, "受注日"))

        '取引先フィールドを連動
        F_見積書作成.TextBox1.DataBindings.Add(New Binding("Text", BindingSource1, "取引先"))
        F_見積書作成.ComboBox1.Text = "様"

        ' No FormClosed handler is attached here, so the list is not reloaded after this dialog.
        F_見積書作成.ShowDialog()

    End Sub

    '「発注処理」メニュー：廃止　→　条件を絞り込み「発注処理」を行う機能に変更
    Private Sub 仮受注情報編集ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Same selection check as the other menus; the form below is modeless and uses f_closed
        ' like the registration form.
        If Label3.Text = "ID" Or DataGridView1.RowCount = 0 Then
            MessageBox.Show("編集する仮受注情報を選択してください。", "仮受注情報編集", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        'v 003 使用するラベル項目のバインド処理を廃止
        Dim f_発注処理 As New F_仮受注編集

        '取引先IDラベルを連動
        f_発注処理.Label1.DataBindings.Add(New Binding("Text", BindingSource1, "取引先ID"))
        '仮受注IDラベルを連動
        f_発注処理.Label13.DataBindings.Add(New Binding("Text", BindingSource1, "受注ID"))
        '仮受注日付フィールドを連動
        f_発注処理.DateTimePicker1.DataBindings.Add(New Binding("Text", BindingSource1, "受注日"))
        '取引先名フィールドを連動
        f_発注処理.TextBox2.DataBindings.Add(New Binding("Text", BindingSource1, "取引先"))
        'ステータス
        f_発注処理.TextBox5.DataBindings.Add(New Binding("Text", BindingSource1, "ステータス"))
        'サブフォームの終了を検知
        AddHandler f_発注処理.FormClosed, AddressOf f_closed
        Me.Enabled = False '先に処理を行っている間，前面に出ているformで動作をロックする
        f_発注処理.Show(Me)

    End Sub

    '年月日表示フォーマットを修正する
    Function SetDateStyle(myStr As String) As String
        ' Slashes are removed first, so an already formatted value such as 2016/01 formats again
        ' to 2016/01.
        Dim readDateStr As String = Replace(myStr, "/", "")
        Dim makeDateStr As String
        ' Examples: 2016 gives 2016/, 201601 gives 2016/01, 20160101 gives 2016/01/01; any other
        ' length returns the input unchanged, slashes included.
        If Len(readDateStr) = 4 Then
            makeDateStr = readDateStr.Substring(0, 4) & "/"
        ElseIf Len(readDateStr) = 6 Then
            makeDateStr = readDateStr.Substring(0, 4) & "/" & readDateStr.Substring(4, 2)
        ElseIf Len(readDateStr) = 8 Then
            makeDateStr = readDateStr.Substring(0, 4) & "/" & readDateStr.Substring(4, 2) & "/" &
                          readDateStr.Substring(6, 2)
        Else
            makeDateStr = myStr
        End If
        Return makeDateStr
    End Function

    '「受注フォームへ追加」選択：確定　正規受注時点で見積日を受注日上書きする
    Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem1.Click
        ' 使用するラベル項目のバインド処理
        '仮受注IDラベルを連動
        Label3.DataBindings.Clear()
        ' Clearing before adding avoids a second binding on the same Text property, which WinForms
        ' rejects with an exception when this menu is used again.
        Label9.DataBindings.Clear()
        Label10.DataBindings.Clear()
        Label11.DataBindings.Clear()

        Label12.DataBindings.Clear()
        Label13.DataBindings.Clear()
        Label14.DataBindings.Clear()
        Label15.DataBindings.Clear()
        Label16.DataBindings.Clear()
        Label17.DataBindings.Clear()

        Label9.DataBindings.Add(New Binding("Text", BindingSource1, "取引先"))
        ' Rebinding Label3 runs Label3_TextChanged, reloading DataGridView2 for the current row.
        Label3.DataBindings.Add(New Binding("Text", BindingSource1, "受注ID"))
        Label10.DataBindings.Add(New Binding("Text", BindingSource1, "取引先ID"))
        Label12.DataBindings.Add(New Binding("Text", BindingSource1, "受注元ID"))
        Label13.DataBindings.Add(New Binding("Text", BindingSource1, "合計金額"))
        Label14.DataBindings.Add(New Binding("Text", BindingSource1, "合計消費税"))
        Label15.DataBindings.Add(New Binding("Text", BindingSource1, "合計仕入額"))
        Label16.DataBindings.Add(New Binding("Text", BindingSource1, "合計外注費"))
        Label17.DataBindings.Add(New Binding("Text", BindingSource1, "合計仲介金"))
        Label11.DataBindings.Add(New Binding("Text", BindingSource1, "ステータス"))

        If DataGridView1.RowCount = 0 Then
            MessageBox.Show("仮受注情報が選択されていません。", "受注フォームへ追加", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        Else
            If Label3.Text = "ID" Then
                MessageBox.Show("仮受注情報が選択されていません。", "受注フォームへ追加", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
        End If

        ' Only the 8-digit form is accepted because 受注日 needs a full date; 20160801 becomes
        ' 2016/08/01 in Label18.
        If ToolStripTextBox1.TextLength = 8 Then
            Label18.Text = SetDateStyle(ToolStripTextBox1.Text)
        Else
            MessageBox.Show("YYYYMMDD の形式で入力してください。" & vbCrLf & "例：20160101", "受注フォームへ移動",
                            MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        '移動後アラート
        'アラート判定
        If MessageBox.Show("[ " & Label18.Text & " ] で見積を受注フォームへ移動します。", "受注フォームへ移動",
                           MessageBoxButtons.OKCancel, MessageBoxIcon.Asterisk) <> DialogResult.Cancel Then
            '受注状態にする
            cn.Open()
            Dim ssql As String
            ' 受注日 is overwritten with the chosen date and 見積flg set to '1', so the row leaves this
            ' form's list on the next reload.
            ssql = "UPDATE 受注 SET 受注日 = @date, 見積flg = '1' WHERE 受注ID = @id"
            cmd = New SQLiteCommand(ssql, cn)
            cmd.Parameters.AddWithValue("@date", Label18.Text)
            cmd.Parameters.AddWithValue("@id", Label3.Text)
            cmd.ExecuteNonQuery()
            cn.Close()

            '受注状態にする
            cn.Open()
            ' The detail lines of the same 受注ID get the same flag.
            ssql = "UPDATE 受注明細 SET 見積flg = '1' WHERE 受注ID = @id"
            cmd = New SQLiteCommand(ssql, cn)
            cmd.Parameters.AddWithValue("@id", Label3.Text)
            cmd.ExecuteNonQuery()
            cn.Close()

            ' Only the grid's selected rows are removed locally, while both updates above used
            ' Label3's ID, the current row.
            For Each row As DataGridViewRow In DataGridView1.SelectedRows
                If row.IsNewRow = False Then
                    'データ側から消す（Mono ではグリッドの行を消してもデータに残る）
                    BindingSource1.RemoveAt(row.Index)
                End If
            Next
            '選んだ行にデータ側を合わせる（Mono では消した後の位置が一行ずれ、空になってもラベルが残る）
            If DataGridView1.CurrentRow IsNot Nothing Then BindingSource1.Position = DataGridView1.CurrentRow.Index Else Label3.Text = ""

            MessageBox.Show("受注フォームへ移動しました。", "受注フォームへ移動", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        End If

    End Sub

End Class
