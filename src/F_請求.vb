' Lists unpaid invoices from a SQLite file and records their delivery and receipt. It loads 請求
' rows whose 状況 is 未収, optionally narrowed to a ステータス picked from the 受注元 list, and shows the 受注明細
' lines of the current row's 受注ID in a second grid. Control moves through data binding: binding
' Label3 to 受注ID makes Label3_TextChanged reload the detail grid each time the current row
' changes. Search boxes narrow the loaded rows with a DataView RowFilter, and Button2 resets it.
' Hidden labels carry state between steps: Label3 holds the current 受注ID (its designer text "受注ID"
' means nothing is selected), Label9 and Label2 hold the formatted dates, and Label7 shows whether
' a search filter is on.
Imports System.Data.SQLite

Public Class F_請求
    ''' <summary>
    ''' The path is relative, so SQLite resolves data.db against the process's current directory.
    ''' Loads leave the connection closed again when they finish, and so do the update handlers on
    ''' success or failure.
    ''' </summary>
    Private cn As New SQLiteConnection("Data Source = data.db")
    ''' <summary>
    ''' Shared by every load; each reload replaces it with a new adapter for the query it needs.
    ''' </summary>
    Private dadp As SQLiteDataAdapter

    ''' <summary>
    ''' Each DataSet holds the one table named in its Fill call, and the grids and labels bind to
    ''' that table.
    ''' </summary>
    Private 請求set As New DataSet("t_請求")
    Private 受注明細set As New DataSet("t_受注明細")
    Private 受注元set As New DataSet("t_受注元")

    ''' <summary>
    ''' Reused by both update handlers; each statement builds a new command with its own parameters.
    ''' </summary>
    Private cmd As SQLiteCommand

    'テキストボックスに数値のみ入力
    Private Sub TextBox1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        '数字とバックスペースキー以外は押せなくする
        Dim KeyChar As Integer = Asc(e.KeyChar)
        ' 48 to 57 are the codes for '0' to '9' and 8 is backspace, so '/' (47) or 'a' (97) is
        ' swallowed. Only key presses are checked; pasted text is not filtered here.
        If ((KeyChar < 48) Or (57 < KeyChar)) And (KeyChar <> 8) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' ToolStripTextBox1 holds the delivery date read by 上記の日付で納品, so typing is limited to digits,
    ''' matching the YYYYMMDD check there.
    ''' </summary>
    Private Sub ToolStripTextBox1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ToolStripTextBox1.KeyPress
        Dim KeyChar As Integer = Asc(e.KeyChar)
        If ((KeyChar < 48) Or (57 < KeyChar)) And (KeyChar <> 8) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' ToolStripTextBox2 holds the receipt date read by 上記の日付で領収, with the same
    ''' digits-and-backspace rule.
    ''' </summary>
    Private Sub ToolStripTextBox2_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ToolStripTextBox2.KeyPress
        Dim KeyChar As Integer = Asc(e.KeyChar)
        If ((KeyChar < 48) Or (57 < KeyChar)) And (KeyChar <> 8) Then
            e.Handled = True
        End If
    End Sub

    'キー操作
    Private Sub F_請求_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        'F12キーが押されたとき
        If e.KeyCode = Keys.F12 Then
            'フォームを閉じる
            Me.Close()
        End If
    End Sub

    Private Sub F_請求_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' These labels are kept hidden and used only to carry values between handlers.
        Label2.Hide()
        Label3.Hide()
        Label6.Hide()
        Label9.Hide()
        Label10.Hide()

        Label7.Visible = False

        ' Both date boxes start as today in yyyyMMdd, eight digits, so the menu actions pass their
        ' length check without any typing.
        Dim 本日 = Today.ToString("yyyyMMdd")
        ToolStripTextBox1.Text = 本日
        ToolStripTextBox2.Text = 本日

        DataGridView1.RowTemplate.Height = 30
        DataGridView2.RowTemplate.Height = 30

        ' The connection is opened by hand here and closed right after the Fill.
        cn.Open()
        dadp = New SQLiteDataAdapter("SELECT * FROM 受注元 ORDER BY 受注元 ASC", cn)
        dadp.Fill(受注元set, "t_受注元")
        BindingSource3.DataSource = 受注元set.Tables("t_受注元")
        cn.Close()
        ' The column settings below index grid columns, so they rely on the grids already being
        ' bound. Binding ComboBox1 sets its text, which runs ComboBox1_TextChanged to fill
        ' DataGridView1, and the Label3 binding made there fills DataGridView2.
        ComboBox1.DataSource = BindingSource3
        ComboBox1.DisplayMember = "受注元"

        ' Column indexes follow the column order of the 請求 table returned by SELECT *, so a change
        ' to that table's columns shifts what each index hides or sizes.
        DataGridView1.Columns(0).Visible = False '請求ID
        DataGridView1.Columns(2).Visible = False '受注ID
        DataGridView1.Columns(10).Visible = False '納品日
        DataGridView1.Columns(11).Visible = False '状況
        DataGridView1.Columns(12).Visible = False '領収日
        DataGridView1.Columns(13).Visible = False '印紙
        DataGridView1.Columns(15).Visible = False '参照番号

        DataGridView1.Columns(1).Width = 95 '請求書番号
        DataGridView1.Columns(3).Width = 95 '請求日
        DataGridView1.Columns(4).Width = 75 '支払期限
        DataGridView1.Columns(5).Width = 75 '宛名
        DataGridView1.Columns(6).Width = 170 '宛名サブ
        DataGridView1.Columns(7).Width = 38 '敬称
        DataGridView1.Columns(8).Width = 75 '請求書出力日
        DataGridView1.Columns(9).Width = 100 '納品書出力日
        DataGridView1.Columns(14).Width = 75 '振込口座

        ' These indexes follow the column order of 受注明細, loaded by Label3_TextChanged.
        DataGridView2.Columns(0).Visible = False '受注ID 
        DataGridView2.Columns(1).Visible = False '取引先コード
        '品番 3
        DataGridView2.Columns(2).Visible = False '品名コード
        DataGridView2.Columns(11).Visible = False '発注納期
        DataGridView2.Columns(12).Visible = False '出荷完了
        DataGridView2.Columns(13).Visible = False '備考
        DataGridView2.Columns(15).Visible = False '合計商品数

        DataGridView2.Columns(3).Width = 270 '規格 
        DataGridView2.Columns(4).Width = 65 '納品数
        DataGridView2.Columns(5).Width = 40 '単位
        DataGridView2.Columns(6).Width = 80 '単価
        DataGridView2.Columns(7).Width = 65 '金額
        DataGridView2.Columns(8).Width = 65 '消費税
        DataGridView2.Columns(9).Width = 65 '商品合計
        DataGridView2.Columns(10).Width = 65 '原価
        DataGridView2.Columns(14).Width = 80 '発注番号

        ' Clearing the text runs ComboBox1_TextChanged again, so the list opens with every unpaid
        ' invoice and no ステータス condition.
        ComboBox1.Text = ""
    End Sub

    '検索
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        ' With all three boxes empty the click does nothing and any filter already in place stays.
        If TextBox2.TextLength = 0 And TextBox3.TextLength = 0 And TextBox1.TextLength = 0 Then
        Else

            ' The designer text is not an ID. Clearing it makes the 取引先ID term match every row when
            ' no customer has been set.
            If Label6.Text = "取引先ID" Then
                Label6.Text = ""
            Else
            End If

            ' TextBox2 is locked and shown pink while a filter is on; Button2 unlocks it and
            ' restores the yellow colour.
            TextBox2.ReadOnly = True
            TextBox2.BackColor = Color.Pink
            '検索(DataView)
            With CType(BindingSource1.DataSource, DataTable).DefaultView

                .RowFilter = ""
                ' With TextBox3 = "12" and the other boxes empty, this reads ('' = '' Or 取引先ID = '') And
                ' 受注ID LIKE '%12%' And 請求書番号 LIKE '%%' and 宛名 LIKE '%%'. The filter works on rows
                ' already loaded and runs no query.
                .RowFilter = String.Format("('{0}' = '' Or 取引先ID = '{0}') And 受注ID LIKE '%{1}%' And 請求書番号 LIKE '%{2}%' and 宛名 LIKE '%{3}%'", Label6.Text, 検索語(TextBox3.Text), TextBox1.Text, 検索語(TextBox2.Text))

                ' Label7 marks that a search filter is active; the no-result checks and Button2
                ' read it.
                If TextBox2.TextLength <> 0 Or TextBox3.TextLength <> 0 Or TextBox1.TextLength <> 0 Then
                    Label7.Visible = True
                End If

                ' The no-result message appears only when no ステータス is chosen, and Rows.Count here
                ' counts the rows left visible by the filter.
                If ComboBox1.Text = "" Then
                    If Label7.Visible = True Then
                        If DataGridView1.Rows.Count = 0 Then
                            MessageBox.Show("検索結果がありません。" _
                                                             , "請求検索" _
                                                          , MessageBoxButtons.OK _
                                                          , MessageBoxIcon.Exclamation)
                        End If
                    End If
                End If

            End With
        End If
    End Sub

    '検索時の取引先選択
    Private Sub TextBox2_DoubleClick(sender As Object, e As EventArgs) Handles TextBox2.DoubleClick
        ' The picker gets this form as owner and "請求" in its Label3 before it opens modally.
        Dim dlg As New F_受注登録_取引先選択
        dlg.Label3.Text = "請求"
        dlg.ShowDialog(Me)
    End Sub

    Private Sub ComboBox1_TextChanged(sender As Object, e As EventArgs) Handles ComboBox1.TextChanged

        ' The count is read once when the loop starts and index 0 is removed each time, so 3 rows
        ' give three removals of the first row.
        If DataGridView1.Rows.Count > 0 Then
            For i As Integer = 0 To DataGridView1.Rows.Count - 1
                Call DataGridView1.Rows.RemoveAt(0)
            Next
        End If

        請求set.Clear()

        If ComboBox1.Text = "" Then
            ' cn is closed here, so Fill opens it for the query and closes it again afterwards.
            dadp = New SQLiteDataAdapter("SELECT * FROM 請求 WHERE 状況 = '未収' ORDER BY 支払い期限 ASC", cn)
        Else
            ' The combo text is passed as a parameter and compared with the ステータス column.
            dadp = New SQLiteDataAdapter("SELECT * FROM 請求 WHERE 状況 = '未収' and ステータス = @status ORDER BY 支払い期限 ASC", cn)
            dadp.SelectCommand.Parameters.AddWithValue("@status", ComboBox1.Text)
        End If

        dadp.Fill(請求set, "t_請求")
        BindingSource1.DataSource = 請求set.Tables("t_請求")
        DataGridView1.DataSource = BindingSource1

        ' Bindings are cleared first because a second binding to the same Text property of a
        ' control throws.
        Label3.DataBindings.Clear()
        Label10.DataBindings.Clear()
        Label11.DataBindings.Clear()
        Label12.DataBindings.Clear()
        Label13.DataBindings.Clear()

        ' Each change of the current row changes Label3's text, which runs Label3_TextChanged to
        ' load that order's detail lines.
        Label3.DataBindings.Add(New Binding("Text", BindingSource1, "受注ID"))

        Label10.DataBindings.Add(New Binding("Text", BindingSource1, "取引先ID"))
        Label11.DataBindings.Add(New Binding("Text", BindingSource1, "請求書出力日"))
        Label12.DataBindings.Add(New Binding("Text", BindingSource1, "納品書出力日"))
        Label13.DataBindings.Add(New Binding("Text", BindingSource1, "納品日"))


        If ComboBox1.Text = "" Then
            If Label7.Visible = True Then
                If DataGridView1.Rows.Count = 0 Then
                    MessageBox.Show("検索結果がありません。" _
                                                              , "請求検索" _
                                                          , MessageBoxButtons.OK _
                                                          , MessageBoxIcon.Exclamation)
                End If
            End If
        End If


    End Sub


    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click

        ' The reset is skipped only when the boxes are empty and no filter is marked active.
        If TextBox2.TextLength = 0 And TextBox3.TextLength = 0 And TextBox1.TextLength = 0 And Not Label7.Visible Then
        Else

            ' Label6 ends up empty, so the 取引先ID term of the filter below matches every row.
            Label6.Text = "取引先ID"
            TextBox2.Clear()
            TextBox3.Clear()
            TextBox1.Clear()

            If Label6.Text = "取引先ID" Then
                Label6.Text = ""
            Else
            End If
            TextBox2.ReadOnly = False
            TextBox2.BackColor = Color.FromArgb(255, 255, 192)
            '検索(DataView)
            With CType(BindingSource1.DataSource, DataTable).DefaultView

                .RowFilter = ""
                ' It runs with the boxes just cleared, and this filter has no 宛名 term.
                .RowFilter = String.Format("('{0}' = '' Or 取引先ID = '{0}') And 受注ID LIKE '%{1}%' And 請求書番号 LIKE '%{2}%'", Label6.Text, 検索語(TextBox3.Text), TextBox1.Text)

                ' Hiding Label7 marks the filter as off for the no-result checks.
                Label7.Visible = False


            End With
        End If
    End Sub

    Private Sub Label3_TextChanged(sender As Object, e As EventArgs) Handles Label3.TextChanged
        ' Rows are removed through BindingSource2, not the grid. Fill adds to the rows already in
        ' t_受注明細, so the previous order's lines are removed first.
        If DataGridView2.Rows.Count > 0 Then
            For i As Integer = 0 To DataGridView2.Rows.Count - 1
                'データ側から消す（Mono ではグリッドの行を消してもデータに残る）
                Call BindingSource2.RemoveAt(0)
            Next
        End If

        ' Label3 holds the current 受注ID; Fill opens and closes cn itself because it is closed
        ' here.
        dadp = New SQLiteDataAdapter("SELECT * FROM 受注明細 WHERE 受注ID = @id", cn)
        dadp.SelectCommand.Parameters.AddWithValue("@id", Label3.Text)

        dadp.Fill(受注明細set, "t_受注明細")
        BindingSource2.DataSource = 受注明細set.Tables("t_受注明細")
        DataGridView2.DataSource = BindingSource2

        ' Header clicks cannot re-sort the detail lines.
        For Each column As DataGridViewColumn In DataGridView2.Columns
            column.SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        DataGridView2.ClearSelection()
    End Sub

    Private Sub 請求書の作成ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 請求書の作成ToolStripMenuItem.Click
        ' The designer text "受注ID" in Label3, or an empty list, means no invoice is current.
        If Label3.Text = "受注ID" OrElse DataGridView1.RowCount = 0 Then
            MessageBox.Show("請求情報が選択されていません。" _
               , "請求書作成" _
               , MessageBoxButtons.OK _
               , MessageBoxIcon.Exclamation)

            Exit Sub
        End If

        Dim dlg As New F_請求書作成

        ' The handler is attached before Show so that closing the dialog always reaches f_closed.
        AddHandler dlg.FormClosed, AddressOf f_closed

        ' GetValue gives the default 30 when the value is missing, and Nothing when the key itself
        ' is missing, which also gives 30 days.
        Dim pdline As Integer = If(Microsoft.Win32.Registry.GetValue("HKEY_CURRENT_USER\Software\dsm", "pdline", 30), 30)
        dlg.DateTimePicker1.Value = Today.AddDays(pdline)

        ' The bindings use BindingSource1, so the dialog starts on the invoice current here. By
        ' default they also write edits back into that in-memory row.
        dlg.Label5.DataBindings.Add(New Binding("Text", BindingSource1, "ID"))
        dlg.Label1.DataBindings.Add(New Binding("Text", BindingSource1, "受注ID"))
        dlg.TextBox2.DataBindings.Add(New Binding("Text", BindingSource1, "請求書番号"))
        dlg.DateTimePicker2.DataBindings.Add(New Binding("Text", BindingSource1, "請求日"))
        dlg.DateTimePicker1.DataBindings.Add(New Binding("Text", BindingSource1, "支払い期限"))
        dlg.TextBox1.DataBindings.Add(New Binding("Text", BindingSource1, "宛名"))
        dlg.ComboBox1.DataBindings.Add(New Binding("Text", BindingSource1, "敬称"))
        ' This form stays disabled while the non-modal dialog is open; f_closed enables it again.
        Me.Enabled = False
        dlg.Show()
    End Sub
    ''' <summary>
    ''' Runs when the invoice-creation dialog closes. It enables this form again and reloads the
    ''' unpaid list with the same query choice as ComboBox1_TextChanged, so changes made by the
    ''' dialog show up.
    ''' </summary>
    Private Sub f_closed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs)
        Me.Enabled = True
        If DataGridView1.Rows.Count > 0 Then
            For i As Integer = 0 To DataGridView1.Rows.Count - 1
                Call DataGridView1.Rows.RemoveAt(0)
            Next
        End If

        請求set.Clear()
        ' Opened by hand, so Fill leaves it open until the Close after the rebinding.
        cn.Open()

        If ComboBox1.Text = "" Then
            dadp = New SQLiteDataAdapter("SELECT * FROM 請求 WHERE 状況 = '未収' ORDER BY 支払い期限 ASC", cn)
        Else
            dadp = New SQLiteDataAdapter("SELECT * FROM 請求 WHERE 状況 = '未収' and ステータス = @status ORDER BY 支払い期限 ASC", cn)
            dadp.SelectCommand.Parameters.AddWithValue("@status", ComboBox1.Text)
        End If

        dadp.Fill(請求set, "t_請求")
        BindingSource1.DataSource = 請求set.Tables("t_請求")
        DataGridView1.DataSource = BindingSource1
        cn.Close()
        ' The labels are rebound to the refilled source, with the clear-then-add order that avoids
        ' duplicate bindings.
        Label3.DataBindings.Clear()
        Label10.DataBindings.Clear()
        Label11.DataBindings.Clear()
        Label12.DataBindings.Clear()
        Label13.DataBindings.Clear()

        Label3.DataBindings.Add(New Binding("Text", BindingSource1, "受注ID"))
        Label10.DataBindings.Add(New Binding("Text", BindingSource1, "取引先ID"))
        Label11.DataBindings.Add(New Binding("Text", BindingSource1, "請求書出力日"))
        Label12.DataBindings.Add(New Binding("Text", BindingSource1, "納品書出力日"))
        Label13.DataBindings.Add(New Binding("Text", BindingSource1, "納品日"))

        ' Column layout is applied again after the grid is rebound, with the same indexes as in
        ' the Load handler.
        DataGridView1.Columns(0).Visible = False '請求ID
        DataGridView1.Columns(2).Visible = False '受注ID
        DataGridView1.Columns(10).Visible = False '納品日
        DataGridView1.Columns(11).Visible = False '状況
        DataGridView1.Columns(12).Visible = False '領収日
        DataGridView1.Columns(13).Visible = False '用紙
        DataGridView1.Columns(15).Visible = False '参照番号

        DataGridView1.Columns(1).Width = 95 '請求書番号
        DataGridView1.Columns(3).Width = 95 '請求日
        DataGridView1.Columns(4).Width = 75 '支払期限
        DataGridView1.Columns(5).Width = 75 '宛名
        DataGridView1.Columns(6).Width = 170 '宛名サブ
        DataGridView1.Columns(7).Width = 38 '敬称
        DataGridView1.Columns(8).Width = 75 '請求書出力日
        DataGridView1.Columns(9).Width = 100 '納品書出力日
        DataGridView1.Columns(14).Width = 75 '振込口座


        DataGridView2.Columns(0).Visible = False '受注ID 
        DataGridView2.Columns(1).Visible = False '取引先コード
        '品番 3
        DataGridView2.Columns(2).Visible = False '品番コード
        DataGridView2.Columns(11).Visible = False '発注納期
        DataGridView2.Columns(12).Visible = False '出荷完了
        DataGridView2.Columns(13).Visible = False '備考

        'data grid view 二個の方
        DataGridView2.Columns(1).Width = 100 '取引先コード
        DataGridView2.Columns(3).Width = 270 '規格 
        DataGridView2.Columns(4).Width = 65 '納品数
        DataGridView2.Columns(5).Width = 40 '単位
        DataGridView2.Columns(6).Width = 80 '単価
        DataGridView2.Columns(7).Width = 65 '金額
        DataGridView2.Columns(8).Width = 65 '消費税
        DataGridView2.Columns(9).Width = 65 '商品合計
        DataGridView2.Columns(10).Width = 65 '原価
        DataGridView2.Columns(14).Width = 80 '発注番号

        ' Same no-result check as the search, with its own title.
        If ComboBox1.Text = "" Then
            If Label7.Visible = True Then
                If DataGridView1.Rows.Count = 0 Then
                    MessageBox.Show("検索結果がありません。" _
                                                             , "受注検索" _
                                                          , MessageBoxButtons.OK _
                                                          , MessageBoxIcon.Exclamation)
                End If
            End If
        End If

    End Sub

    '日付変換
    Public Function SetDateStyle(ByVal myStr As String) As String
        ' Strips every '/' and regroups by length only, without checking the digits as a date.
        ' Both callers pass only 8-character text, so from this form only the 8-character branch
        ' runs.
        Dim tmpStr As String

        tmpStr = Replace(myStr, "/", "") '/を除去

        ' For example, "1234" gives "1234/", "123456" gives "1234/56", and "12345678" gives
        ' "1234/56/78".
        If Len(tmpStr) = 4 Then
            SetDateStyle = tmpStr.Substring(0, 4) & "/"
        ElseIf Len(tmpStr) = 6 Then
            SetDateStyle = tmpStr.Substring(0, 4) & "/" & tmpStr.Substring(4, 2)
        ElseIf Len(tmpStr) = 8 Then
            SetDateStyle = tmpStr.Substring(0, 4) & "/" & tmpStr.Substring(4, 2) & "/" & tmpStr.Substring(6, 2)
        Else
            ' Any other length, such as 5 or 10 characters, is returned unchanged with its
            ' slashes.
            SetDateStyle = myStr
        End If

    End Function

    Private Sub 上記の日付で納品ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 上記の日付で納品ToolStripMenuItem.Click
        ' Same no-selection guard as invoice creation.
        If Label3.Text = "受注ID" OrElse DataGridView1.RowCount = 0 Then
            MessageBox.Show("請求情報が選択されていません。" _
                , "納品フォームへ追加" _
                , MessageBoxButtons.OK _
                , MessageBoxIcon.Exclamation)

            Exit Sub
        End If
        '日付フォーマットコード
        If ToolStripTextBox1.TextLength = 8 Then
            ' Label9 keeps the slash form, which is the text written to 納品日 below.
            Label9.Text = SetDateStyle(ToolStripTextBox1.Text)
        Else
            MessageBox.Show("YYYYMMDD の形式で入力してください。" & vbCrLf &
                                                         "例：20160101" _
                                              , "納品フォームへ追加" _
                                           , MessageBoxButtons.OK _
                                           , MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        ' The user confirms the formatted date; Cancel leaves the database untouched.
        Dim result1 As DialogResult = MessageBox.Show("[ " & Label9.Text & " ] で納品フォームへ追加します。", "納品フォームへ追加", MessageBoxButtons.OKCancel, MessageBoxIcon.Information)

        If result1 = DialogResult.Cancel Then
            Exit Sub
        ElseIf result1 = DialogResult.OK Then
            ' The two UPDATEs run in one transaction, so if the 受注 update throws, the 納品日
            ' written to 請求 is rolled back too.
            Try
                '請求
                cn.Open()
                Dim tr As SQLiteTransaction = cn.BeginTransaction()
                Dim sql As String = "UPDATE 請求 set '納品日' = @date where 受注ID = @id"
                cmd = New SQLiteCommand(sql, cn)
                cmd.Parameters.AddWithValue("@date", Label9.Text)
                cmd.Parameters.AddWithValue("@id", Label3.Text)
                cmd.ExecuteNonQuery()
                '受注
                sql = "UPDATE 受注 set '納品日' = @date, '納品書出力日' = @printed where 受注ID = @id"
                cmd = New SQLiteCommand(sql, cn)
                cmd.Parameters.AddWithValue("@date", Label9.Text)
                ' Label12 is bound to the current invoice's 納品書出力日, so that value is copied onto
                ' the order row.
                cmd.Parameters.AddWithValue("@printed", Label12.Text)
                cmd.Parameters.AddWithValue("@id", Label3.Text)
                cmd.ExecuteNonQuery()
                tr.Commit()
                cn.Close()

                MessageBox.Show("納品フォームへ追加しました。", "納品フォームへ追加", MessageBoxButtons.OK, MessageBoxIcon.Information)

                ' The list is reloaded as in f_closed. The invoice stays listed because its 状況 is
                ' still 未収.
                If DataGridView1.Rows.Count > 0 Then
                    For i As Integer = 0 To DataGridView1.Rows.Count - 1
                        Call DataGridView1.Rows.RemoveAt(0)
                    Next
                End If

                請求set.Clear()
                cn.Open()

                If ComboBox1.Text = "" Then
                    dadp = New SQLiteDataAdapter("SELECT * FROM 請求 WHERE 状況 = '未収' ORDER BY 支払い期限 ASC", cn)
                Else
                    dadp = New SQLiteDataAdapter("SELECT * FROM 請求 WHERE 状況 = '未収' and ステータス = @status ORDER BY 支払い期限 ASC", cn)
                    dadp.SelectCommand.Parameters.AddWithValue("@status", ComboBox1.Text)
                End If

                dadp.Fill(請求set, "t_請求")
                BindingSource1.DataSource = 請求set.Tables("t_請求")
                DataGridView1.DataSource = BindingSource1
                cn.Close()
                Label3.DataBindings.Clear()
                Label10.DataBindings.Clear()
                Label11.DataBindings.Clear()
                Label12.DataBindings.Clear()
                Label13.DataBindings.Clear()

                Label3.DataBindings.Add(New Binding("Text", BindingSource1, "受注ID"))
                Label10.DataBindings.Add(New Binding("Text", BindingSource1, "取引先ID"))
                Label11.DataBindings.Add(New Binding("Text", BindingSource1, "請求書出力日"))
                Label12.DataBindings.Add(New Binding("Text", BindingSource1, "納品書出力日"))
                Label13.DataBindings.Add(New Binding("Text", BindingSource1, "納品日"))

                DataGridView1.Columns(0).Visible = False '請求ID
                DataGridView1.Columns(2).Visible = False '受注ID
                DataGridView1.Columns(10).Visible = False '納品日
                DataGridView1.Columns(11).Visible = False '状況
                DataGridView1.Columns(12).Visible = False '領収日
                DataGridView1.Columns(13).Visible = False '用紙
                DataGridView1.Columns(15).Visible = False '参照番号

                DataGridView1.Columns(1).Width = 95 '請求書番号
                DataGridView1.Columns(3).Width = 95 '請求日
                DataGridView1.Columns(4).Width = 75 '支払期限
                DataGridView1.Columns(5).Width = 75 '宛名
                DataGridView1.Columns(6).Width = 170 '宛名サブ
                DataGridView1.Columns(7).Width = 38 '敬称
                DataGridView1.Columns(8).Width = 75 '請求書出力日
                DataGridView1.Columns(9).Width = 100 '納品書出力日
                DataGridView1.Columns(14).Width = 75 '振込口座


                DataGridView2.Columns(0).Visible = False '受注ID 
                DataGridView2.Columns(1).Visible = False '取引先コード
                '品番 3
                DataGridView2.Columns(2).Visible = False '品名コード
                DataGridView2.Columns(11).Visible = False '発注納期
                DataGridView2.Columns(12).Visible = False '出荷完了
                DataGridView2.Columns(13).Visible = False '備考

                'data grid view 二個の方
                DataGridView2.Columns(1).Width = 100 '取引先コード
                DataGridView2.Columns(3).Width = 270 '規格 
                DataGridView2.Columns(4).Width = 65 '納品数
                DataGridView2.Columns(5).Width = 40 '単位
                DataGridView2.Columns(6).Width = 80 '単価
                DataGridView2.Columns(7).Width = 65 '金額
                DataGridView2.Columns(8).Width = 65 '消費税
                DataGridView2.Columns(9).Width = 65 '商品合計
                DataGridView2.Columns(10).Width = 65 '原価
                DataGridView2.Columns(14).Width = 80 '発注番号

            Catch ex As Exception
                ' Every exception lands here and is shown with its own message. cn is closed so
                ' later Open calls start from a closed connection.
                cn.Close()
                ' The dialog caption carries the error code, and the message adds the exception
                ' text.
                MessageBox.Show("納品フォームへ追加できませんでした。" & vbCrLf & ex.Message, "エラーコード：F_請求-納品T-C", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub

    Private Sub 上記の日付で領収ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 上記の日付で領収ToolStripMenuItem.Click
        ' Same no-selection guard as the other menu actions.
        If Label3.Text = "受注ID" OrElse DataGridView1.RowCount = 0 Then
            MessageBox.Show("請求情報が選択されていません。" _
               , "領収フォームへ移動" _
               , MessageBoxButtons.OK _
               , MessageBoxIcon.Exclamation)

            Exit Sub
        End If

        If ToolStripTextBox2.TextLength = 8 Then
            ' Label2 holds the slash form written to 領収日.
            Label2.Text = SetDateStyle(ToolStripTextBox2.Text)
        Else
            MessageBox.Show("YYYYMMDD の形式で入力してください。" & vbCrLf &
                                                         "例：20160101",
                                         "領収フォームへ移動",
                                         MessageBoxButtons.OK,
                                         MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        Dim result1 As DialogResult = MessageBox.Show("[ " & Label2.Text & " ] で領収フォームへ移動します。", "領収フォームへ移動", MessageBoxButtons.OKCancel, MessageBoxIcon.Information)

        ' Cancel does nothing and leaves the database untouched.
        If result1 = DialogResult.Cancel Then
        ElseIf result1 = DialogResult.OK Then
            Try
                cn.Open()
                ' Setting 状況 to 領収 takes every 請求 row with this 受注ID out of the 未収 list.
                Dim sql As String = "UPDATE 請求 set '状況' = '領収', '領収日' = @date where 受注ID = @id"
                cmd = New SQLiteCommand(sql, cn)
                cmd.Parameters.AddWithValue("@date", Label2.Text)
                cmd.Parameters.AddWithValue("@id", Label3.Text)
                cmd.ExecuteNonQuery()
                cn.Close()

                ' Instead of reloading, the selected rows are removed from the bound table. This
                ' only changes the in-memory DataSet, because no adapter update follows.
                For Each row In DataGridView1.SelectedRows
                    'データ側から消す（Mono ではグリッドの行を消してもデータに残る）
                    If Not row.IsNewRow Then BindingSource1.RemoveAt(row.Index)
                Next
                '選んだ行にデータ側を合わせる（Mono では消した後の位置が一行ずれ、空になってもラベルが残る）
                If DataGridView1.CurrentRow IsNot Nothing Then BindingSource1.Position = DataGridView1.CurrentRow.Index Else Label3.Text = ""

                MessageBox.Show("領収フォームへ移動しました。", "領収フォームへ移動", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Catch ex As Exception
                cn.Close()
                ' Unlike the delivery handler, the exception text is not shown.
                MessageBox.Show("未知のエラーが発生しました。", "Error: F_請求 - 領収済みTSMI-C", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub

End Class
