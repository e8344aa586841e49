' Runs a Windows Forms screen that builds one order and its detail lines in a local SQLite file,
' data.db. On load it takes the newest 受注 row as the order being built, closes if lines already
' exist for it, and lays out the line grid. Adding a line (Button4, F10) deducts item stock and
' purchase remaining counts in the database, inserts a 受注明細 row that keeps the pre-sale counts,
' and reloads the grid; deleting the last line writes those kept counts back. Registering
' (Button5, F11) sums the line columns and rewrites the 受注 row, while cancelling (Button6, F12)
' deletes it. One connection, adapter and command field are shared, and each handler opens and
' closes the connection around its own statements.
Imports System.Data.SQLite
Imports Microsoft.Win32

Public Class F_受注登録
    ''' <summary>
    ''' Shared by every handler; each opens it before its statements and closes it after, in the
    ''' Catch blocks too, because calling Open on a connection that is already open throws.
    ''' </summary>
    Dim cn As New SQLiteConnection("Data Source = data.db")
    ''' <summary>
    ''' Reused by every query; each load replaces it with a new adapter bound to that query.
    ''' </summary>
    Dim dadp As SQLiteDataAdapter
    ''' <summary>
    ''' Filled by Load and refilled after each added line; BindingSource2 exposes its t_受注明細 table
    ''' to DataGridView1 and to the hidden controls that the delete handler reads.
    ''' </summary>
    Dim 受注明細set As New DataSet("t_受注明細")
    ''' <summary>
    ''' Loaded once in Load, newest ID first, so Label13 binds to the ID of its first row.
    ''' </summary>
    Dim 受注set As New DataSet("t_受注")
    ''' <summary>
    ''' Loaded on demand by Button6 and the delete handler and shown only in the hidden
    ''' DataGridView3.
    ''' </summary>
    Dim 仕入set As New DataSet("t_仕入")
    Dim 品目set As New DataSet("t_品目")
    Dim cmd As SQLiteCommand

    '金額に使用可能なキーコントロール(TextBox8)
    Private Sub TextBox8_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox8.KeyPress
        ' Character 8 is Backspace and 46 to 57 covers ".", "/" and the digits, so decimals can be
        ' typed; Button4 then checks the text with Double.TryParse.
        Select Case Asc(e.KeyChar)
            Case 46 To 57, 8 '数字キー、バックスペースキー、ドットのみ有効にする
            Case Else
                '0～9と、バックスペースキー以外の時は、イベントをキャンセルする
                e.Handled = True
        End Select
    End Sub

    '金額に使用可能なキーコントロール(TextBox10)
    Private Sub TextBox10_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox10.KeyPress
        ' Digits only, since Button4 reads TextBox10 with Integer.Parse.
        Select Case Asc(e.KeyChar)
            Case 48 To 57, 8 '数字キー、バックスペースキーのみ有効にする
            Case Else
                '0～9と、バックスペースキー以外の時は、イベントをキャンセルする
                e.Handled = True
        End Select
    End Sub

    '金額に使用可能なキーコントロール(TextBox7)
    Private Sub TextBox7_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox7.KeyPress
        ' 45 adds "-" to the range, so a negative unit price can be typed; TextBox7_TextChanged
        ' skips a lone "-".
        Select Case Asc(e.KeyChar)
            Case 45 To 57, 8 '数字キー、バックスペースキー、マイナス、ドットのみ有効にする
            Case Else
                '0～9と、バックスペースキー以外の時は、イベントをキャンセルする
                e.Handled = True
        End Select
    End Sub

    '金額に使用可能なキーコントロール(TextBox9)
    Private Sub TextBox9_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox9.KeyPress
        ' Digits only, since Button4 reads TextBox9 with Integer.Parse.
        Select Case Asc(e.KeyChar)
            Case 48 To 57, 8 '数字キー、バックスペースキーのみ有効にする
            Case Else
                '0～9と、バックスペースキー以外の時は、イベントをキャンセルする
                e.Handled = True
        End Select
    End Sub

    '金額に使用可能なキーコントロール(TextBox1)
    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        ' Same range as TextBox8, so "." and "/" pass here and Button4 rejects text that is not a
        ' number.
        Select Case Asc(e.KeyChar)
            Case 46 To 57, 8 '数字キー、バックスペースキー、ドットのみ有効にする
            Case Else
                '0～9と、バックスペースキー以外の時は、イベントをキャンセルする
                e.Handled = True
        End Select
    End Sub

    '金額に使用可能なキーコントロール(TextBox11)
    Private Sub TextBox11_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox11.KeyPress
        ' Digits only; Button4 stores this 委託金 text as entered.
        Select Case Asc(e.KeyChar)
            Case 48 To 57, 8 '数字キー、バックスペースキーのみ有効にする
            Case Else
                '0～9と、バックスペースキー以外の時は、イベントをキャンセルする
                e.Handled = True
        End Select
    End Sub

    Protected Overrides ReadOnly Property CreateParams As CreateParams
        <System.Security.Permissions.SecurityPermission(System.Security.Permissions.SecurityAction.Demand, Flags:=System.Security.Permissions.SecurityPermissionFlag.UnmanagedCode)>
        Get
            Dim param As CreateParams = MyBase.CreateParams
            Const CS_NOCLOSE As Integer = &H200
            ' Adding the CS_NOCLOSE class style disables the window's close box, so the user
            ' leaves this screen through register, cancel or the other paths that call Me.Close.
            param.ClassStyle = param.ClassStyle Or CS_NOCLOSE
            Return param
        End Get
    End Property

    '定型処理
    Private Sub F_受注登録_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles MyBase.KeyDown
        ' F10 adds the line and returns focus to the item box for the next entry; F11 registers
        ' and F12 cancels, each through the same Click handler as its button.
        If e.KeyCode = Keys.F10 Then '『F10』キーが押されたら・・・
            Button4.PerformClick()
            TextBox3.Focus()
        ElseIf e.KeyCode = Keys.F11 Then '『F11』キーが押されたら・・・
            Button5.PerformClick()
        ElseIf e.KeyCode = Keys.F12 Then '『F12』キーが押されたら・・・
            Button6.PerformClick()
        End If
    End Sub

    '受注キャンセル
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        Dim sql As String
        ' Cancelling is allowed only after every line has been deleted through the menu, because
        ' that path is what writes stock and remaining counts back.
        If DataGridView1.RowCount <> 0 Then
            MessageBox.Show("キャンセルをする場合は、先に受注明細を全て削除してください。", "受注登録", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            '仕入TBL BindingSource5
            dadp = New SQLiteDataAdapter("SELECT * FROM 仕入 WHERE ID = @ID", cn)
            dadp.SelectCommand.Parameters.AddWithValue("@ID", Label29.Text)
            dadp.Fill(仕入set, "t_仕入")
            BindingSource5.DataSource = 仕入set.Tables("t_仕入")
            DataGridView3.DataSource = BindingSource5
            '品目TBL BindingSource4
            dadp = New SQLiteDataAdapter("SELECT * FROM 品目 WHERE ID = @ID", cn)
            dadp.SelectCommand.Parameters.AddWithValue("@ID", Label31.Text)
            dadp.Fill(品目set, "t_品目")
            BindingSource4.DataSource = 品目set.Tables("t_品目")
            DataGridView2.DataSource = BindingSource4
            'データグリッドビューに登録されている行数分をカウントして処理
            Try
                Dim iCntData As Integer
                For iCntData = 0 To DataGridView1.RowCount - 1
                    '在庫数を講じる
                    cn.Open()
                    If Label30.Text <> "m残数" AndAlso Label30.Text <> "" AndAlso Label30.Text <> "0" Then
                        Label27.DataBindings.Clear()
                        Label27.DataBindings.Add(New Binding("Text", BindingSource5, "残数"))
                        '在庫管理する仕入がない場合、残数は変更しない
                        Dim 残数変換数 As Integer = Integer.Parse(Label30.Text)
                        Dim Num As Integer = Integer.Parse(TextBox6.Text)
                        sql = "UPDATE 仕入 set '残数' = @Value where ID = @ID"
                        cmd = New SQLiteCommand(sql, cn)
                        cmd.Parameters.AddWithValue("@Value", CStr(残数変換数))
                        cmd.Parameters.AddWithValue("@ID", Label29.Text)
                        cmd.ExecuteNonQuery()
                    End If
                    cn.Close()
                    '品目の在庫数を差し戻す
                    cn.Open()
                    If TextBox4.TextLength <> 0 AndAlso TextBox4.Text <> "0" Then
                        Dim 在庫変換数 As Integer = Integer.Parse(TextBox4.Text)
                        Dim Num As Integer = Integer.Parse(TextBox6.Text)
                        sql = "UPDATE 品目 set '在庫数' = @Value where ID = @ID"
                        cmd = New SQLiteCommand(sql, cn)
                        cmd.Parameters.AddWithValue("@Value", CStr(在庫変換数))
                        cmd.Parameters.AddWithValue("@ID", Label31.Text)
                        cmd.ExecuteNonQuery()
                    End If
                    cn.Close()
                    '受注明細TBLの参照IDに紐づく全ての受注明細を削除
                    cn.Open()
                    sql = " DELETE FROM 受注明細 WHERE ID = @ID"
                    cmd = New SQLiteCommand(sql, cn)
                    cmd.Parameters.AddWithValue("@ID", Label25.Text)
                    cmd.ExecuteNonQuery()
                    cn.Close()
                    DataGridView1.Rows.RemoveAt(0)
                Next iCntData
            Catch ex As Exception
                MessageBox.Show("在庫情報を復旧できませんでした。" & vbNewLine & "お手数ですが手動にて復旧をお願いします。", "エラーコード：F_受注登録-B4", MessageBoxButtons.OK, MessageBoxIcon.Stop)
                cn.Close()
            End Try
            '受注TBLの参照IDに紐づく全ての受注を削除
            cn.Open()
            ' With all lines gone only the order row remains; Label13 still holds the ID it got at
            ' load.
            sql = " DELETE FROM 受注 WHERE ID = @ID"
            cmd = New SQLiteCommand(sql, cn)
            cmd.Parameters.AddWithValue("@ID", Label13.Text)
            cmd.ExecuteNonQuery()
            cn.Close()
            ' Me.Close reports UserClosing, so FormClosing does not repeat this delete.
            Me.Close()
        End If
    End Sub

    '受注登録画面の起動フォーム
    Private Sub F_受注登録_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Many hidden labels and text boxes hold values bound to data. Their design text, such as
        ' "品目ID", "仕入ID", "残数" or "m残数", marks "nothing chosen" and is checked by the other
        ' handlers.
        'データグリッドビューを非表示
        DataGridView2.Hide()
        DataGridView3.Hide()
        TextBox4.Hide()
        TextBox6.Hide()
        Label1.Hide()
        Label6.Hide()
        Label9.Hide()
        Label12.Hide()
        Label13.Hide()
        Label15.Hide()
        Label18.Hide()
        Label19.Hide()
        Label20.Hide()
        Label21.Hide()
        Label22.Hide()
        Label23.Hide()
        Label24.Hide()
        Label25.Hide()
        Label26.Hide()
        Label27.Hide()
        Label28.Hide()
        Label29.Hide()
        Label30.Hide()
        Label31.Hide()
        Label33.Hide()
        Label34.Hide()
        '受注ID生成
        cn.Open()
        ' Sorting by ID descending makes the newest order the first row and Label13 binds to it;
        ' this is the order the screen works on, and every later query uses Label13 as its ID.
        dadp = New SQLiteDataAdapter("SELECT * FROM 受注 ORDER BY ID DESC", cn)
        dadp.Fill(受注set, "t_受注")
        BindingSource1.DataSource = 受注set.Tables("t_受注")
        cn.Close()
        Label13.DataBindings.Add(New Binding("Text", BindingSource1, "ID"))
        '-----------------------------------------------------------------------------------------------------
        DataGridView1.RowTemplate.Height = 30
        '受注明細TABLEを取得
        cn.Open()
        ' Only lines flagged 見積flg = '1' for this order are loaded; Button4 writes that flag on
        ' every line it inserts, so the same query after an insert shows all lines.
        dadp = New SQLiteDataAdapter("SELECT * FROM 受注明細 WHERE 見積flg = '1' and 受注ID = @JuchuID", cn)
        dadp.SelectCommand.Parameters.AddWithValue("@JuchuID", Label13.Text)
        dadp.Fill(受注明細set, "t_受注明細")
        BindingSource2.DataSource = 受注明細set.Tables("t_受注明細")
        DataGridView1.DataSource = BindingSource2
        cn.Close()
        '列の幅と表示を設定
        With DataGridView1
            '列を非表示にする
            .Columns(0).Visible = False
            .Columns(1).Visible = False
            .Columns(2).Visible = False
            .Columns(3).Width = 300
            .Columns(4).Width = 70
            .Columns(5).Width = 67
            .Columns(6).Width = 80
            .Columns(7).Width = 70
            .Columns(8).Width = 70
            .Columns(9).Width = 70
            .Columns(10).Width = 70
            .Columns(11).Visible = False
            .Columns(12).Visible = False
            .Columns(13).Visible = False
            .Columns(14).Width = 80
            .Columns(15).Visible = False
        End With
        '列ヘッダーのソートを無効にする
        For Each col As DataGridViewColumn In Me.DataGridView1.Columns
            col.SortMode = DataGridViewColumnSortMode.NotSortable
        Next
        ' A new order should have no lines yet, so any row found here is left over from an earlier
        ' attempt, and the form closes rather than working on it.
        If DataGridView1.RowCount >= 1 Then
            MessageBox.Show("異常な受注明細が含まれています。" & vbNewLine & "DB操作のD_受注明細から[" & "受注ID: " & Label13.Text & " ]を削除してください。" & vbNewLine & "また、在庫管理をしている品目については在庫の調節をしてください。", "受注展開時エラー", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Me.Close()
        End If
    End Sub

    '行の追加処理
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Dim sql As String
        DataGridView1.RowTemplate.Height = 30
        Label39.Text = "0"
        ' At most 30 lines per order; at 30 the add is refused and nothing is written.
        If DataGridView1.RowCount >= 30 Then
            MessageBox.Show("３０件を超過する受注明細は、新たな受注登録で入力してください。", "受注明細登録", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        ElseIf TextBox5.TextLength = 0 OrElse TextBox3.TextLength = 0 OrElse NumericUpDown1.Text = "" Then
            MessageBox.Show("未入力の項目があります。", "受注明細登録", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        ElseIf TextBox4.Text <> "" AndAlso Label28.Text = "仕入ID" Then
            MessageBox.Show("在庫管理している品目は仕入額を一覧から選択してください。", "受注明細登録", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        ElseIf TextBox1.TextLength > 0 AndAlso Not Double.TryParse(TextBox1.Text, 0.0) Then
            ' The key filters on TextBox1 and TextBox8 accept "/" (character 47, between "." and
            ' "0") and any number of dots. These checks reject what is not a number, e.g. "1/2", "." or "1.2.3".
            MessageBox.Show("仕入額を正しく入力してください。", "受注明細登録", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        ElseIf TextBox8.TextLength > 0 AndAlso Not Double.TryParse(TextBox8.Text, 0.0) Then
            MessageBox.Show("外注費を正しく入力してください。", "受注明細登録", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            '仕入残数が0の場合はメッセージをだす
            If Label27.Text <> "残数" AndAlso Label27.Text <> "" AndAlso CDbl(Label27.Text) - CDbl(NumericUpDown1.Value) < 0 Then
                ' Only a warning: the add still goes on, so the remaining count can be written
                ' below zero, e.g. 2 left and 3 sold stores -1.
                MessageBox.Show("この仕入の残数を超過しています。" & vbNewLine & "販売前の残数に注意してください。", "受注明細登録", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
            '在庫数が0未満の場合はメッセージを出す
            'TextBox3のバックカラーは見積登録で仕入額から選択すると黄色から白色にかわる
            'その性質を利用し、TextBox3が追加選択時の白色以外は在庫数が0以上にならない点でメッセージを出力するようにした。
            If TextBox4.Text <> "" AndAlso TextBox4.TextLength <> 0 AndAlso TextBox3.BackColor <> Color.FromArgb(255, 255, 192) Then
                ' Like the check above, this warns but does not stop the add.
                If CDbl(TextBox4.Text) - CDbl(NumericUpDown1.Value) < 0 Then
                    MessageBox.Show("全体の在庫数を超過しています。" & vbNewLine & "販売前の在庫数に注意してください。", "受注明細登録", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If
            End If
            '品目ID
            If Label6.Text = "品目ID" Then Label6.Text = "0"
            '単価（マイナスだけのときも 0）
            If TextBox7.TextLength = 0 OrElse TextBox7.Text = "-" Then TextBox7.Text = "0"
            '外注費
            If TextBox8.TextLength = 0 Then TextBox8.Text = "0"
            '仲介金
            If TextBox10.TextLength = 0 Then TextBox10.Text = "0"
            '委託金
            If TextBox11.TextLength = 0 Then TextBox11.Text = "0"
            '仕入額
            If TextBox1.TextLength = 0 Then TextBox1.Text = "0"
            '定型処理終了--------------------------------------------------------------------------------------------
            '変数宣言
            '初期値の設定
            Dim 単価 As Integer = Integer.Parse(TextBox7.Text)
            ' 単価, 消費税 and 仲介金 are parsed as integers, 外注費 and 仕入額 as doubles; the empty boxes were
            ' set to "0" just above so they parse.
            Dim 外注単価 As Double = Double.Parse(TextBox8.Text)
            Dim 消費税 As Integer = Integer.Parse(TextBox9.Text)
            Dim 仲介金 As Integer = Integer.Parse(TextBox10.Text)
            Dim 仕入額 As Double = Double.Parse(TextBox1.Text)
            Dim sql2 As String
            ' Opened before the Try; both the success path and the Catch close it.
            cn.Open()
            Try
                '在庫数を講じる処理
                If TextBox4.TextLength <> 0 Then
                    ' TextBox4 holds the stock before this sale; the item row gets it minus the
                    ' quantity, e.g. 10 in stock and 3 sold writes "7", while the line inserted
                    ' below keeps "10".
                    sql2 = "UPDATE 品目 set '在庫数' = @Value where ID = @ID"
                    cmd = New SQLiteCommand(sql2, cn)
                    cmd.Parameters.AddWithValue("@Value", CStr(CDbl(TextBox4.Text) - CDbl(NumericUpDown1.Value)))
                    cmd.Parameters.AddWithValue("@ID", Label6.Text)
                    cmd.ExecuteNonQuery()
                End If
                '残数を講じる処理
                If Label27.Text = "残数" OrElse Label27.Text = "" Then
                    ' The empty text then goes into the line's 残数 column, which the delete handler
                    ' reads as nothing to restore.
                    Label27.Text = ""
                Else
                    ' Same for the purchase: Label27 is its remaining count before the sale and
                    ' Label28 its ID.
                    sql2 = "UPDATE 仕入 set '残数' = @Value where ID = @ID"
                    cmd = New SQLiteCommand(sql2, cn)
                    cmd.Parameters.AddWithValue("@Value", CStr(CDbl(Label27.Text) - CDbl(NumericUpDown1.Value)))
                    cmd.Parameters.AddWithValue("@ID", Label28.Text)
                    cmd.ExecuteNonQuery()
                End If
                If Label28.Text = "仕入ID" Then Label28.Text = ""
                '新規登録（INSERT）
                sql = "INSERT INTO 受注明細('受注ID','品目ID','品目','単価','数量','小計金額','消費税額','仕入額','外注費','仲介金','委託金','仕入ID','残数','在庫数','見積flg') " _
                    & "VALUES(@p0,@p1,@p2,@p3,@p4,@p5,@p6,@p7,@p8,@p9,@p10,@p11,@p12,@p13,@p14)"
                ' Money columns are per-unit values times the quantity, e.g. unit price 1000 with
                ' 3 units stores 小計金額 3000; 委託金 is stored as entered, not multiplied. 残数 and 在庫数
                ' keep the pre-sale counts so deleting this line can write them back.
                cmd = New SQLiteCommand(sql, cn)
                cmd.Parameters.AddWithValue("@p0", Label13.Text)
                cmd.Parameters.AddWithValue("@p1", Label6.Text)
                cmd.Parameters.AddWithValue("@p2", TextBox3.Text)
                cmd.Parameters.AddWithValue("@p3", CStr(単価))
                cmd.Parameters.AddWithValue("@p4", CStr(NumericUpDown1.Value))
                cmd.Parameters.AddWithValue("@p5", CStr(NumericUpDown1.Value * 単価))
                cmd.Parameters.AddWithValue("@p6", CStr(NumericUpDown1.Value * 消費税))
                cmd.Parameters.AddWithValue("@p7", CStr(NumericUpDown1.Value * 仕入額))
                cmd.Parameters.AddWithValue("@p8", CStr(NumericUpDown1.Value * 外注単価))
                cmd.Parameters.AddWithValue("@p9", CStr(NumericUpDown1.Value * 仲介金))
                cmd.Parameters.AddWithValue("@p10", TextBox11.Text)
                cmd.Parameters.AddWithValue("@p11", Label28.Text)
                cmd.Parameters.AddWithValue("@p12", Label27.Text)
                cmd.Parameters.AddWithValue("@p13", TextBox4.Text)
                cmd.Parameters.AddWithValue("@p14", "1")
                cmd.ExecuteNonQuery()
                cn.Close()
                ' Only the item, price and cost boxes are cleared; 受注元 and the other inputs stay
                ' for the next line.
                TextBox1.Clear()
                TextBox3.Clear()
                TextBox7.Clear()
                TextBox8.Clear()
                NumericUpDown1.Value = 1
            Catch ex As Exception
                MessageBox.Show("受注明細を登録できませんでした。", "エラーコード：F_受注登録-B4", MessageBoxButtons.OK, MessageBoxIcon.Stop)
                cn.Close()
            End Try
            'データグリッドビューのリセット（一度行数分を削除）
            If DataGridView1.Rows.Count > 0 Then
                ' Every row is removed through BindingSource2 before the refill into the same
                ' table, so the earlier rows are not shown twice.
                For i As Integer = 0 To DataGridView1.Rows.Count - 1
                    'データ側から消す（Mono ではグリッドの行を消してもデータに残る）
                    BindingSource2.RemoveAt(0)
                Next
            End If
            'リセットしたデータグリッドビューに追加した行を含め再度データを反映
            cn.Open()
            ' The refill brings in the row just inserted, including its ID, which the insert did
            ' not supply and the delete handler needs.
            dadp = New SQLiteDataAdapter("SELECT * FROM 受注明細 WHERE 見積flg = '1' and 受注ID = @JuchuID", cn)
            dadp.SelectCommand.Parameters.AddWithValue("@JuchuID", Label13.Text)
            dadp.Fill(受注明細set, "t_受注明細")
            BindingSource2.DataSource = 受注明細set.Tables("t_受注明細")
            DataGridView1.DataSource = BindingSource2
            cn.Close()
            'D_受注明細のクリックした行に表示されている値に紐づく
            Label25.DataBindings.Clear()
            TextBox6.DataBindings.Clear()
            Label31.DataBindings.Clear()
            Label28.DataBindings.Clear()
            Label28.Text = ""
            Label29.DataBindings.Clear()
            Label30.DataBindings.Clear()
            TextBox4.DataBindings.Clear()
            TextBox4.Text = ""
            Label25.DataBindings.Add(New Binding("Text", BindingSource2, "ID"))
            TextBox6.DataBindings.Add(New Binding("Text", BindingSource2, "数量"))
            Label31.DataBindings.Add(New Binding("Text", BindingSource2, "品目ID"))
            Label29.DataBindings.Add(New Binding("Text", BindingSource2, "仕入ID"))
            Label30.DataBindings.Add(New Binding("Text", BindingSource2, "残数"))
            TextBox4.DataBindings.Add(New Binding("Text", BindingSource2, "在庫数"))
            'TextBox3の編集不可を解除しバックグラウンドを戻す
            TextBox3.ReadOnly = False
            TextBox3.BackColor = Color.FromArgb(255, 255, 192)
            'TextBox1の編集不可を解除しバックグラウンドを戻す
            TextBox1.ReadOnly = False
            TextBox1.BackColor = Color.FromArgb(255, 255, 192)
            ' Clearing the purchase count, item ID and 委託金 keeps this line's values from carrying
            ' into the next one.
            Label27.Text = ""
            Label6.Text = ""
            TextBox11.Text = ""
        End If
    End Sub

    'フォームが閉じられる時の処理
    Private Sub F_受注登録_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles MyBase.FormClosing
        'ユーザー操作以外で閉じられた時
        If e.CloseReason <> CloseReason.UserClosing Then
            ' Form.Close called from code reports UserClosing, so the Me.Close calls elsewhere in
            ' this form skip this block; it runs for other reasons, such as the owner form closing
            ' or Windows shutting down, and deletes the unfinished order and all its lines.
            Dim sql As String
            '受注と受注明細をDELETE
            cn.Open()
            Try
                sql = " DELETE FROM 受注 WHERE ID = @ID"
                cmd = New SQLiteCommand(sql, cn)
                cmd.Parameters.AddWithValue("@ID", Label13.Text)
                cmd.ExecuteNonQuery()
                '
                sql = " DELETE FROM 受注明細 WHERE 受注ID = @ID"
                cmd = New SQLiteCommand(sql, cn)
                cmd.Parameters.AddWithValue("@ID", Label13.Text)
                cmd.ExecuteNonQuery()
                cn.Close()
            Catch ex As Exception
                cn.Close()
            End Try
            Me.Close()
        End If
    End Sub

    '受注登録処理
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Dim sql As String
        ' A customer must be chosen in TextBox2 and at least one line must exist.
        If TextBox2.TextLength = 0 Then
            MessageBox.Show("未選択の項目があります。", "受注登録", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        ElseIf DataGridView1.Rows.Count = 0 Then
            MessageBox.Show("受注明細が登録されていません。", "受注登録", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            ' A customer ID still showing its design text is stored as 0.
            If Label1.Text = "取引先ID" Then Label1.Text = "0"
            If MessageBox.Show("受注情報を登録します。", "受注登録", MessageBoxButtons.OKCancel, MessageBoxIcon.Information) = Windows.Forms.DialogResult.OK Then
                '変数宣言
                Dim 合計金額 As Integer
                Dim 消費税額 As Integer
                Dim 仕入額 As Double
                Dim 外注費 As Double
                Dim 仲介金 As Integer
                '処理開始
                '小計金額-----------------------------------------------------------------------------------------
                'データグリッドビューに登録されている行数分をカウントして小計金額の合計を出力して合計金額に出力
                Dim klm As Integer
                ' Each loop sums one column over the grid rows, e.g. lines of 3000 and 1500 give
                ' 合計金額 4500 in Label15; CInt rounds each cell, while 仕入額 and 外注費 are summed as
                ' Double.
                For Each row As DataGridViewRow In DataGridView1.Rows
                    ' Totals read cells by column name, so they depend on the 受注明細 column names.
                    klm = CInt(row.Cells("小計金額").Value)
                    合計金額 += klm
                Next
                Label15.Text = 合計金額.ToString
                '消費税金額---------------------------------------------------------------------------------------
                'データグリッドビューに登録されている行数分をカウントして消費税額の合計を出力して消費税額に出力
                Dim kkm As Integer
                For Each row As DataGridViewRow In DataGridView1.Rows
                    kkm = CInt(row.Cells("消費税額").Value)
                    消費税額 += kkm
                Next
                Label20.Text = 消費税額.ToString
                '仕入額-------------------------------------------------------------------------------------------
                'データグリッドビューに登録されている行数分をカウントして仕入額の合計を出力して仕入額に出力
                Dim klm2 As Double
                For Each row As DataGridViewRow In DataGridView1.Rows
                    klm2 = row.Cells("仕入額").Value
                    仕入額 += klm2
                Next
                Label12.Text = 仕入額.ToString
                '外注費-------------------------------------------------------------------------------------------
                'データグリッドビューに登録されている行数分をカウントして外注額の合計を出力して外注費額に出力
                Dim klm3 As Double
                For Each row As DataGridViewRow In DataGridView1.Rows
                    klm3 = row.Cells("外注費").Value
                    外注費 += klm3
                Next
                Label22.Text = 外注費.ToString
                '仲介金-------------------------------------------------------------------------------------------
                'データグリッドビューに登録されている行数分をカウントして仲介金の合計を出力して仲介金に出力
                Dim kkm2 As Integer
                For Each row As DataGridViewRow In DataGridView1.Rows
                    kkm2 = CInt(row.Cells("仲介金").Value)
                    仲介金 += kkm2
                Next
                Label21.Text = 仲介金.ToString
                '受注確定処理-------------------------------------------------------------------------------------
                Try
                    '受注TBL
                    '仮登録された受注を削除し、改めて登録処理
                    cn.Open()
                    ' The provisional order row named by Label13 is deleted and a new row is
                    ' inserted with the totals; Label13 goes into its 受注ID column, the value the
                    ' lines were inserted with.
                    sql = " DELETE FROM 受注 WHERE ID = @ID"
                    cmd = New SQLiteCommand(sql, cn)
                    cmd.Parameters.AddWithValue("@ID", Label13.Text)
                    cmd.ExecuteNonQuery()
                    cn.Close()
                    '日付の書式統一
                    Dim 受注日 As Date
                    受注日 = DateTime.Parse(DateTimePicker1.Text).ToString("yyyy/MM/dd")
                    ' 受注日 was assigned a formatted string, which converts back to a Date, so CStr
                    ' below writes it in the current culture's date format.
                    cn.Open()
                    ' 受注元ID comes from hidden Label9, ステータス from TextBox5 and the totals from the
                    ' labels filled above; 見積flg is "1" as on the lines.
                    sql = "INSERT INTO 受注('取引先','受注ID','受注日','取引先ID','受注元ID','合計金額','合計消費税','合計仕入額','合計外注費','合計仲介金','ステータス','見積flg') " _
                      & "VALUES(@p0,@p1,@p2,@p3,@p4,@p5,@p6,@p7,@p8,@p9,@p10,@p11)"
                    cmd = New SQLiteCommand(sql, cn)
                    cmd.Parameters.AddWithValue("@p0", TextBox2.Text)
                    cmd.Parameters.AddWithValue("@p1", Label13.Text)
                    cmd.Parameters.AddWithValue("@p2", CStr(受注日))
                    cmd.Parameters.AddWithValue("@p3", Label1.Text)
                    cmd.Parameters.AddWithValue("@p4", Label9.Text)
                    cmd.Parameters.AddWithValue("@p5", Label15.Text)
                    cmd.Parameters.AddWithValue("@p6", Label20.Text)
                    cmd.Parameters.AddWithValue("@p7", Label12.Text)
                    cmd.Parameters.AddWithValue("@p8", Label22.Text)
                    cmd.Parameters.AddWithValue("@p9", Label21.Text)
                    cmd.Parameters.AddWithValue("@p10", TextBox5.Text)
                    cmd.Parameters.AddWithValue("@p11", "1")
                    cmd.ExecuteNonQuery()
                    cn.Close()
                    ' The form closes only after both statements succeed; on failure it stays open
                    ' with its lines.
                    Me.Close()
                Catch ex As Exception
                    MessageBox.Show("受注情報を登録できませんでした。", "エラーコード：F_受注登録-B5", MessageBoxButtons.OK, MessageBoxIcon.Stop)
                    cn.Close()
                End Try
            End If
        End If
    End Sub

    '<消費税、仲介金、委託金>の入力中・ロストフォーカス中の処理
    Private Sub TextBox7_TextChanged(sender As Object, e As EventArgs) Handles TextBox7.TextChanged
        '設定から消費税率を取得
        Dim keisan As String = CStr(Registry.GetValue("HKEY_CURRENT_USER\Software\dsm", "tax", 0))
        ' The setting is a whole percent turned into a decimal by text: 8 gives "0.08", 10 gives
        ' "0.10"; the string compares and multiplies by implicit conversion.
        If keisan < 10 Then
            keisan = "0.0" & keisan
        Else
            keisan = "0." & keisan
        End If
        Dim keisan2 As String = CStr(Registry.GetValue("HKEY_CURRENT_USER\Software\dsm", "tax", 0))
        ' The same setting as a multiplier: 8 gives "1.08", 10 gives "1.10".
        If keisan2 < 10 Then
            keisan2 = "1.0" & keisan2
        Else
            keisan2 = "1." & keisan2
        End If
        Try
            ' A lone "-" is left alone so a negative price can be typed without the parse below
            ' failing.
            If TextBox7.Text = "-" Then
            Else
                If TextBox7.TextLength > 0 Then
                    '単価*消費税で消費税額を計算
                    '（TextBox9はPREVIEWを表示するのみ）
                    Dim sEntry As Integer '見積単価・数量の単価
                    Dim dTAX As Double '消費税
                    sEntry = Integer.Parse(TextBox7.Text)
                    ' Tax is floored per unit, e.g. 1234 at 10 percent gives 123.4, shown as 123
                    ' in TextBox9, and Label18 and Label39 get the tax-included 1357.
                    dTAX = Math.Floor(sEntry * keisan)
                    TextBox9.Text = dTAX
                    '消費税TextBoxをDOUBLE型に変換
                    Dim ShouhizeigakuDouble As Double = Double.Parse(TextBox9.Text)
                    Label18.Text = sEntry + ShouhizeigakuDouble
                    Label39.Text = CDbl(TextBox7.Text) + dTAX
                    '単価(税込)*仲介率から仲介金額を計算
                    Dim 仲介金額Int As Integer = CInt(Label24.Text)
                    ' Label19 holds a rate such as "5%", trimmed and divided by 100; the broker
                    ' amount is rate × price × tax multiplier plus the fixed amount in Label24,
                    ' e.g. 0.05 × 1234 × 1.10 + 0 = 67.87, stored in an Integer as 68.
                    Dim 仲介金率 As Double = Double.Parse((Label19.Text.Trim("%"c) / 100))
                    Dim 仲介金額 As Integer = 仲介金率 * sEntry * keisan2 + 仲介金額Int
                    TextBox10.Text = 仲介金額
                    'TextBox11(委託額)に委託金額算出
                    '単価(仲介金を除く)*委託率から委託金を計算
                    Dim 委託金額Int As Integer = CInt(Label34.Text)
                    ' 委託金 uses the price left after the broker share: with Label33 "10%" and
                    ' Label34 0, 0.1 × (1234 − 61.7) × 1.10 = 128.95, stored as 129.
                    Dim 委託金率 As Double = Double.Parse((Label33.Text.Trim("%"c) / 100))
                    Dim 委託金額 As Integer = 委託金率 * (sEntry - 仲介金率 * sEntry) * keisan2 + 委託金額Int
                    TextBox11.Text = 委託金額
                Else
                    ' Clearing TextBox9 fires its TextChanged, which puts "0" back, so Button4 can
                    ' still parse it.
                    TextBox9.Clear()
                    TextBox10.Clear()
                    Label18.Text = "0"
                End If
            End If
        Catch ex As Exception
            ' Any parse failure, e.g. "1.5" in the price box or a rate label that is not a number,
            ' lands here, and clearing the price refires this handler with an empty box.
            MessageBox.Show("整数を入力してください。", "仮受注登録", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            TextBox7.Clear()
        End Try
    End Sub
    Private Sub TextBox7_LostFocus(sender As Object, e As EventArgs) Handles TextBox7.LostFocus
        ' An empty price becomes "0" on leaving the box, which refires TextChanged and recomputes
        ' the amounts.
        If TextBox7.TextLength = 0 Then
            TextBox7.Text = "0"
        End If
    End Sub

    Private Sub TextBox9_TextChanged(sender As Object, e As EventArgs) Handles TextBox9.TextChanged
        ' Keeps TextBox9 non-empty for Integer.Parse in Button4.
        If TextBox9.TextLength = 0 Then
            TextBox9.Text = "0"
        End If
    End Sub

    Private Sub TextBox10_LostFocus(sender As Object, e As EventArgs) Handles TextBox10.LostFocus
        ' Keeps TextBox10 non-empty for Integer.Parse in Button4.
        If TextBox10.TextLength = 0 Then
            TextBox10.Text = "0"
        End If
    End Sub

    '受注明細の削除
    Private Sub 削除ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 削除ToolStripMenuItem.Click
        Dim sql As String
        'データグリッドビューに行が存在する時のみ実行
        '未選択の品目を登録時、データグリッドには含めない
        If TextBox3.BackColor = Color.Pink Then
            MessageBox.Show("品目を選択後は削除できません。" & vbNewLine & "明細を登録後に削除を実行してください。", "受注明細削除", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        ElseIf DataGridView1.Rows.Count = 0 Then
            MessageBox.Show("削除する受注明細の最終行を選択してください。", "受注明細削除", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        ElseIf Label25.Text = "Label25" OrElse Label25.Text = "" Then
            MessageBox.Show("削除する受注明細の最終行を選択してください。", "受注明細削除", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
        '処理開始
        Try
            '現在選択されている行が最終行であるか（最終行ではない場合は以後の処理が行われない）
            '--条件クリアの場合、TBLから削除及び、表示されているデータグリッドビューの最終行を削除-----------------
            '最終行が選択されているかチェック
            If DataGridView1.CurrentCell.RowIndex = DataGridView1.RowCount - 1 Then
            Else
                MessageBox.Show("最終行から削除を実行してください。", "受注明細削除", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            '在庫・残数を講じる処理---------------------------
            Label29.DataBindings.Clear()
            ' Rebinding makes Label29 follow the current row's 仕入ID.
            Label29.DataBindings.Add(New Binding("Text", BindingSource2, "仕入ID"))
            cn.Open()
            ' A stored 残数 that is empty or the design text means no purchase was tracked, so no
            ' write is made. A stored "0" is a purchase that had nothing left and is written back.
            If Label30.Text <> "m残数" AndAlso Label30.Text <> "" Then
                '仕入(残数)のTBL'BindingSource5'---------------------------------------------------------------------------------------------------------
                dadp = New SQLiteDataAdapter("SELECT * FROM 仕入 WHERE ID = @ID", cn)
                dadp.SelectCommand.Parameters.AddWithValue("@ID", Label29.Text)
                dadp.Fill(仕入set, "t_仕入")
                BindingSource5.DataSource = 仕入set.Tables("t_仕入")
                DataGridView3.DataSource = BindingSource5
                '----------------------------------------------------------------------------------------------------
                '在庫管理する仕入がない場合、残数は変更しない
                Dim 残数変換数 As Integer = Integer.Parse(Label30.Text)
                Dim Num As Integer = Integer.Parse(TextBox6.Text)
                sql = "UPDATE 仕入 set '残数' = @Value where ID = @ID"
                cmd = New SQLiteCommand(sql, cn)
                cmd.Parameters.AddWithValue("@Value", CStr(残数変換数))
                cmd.Parameters.AddWithValue("@ID", Label29.Text)
                cmd.ExecuteNonQuery()
            End If
            ' A stored 在庫数 that is empty means no stock was tracked for the item; "0" is written back.
            If TextBox4.Text <> "" Then
                dadp = New SQLiteDataAdapter("SELECT * FROM 品目 WHERE ID = @ID", cn)
                dadp.SelectCommand.Parameters.AddWithValue("@ID", Label31.Text)
                dadp.Fill(品目set, "t_品目")
                BindingSource4.DataSource = 品目set.Tables("t_品目")
                DataGridView2.DataSource = BindingSource4
                '----------------------------------------------------------------------------------------------------
                '品目の在庫数を差し戻す（DB上）
                Dim 在庫変換数 As Integer = Integer.Parse(TextBox4.Text)
                Dim Num As Integer = Integer.Parse(TextBox6.Text)
                sql = "UPDATE 品目 set '在庫数' = @Value where ID = @ID"
                cmd = New SQLiteCommand(sql, cn)
                cmd.Parameters.AddWithValue("@Value", CStr(在庫変換数))
                cmd.Parameters.AddWithValue("@ID", Label31.Text)
                cmd.ExecuteNonQuery()
            End If
            '受注明細TBLの紐づくidをもとにレコードを消す
            sql = " DELETE FROM 受注明細 WHERE ID = @ID"
            cmd = New SQLiteCommand(sql, cn)
            cmd.Parameters.AddWithValue("@ID", Label25.Text)
            cmd.ExecuteNonQuery()
            cn.Close()
            Dim row As DataGridViewRow
            ' Selected rows are removed through BindingSource2 by their grid index, so the data
            ' table loses them too.
            For Each row In DataGridView1.SelectedRows
                If row.IsNewRow = False Then
                    'データ側から消す（Mono ではグリッドの行を消してもデータに残る）
                    BindingSource2.RemoveAt(row.Index)
                End If
            Next
            MessageBox.Show("受注明細を削除しました。", "受注明細削除", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            ' On any failure the form closes, and the message names the 受注ID so the leftover lines
            ' can be removed by hand.
            MessageBox.Show("受注明細を削除できませんでした。" & vbNewLine & "DB操作のD_受注明細から[" & "受注ID: " & Label13.Text & " ]を削除してください。" & vbNewLine & "また、在庫管理をしている品目については在庫の調節もしてください。", "エラーコード：F_受注登録-削除T-RC", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            cn.Close()
            Me.Close()
        End Try
    End Sub

    'フォームクロースのイベント
    Private Sub f_closed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs)
        '選択フォームが閉じられたら、このフォームを再び操作可能にする
        Me.Enabled = True
    End Sub

    '取引先選択
    Private Sub TextBox2_DoubleClick(sender As Object, e As EventArgs) Handles TextBox2.DoubleClick
        ' The customer chooser opens modally, so this form waits until it closes.
        Dim form3 As New F_受注登録_取引先選択()
        form3.Label3.Text = "受注登録"
        form3.ShowDialog(Me)
    End Sub

    '受注元選択
    Private Sub TextBox5_DoubleClick(sender As Object, e As EventArgs) Handles TextBox5.DoubleClick
        ' Once lines exist the 受注元 cannot change; as the message says, a different 受注元 needs a new
        ' order.
        If DataGridView1.RowCount > 0 Then
            MessageBox.Show("別の受注元の受注は、新たな受注で登録してください。", "受注登録", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            Dim form4 As New F_受注登録_受注元選択()
            form4.Label9.Text = "受注登録"
            form4.ShowDialog(Me)
        End If
    End Sub

    '品目選択
    Private Sub TextBox3_DoubleClick(sender As Object, e As EventArgs) Handles TextBox3.DoubleClick
        ' The item chooser is modeless: this form is disabled while it is open and f_closed
        ' enables it again when it closes.
        Dim formtent As New F_受注登録_品目選択()
        formtent.Label8.Text = "受注登録"
        AddHandler formtent.FormClosed, New System.Windows.Forms.FormClosedEventHandler(AddressOf f_closed)
        Me.Enabled = False
        formtent.Show(Me)
    End Sub

    '仕入額選択
    Private Sub TextBox1_DoubleClick(sender As Object, e As EventArgs) Handles TextBox1.DoubleClick
        ' The purchase-price chooser opens only once an item is chosen, and gets the item ID in
        ' its Label1.
        If Label6.Text <> "品目ID" AndAlso Label6.Text <> "" Then
            Dim formtent2 As New F_受注登録_仕入額選択()
            formtent2.Label5.Text = "受注登録"
            AddHandler formtent2.FormClosed, New System.Windows.Forms.FormClosedEventHandler(AddressOf f_closed)
            formtent2.Label1.Text = Label6.Text
            Me.Enabled = False
            formtent2.Show(Me)
        End If
    End Sub

    '郵便番号照合フォーム
    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' The postal code search opens modeless with no owner and leaves this form enabled.
        Dim NewForm As New F_郵便番号検索
        NewForm.Show()
    End Sub

    '消費税計算
    Private Sub CheckBox2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        ' The raw setting is read once and turned into a decimal rate only in the Unchecked
        ' branch.
        Dim keisan As String = CStr(Registry.GetValue("HKEY_CURRENT_USER\Software\dsm", "tax", 0)) '設定から消費税率を取得
        If CheckBox2.Checked Then
            ' A zero or empty broker amount is left unchanged in both directions.
            If TextBox10.Text = "0" Or TextBox10.Text = "" Then
            Else
                ' Here keisan is still the raw setting, and the tax part is x·rate/(100+rate). With
                ' a setting of 10, 110 becomes 110 − 10 = 100; with 8, 108 becomes 100.
                keisan = CDbl(TextBox10.Text) * keisan / (100 + keisan)
                TextBox10.Text = CInt(CDbl(TextBox10.Text) - keisan) '円未満は丸める（明細登録は整数で読む）
            End If
        Else
            If TextBox10.Text = "0" Or TextBox10.Text = "" Then
            Else
                ' Unchecked adds the tax back: with a setting of 10, "0.10" × 100 = 10 and 100
                ' becomes 110; with 8, 100 becomes 108.
                If keisan < 10 Then
                    keisan = "0.0" & keisan
                Else
                    keisan = "0." & keisan
                End If
                keisan = CInt(TextBox10.Text) * keisan
                TextBox10.Text = CInt(CInt(TextBox10.Text) + keisan)
            End If
        End If
    End Sub
End Class
