' Builds a provisional order. On load, the newest 受注 row's ID becomes the order this form works
' on. Each detail added against it lowers the item's stock and the chosen purchase's remainder,
' and saves the counts from before the sale in its 受注明細 row. Details can be deleted only from the
' last row, and deleting writes those saved counts back; cancelling needs an empty grid and then
' removes the header. Registering sums the detail amounts into a replacement 受注 header. Hidden
' labels and boxes hold values: some are bound to the current grid row, and others are tested
' against placeholder text such as "品目ID" or "残数".
Option Explicit On
Imports System.Data.SQLite
Imports Microsoft.Win32

Public Class F_仮受注登録
    ''' <summary>
    ''' One connection to data.db in the working directory. Every handler opens it itself just
    ''' before a database step and closes it after, so it must be left closed on every exit path, as
    ''' the Catch blocks do.
    ''' </summary>
    Dim cn As New SQLiteConnection("Data Source = data.db")
    ''' <summary>
    ''' Reused for each query; every use replaces it with a new adapter carrying its own parameter.
    ''' </summary>
    Dim dadp As SQLiteDataAdapter
    ''' <summary>
    ''' Each query fills a named table inside one of these sets, and the grids reach those tables
    ''' through BindingSources.
    ''' </summary>
    Dim 受注明細set As New DataSet("t_受注明細")
    Dim 受注set As New DataSet("t_受注")
    Dim 仕入set As New DataSet("t_仕入")
    Dim 品目set As New DataSet("t_品目")
    Dim cmd As SQLiteCommand

    ''' <summary>
    ''' Codes 46 to 57 are ".", "/" and the digits, and 8 is Backspace, so the external cost box
    ''' accepts decimals.
    ''' </summary>
    Private Sub TextBox8_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox8.KeyPress
        Dim iKey As Integer
        iKey = Asc(e.KeyChar)
        If (iKey < 46 Or iKey > 57) AndAlso iKey <> 8 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Digits and Backspace only, so brokerage is typed as a whole number.
    ''' </summary>
    Private Sub TextBox10_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox10.KeyPress
        Dim iKey As Integer
        iKey = Asc(e.KeyChar)
        If (iKey < 48 Or iKey > 57) AndAlso iKey <> 8 Then
            e.Handled = True
        End If
    End Sub


    ''' <summary>
    ''' Code 45 adds "-" to the decimal set, so a unit price can begin with a minus sign;
    ''' TextChanged lets a lone "-" wait for the digits.
    ''' </summary>
    Private Sub TextBox7_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox7.KeyPress
        Dim iKey As Integer
        iKey = Asc(e.KeyChar)
        If (iKey < 45 Or iKey > 57) AndAlso iKey <> 8 Then
            e.Handled = True
        End If
    End Sub


    ''' <summary>
    ''' Digits and Backspace only for the per-unit tax box.
    ''' </summary>
    Private Sub TextBox9_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox9.KeyPress
        Dim iKey As Integer
        iKey = Asc(e.KeyChar)
        If (iKey < 48 Or iKey > 57) AndAlso iKey <> 8 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Same filter as the external cost box, applied to the purchase price.
    ''' </summary>
    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        Dim iKey As Integer
        iKey = Asc(e.KeyChar)
        If (iKey < 46 Or iKey > 57) AndAlso iKey <> 8 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Digits and Backspace only for the consignment amount.
    ''' </summary>
    Private Sub TextBox11_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox11.KeyPress
        Dim iKey As Integer
        iKey = Asc(e.KeyChar)
        If (iKey < 48 Or iKey > 57) AndAlso iKey <> 8 Then
            e.Handled = True
        End If
    End Sub

    Protected Overrides ReadOnly Property CreateParams() As System.Windows.Forms.CreateParams
        <System.Security.Permissions.SecurityPermission(System.Security.Permissions.SecurityAction.Demand, Flags:=System.Security.Permissions.SecurityPermissionFlag.UnmanagedCode)> Get
            Dim cp As CreateParams = MyBase.CreateParams
            ' 512 is the CS_NOCLOSE class style, which disables the window's close box.
            Const CS_NOCLOSE As Int32 = 512
            cp.ClassStyle = cp.ClassStyle Or CS_NOCLOSE
            Return cp
        End Get
    End Property

    ''' <summary>
    ''' Each key clicks its button, so the shortcut runs the same checks as the click: F10 adds a
    ''' detail and returns focus to the item box for the next line, F11 registers and F12 cancels.
    ''' </summary>
    Private Sub F_仮受注登録_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode

            Case Keys.F10
                Button4.PerformClick()
                TextBox3.Focus()

            Case Keys.F11
                Button5.PerformClick()

            Case Keys.F12
                Button6.PerformClick()

        End Select
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        ' Cancelling requires an empty grid. Details are removed through the delete menu first,
        ' and that menu writes stock and remainders back row by row.
        If DataGridView1.RowCount <> 0 Then
            MessageBox.Show("キャンセルをする場合は、先に見積明細を全て削除してください。", "見積登録", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        ' Loads the purchase and item rows named by Label29 and Label31 into the hidden grids.
        ' Those labels follow the current detail row through the bindings made after each add.
        dadp = New SQLiteDataAdapter("SELECT * FROM 仕入 WHERE ID = @ID", cn)
        dadp.SelectCommand.Parameters.AddWithValue("@ID", Label29.Text)
        dadp.Fill(仕入set, "t_仕入")
        BindingSource5.DataSource = 仕入set.Tables("t_仕入")
        DataGridView3.DataSource = BindingSource5

        dadp = New SQLiteDataAdapter("SELECT * FROM 品目 WHERE ID = @ID", cn)
        dadp.SelectCommand.Parameters.AddWithValue("@ID", Label31.Text)
        dadp.Fill(品目set, "t_品目")
        BindingSource4.DataSource = 品目set.Tables("t_品目")
        DataGridView2.DataSource = BindingSource4

        Try
            Dim i As Integer
            For i = 0 To DataGridView1.RowCount - 1
                cn.Open()
                If Not (Label30.Text = "m残数" Or Label30.Text = "" Or Label30.Text = "0") Then

                    Label27.DataBindings.Clear()
                    Label27.DataBindings.Add(New System.Windows.Forms.Binding("Text", BindingSource5, "残数"))
                    Dim zan As Integer = Integer.Parse(Label30.Text)
                    Dim tyu As Integer = Integer.Parse(TextBox6.Text)

                    Dim str As String
                    str = "UPDATE 仕入 set '残数' = @zan where ID = @ID"
                    cmd = New SQLiteCommand(str, cn)
                    cmd.Parameters.AddWithValue("@zan", CStr(zan))
                    cmd.Parameters.AddWithValue("@ID", Label29.Text)
                    cmd.ExecuteNonQuery()
                End If
                cn.Close()

                cn.Open()
                If Not (TextBox4.TextLength = 0 Or TextBox4.Text = "0") Then

                    Dim zaiko As Integer = Integer.Parse(TextBox4.Text)
                    Dim tyu As Integer = Integer.Parse(TextBox6.Text)

                    Dim str As String
                    str = "UPDATE 品目 set '在庫数' = @zaiko where ID = @ID"
                    cmd = New SQLiteCommand(str, cn)
                    cmd.Parameters.AddWithValue("@zaiko", CStr(zaiko))
                    cmd.Parameters.AddWithValue("@ID", Label31.Text)
                    cmd.ExecuteNonQuery()
                End If
                cn.Close()

                cn.Open()
                Dim str2 As String
                str2 = " DELETE FROM 受注明細 WHERE ID = @ID"
                cmd = New SQLiteCommand(str2, cn)
                cmd.Parameters.AddWithValue("@ID", Label25.Text)
                cmd.ExecuteNonQuery()
                cn.Close()

                DataGridView1.Rows.RemoveAt(0)
            Next

        Catch ex As Exception
            MessageBox.Show("在庫情報を復旧できませんでした。" & vbCrLf &
            "お手数ですが手動にて復旧をお願いします。", "エラーコード：F_見積登録-B4", MessageBoxButtons.OK, MessageBoxIcon.Error)
            cn.Close()
        End Try

        ' The header row for this order is deleted even if the restore step above failed, and then
        ' the form closes.
        cn.Open()
        Dim str3 As String
        str3 = " DELETE FROM 受注 WHERE ID = @ID"
        cmd = New SQLiteCommand(str3, cn)
        cmd.Parameters.AddWithValue("@ID", Label13.Text)
        cmd.ExecuteNonQuery()
        cn.Close()

        Me.Close()

    End Sub

    Private Sub F_仮受注登録_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' These grids, boxes and labels are value holders the user never sees. Several start with
        ' placeholder text that other handlers test for.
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

        cn.Open()
        ' Sorted newest first, so the ID binding below lands on the highest 受注 ID, and that row
        ' becomes the order this form builds.
        dadp = New SQLiteDataAdapter("SELECT * FROM 受注 ORDER BY ID DESC", cn)
        dadp.Fill(受注set, "t_受注")
        BindingSource1.DataSource = 受注set.Tables("t_受注")
        cn.Close()

        ' From here on, Label13 holds the order ID that every later insert, delete and query in
        ' this form uses.
        Label13.DataBindings.Add(New System.Windows.Forms.Binding("Text", BindingSource1, "ID"))
        DataGridView1.RowTemplate.Height = 30

        cn.Open()
        ' Only details with 見積flg '0' count. The refresh after each add uses the same filter.
        dadp = New SQLiteDataAdapter("SELECT * FROM 受注明細 WHERE 見積flg = '0' and 受注ID = @juchuID", cn)
        dadp.SelectCommand.Parameters.AddWithValue("@juchuID", Label13.Text)
        dadp.Fill(受注明細set, "t_受注明細")
        BindingSource2.DataSource = 受注明細set.Tables("t_受注明細")
        DataGridView1.DataSource = BindingSource2
        cn.Close()

        ' Columns are addressed by position, so these settings follow the column order of 受注明細. A
        ' schema change would shift which column each line hides or sizes.
        DataGridView1.Columns(0).Visible = False
        DataGridView1.Columns(1).Visible = False
        DataGridView1.Columns(2).Visible = False
        DataGridView1.Columns(3).Width = 300
        DataGridView1.Columns(4).Width = 70
        DataGridView1.Columns(5).Width = 67
        DataGridView1.Columns(6).Width = 80
        DataGridView1.Columns(7).Width = 70
        DataGridView1.Columns(8).Width = 70
        DataGridView1.Columns(9).Width = 70
        DataGridView1.Columns(10).Width = 70
        DataGridView1.Columns(11).Visible = False
        DataGridView1.Columns(12).Visible = False
        DataGridView1.Columns(13).Visible = False
        DataGridView1.Columns(14).Width = 80
        DataGridView1.Columns(15).Visible = False
        ' Sorting is off so the grid keeps the fill order, which the delete menu's last-row rule
        ' depends on.
        For Each column As DataGridViewColumn In DataGridView1.Columns
            column.SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        ' A new order should have no details yet. Any that are found are reported with the order
        ' ID for manual cleanup, and the form closes.
        If DataGridView1.RowCount >= 1 Then
            MessageBox.Show("異常な見積明細が含まれています。" & vbCrLf &
            "DB操作のD_受注明細から[受注ID: " & Label13.Text & " ]を削除してください。" & vbCrLf &
            "また、在庫管理をしている品目については在庫の調節をしてください。", "受注展開時エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.Close()
        End If

    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        DataGridView1.RowTemplate.Height = 30
        Label39.Text = "0"
        ' At most 30 details per order; once 30 rows are listed, the add is refused.
        If DataGridView1.RowCount >= 30 Then
            MessageBox.Show("３０件を超過する受注明細は、新たな見積登録で入力してください。", "見積明細登録", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        ' The quantity counts as missing only when its text is empty.
        If TextBox5.TextLength = 0 Or TextBox3.TextLength = 0 Or NumericUpDown1.Text = "" Then
            MessageBox.Show("未入力の項目があります。", "見積明細登録", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        ' A non-empty stock box marks a stock-managed item. If Label28 still shows its
        ' placeholder, no purchase was picked, so the add stops.
        If Not TextBox4.Text = "" And Label28.Text = "仕入ID" Then
            MessageBox.Show("在庫管理している品目は仕入額を一覧から選択してください。", "見積明細登録", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        ' "/" and extra dots get through the key filters, so anything that is not a number is refused.
        If TextBox1.TextLength > 0 AndAlso Not Double.TryParse(TextBox1.Text, 0.0) Then
            MessageBox.Show("仕入額を正しく入力してください。", "見積明細登録", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If TextBox8.TextLength > 0 AndAlso Not Double.TryParse(TextBox8.Text, 0.0) Then
            MessageBox.Show("外注費を正しく入力してください。", "見積明細登録", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        ' Going over the purchase remainder only warns; the add continues and the stored remainder
        ' can go negative. Example: remainder 5 and quantity 8 show the warning and then write -3.
        If Not Label27.Text = "残数" And Not Label27.Text = "" Then
            If Label27.Text - Convert.ToDouble(NumericUpDown1.Value) < 0 Then
                MessageBox.Show("この仕入の残数を超過しています。" & vbCrLf &
                "販売前の残数に注意してください。", "見積明細登録", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        End If
        ' This check runs only while TextBox3 is not the light-yellow color this method sets after
        ' each add. Like the check above, it warns without stopping the add.
        If Not TextBox4.Text = "" AndAlso Not TextBox4.TextLength = 0 AndAlso Not TextBox3.BackColor = Color.FromArgb(255, 255, 192) Then
            If TextBox4.Text - Convert.ToDouble(NumericUpDown1.Value) < 0 Then
                MessageBox.Show("全体の在庫数を超過しています。" & vbCrLf &
                "販売前の在庫数に注意してください。", "見積明細登録", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        End If

        ' The placeholder becomes 0 so the insert receives a number instead of the label's design
        ' text.
        If Label6.Text = "品目ID" Then
            Label6.Text = "0"
        End If

        ' Empty amount boxes, and a price of only "-", become "0" so the parses below do not fail on them.
        If TextBox7.TextLength = 0 OrElse TextBox7.Text = "-" Then
            TextBox7.Text = "0"
        End If

        If TextBox8.TextLength = 0 Then
            TextBox8.Text = "0"
        End If

        If TextBox10.TextLength = 0 Then
            TextBox10.Text = "0"
        End If

        If TextBox11.TextLength = 0 Then
            TextBox11.Text = "0"
        End If

        If TextBox1.TextLength = 0 Then
            TextBox1.Text = "0"
        End If

        Dim str As String
        Dim str2 As String

        ' TextBox7 and TextBox9 are read as integers, TextBox8 and TextBox1 as decimals. TextBox9
        ' is never empty because its own TextChanged handler refills it with 0.
        Dim tanka As Integer = Integer.Parse(TextBox7.Text)
        Dim gaityu As Double = Double.Parse(TextBox8.Text)
        Dim zei As Integer = Integer.Parse(TextBox9.Text)
        Dim tyukai As Integer = Integer.Parse(TextBox10.Text)
        Dim siire As Double = Double.Parse(TextBox1.Text)

        cn.Open()
        Try

            ' Stock drops by the quantity for the item in Label6; for example, stock 10 and
            ' quantity 3 writes 7. The subtraction on the text relies on VB's implicit
            ' string-to-number conversion.
            If Not TextBox4.TextLength = 0 Then
                str2 = "UPDATE 品目 set '在庫数' = @zaiko where ID = @ID"
                cmd = New SQLiteCommand(str2, cn)
                cmd.Parameters.AddWithValue("@zaiko", CStr(TextBox4.Text - Convert.ToDouble(NumericUpDown1.Value)))
                cmd.Parameters.AddWithValue("@ID", Label6.Text)
                cmd.ExecuteNonQuery()
            End If

            ' A remainder exists only when a purchase was picked. Otherwise Label27 is blanked, so
            ' the detail stores an empty remainder, which the delete menu then skips.
            If Label27.Text = "残数" OrElse Label27.Text = "" Then
                Label27.Text = ""
            Else
                ' Works like the stock update: remainder 12 and quantity 5 write 7 to the purchase
                ' whose ID is in Label28.
                str2 = "UPDATE 仕入 set '残数' = @zan where ID = @ID"
                cmd = New SQLiteCommand(str2, cn)
                cmd.Parameters.AddWithValue("@zan", CStr(Label27.Text - Convert.ToDouble(NumericUpDown1.Value)))
                cmd.Parameters.AddWithValue("@ID", Label28.Text)
                cmd.ExecuteNonQuery()
            End If

            ' The placeholder is cleared so the detail stores an empty purchase ID.
            If Label28.Text = "仕入ID" Then
                Label28.Text = ""
            End If

            ' The 残数 and 在庫数 saved here are the counts from before this sale, and the delete menu
            ' writes them back. In the stock example the detail keeps 10 while the item now holds
            ' 7. Amounts are per-unit values times the quantity, except 委託金, which is stored as
            ' entered.
            str = "INSERT INTO 受注明細('受注ID','品目ID','品目','単価','数量','小計金額','消費税額','仕入額','外注費','仲介金','委託金','仕入ID','残数','在庫数','見積flg') VALUES(@juchuID,@hinmokuID,@hinmoku,@tanka,@suryo,@shokei,@zei,@siire,@gaityu,@tyukai,@itaku,@siireID,@zan,@zaiko,'0')"
            cmd = New SQLiteCommand(str, cn)
            cmd.Parameters.AddWithValue("@juchuID", Label13.Text)
            cmd.Parameters.AddWithValue("@hinmokuID", Label6.Text)
            cmd.Parameters.AddWithValue("@hinmoku", TextBox3.Text)
            cmd.Parameters.AddWithValue("@tanka", CStr(tanka))
            cmd.Parameters.AddWithValue("@suryo", CStr(NumericUpDown1.Value))
            ' Example: quantity 3, unit price 1000 and unit tax 100 give 3000 and 300.
            cmd.Parameters.AddWithValue("@shokei", CStr(NumericUpDown1.Value * tanka))
            cmd.Parameters.AddWithValue("@zei", CStr(NumericUpDown1.Value * zei))
            cmd.Parameters.AddWithValue("@siire", CStr(Convert.ToDouble(NumericUpDown1.Value) * siire))
            cmd.Parameters.AddWithValue("@gaityu", CStr(Convert.ToDouble(NumericUpDown1.Value) * gaityu))
            cmd.Parameters.AddWithValue("@tyukai", CStr(NumericUpDown1.Value * tyukai))
            cmd.Parameters.AddWithValue("@itaku", TextBox11.Text)
            cmd.Parameters.AddWithValue("@siireID", Label28.Text)
            cmd.Parameters.AddWithValue("@zan", Label27.Text)
            cmd.Parameters.AddWithValue("@zaiko", TextBox4.Text)
            cmd.ExecuteNonQuery()
            cn.Close()

            ' Inputs are cleared only after a successful insert, so a failure leaves them in place
            ' for another try.
            TextBox1.Clear()
            TextBox3.Clear()
            TextBox7.Clear()
            TextBox8.Clear()
            NumericUpDown1.Value = 1

        Catch ex As Exception
            MessageBox.Show("見積明細を登録できませんでした。", "エラーコード：F_見積登録-B4", MessageBoxButtons.OK, MessageBoxIcon.Error)
            cn.Close()
        End Try

        ' Empties the bound list before refilling, so the rows read back are not shown alongside
        ' the old ones.
        If DataGridView1.Rows.Count > 0 Then
            For iRow As Integer = 0 To DataGridView1.Rows.Count - 1
                'データ側から消す（Mono ではグリッドの行を消してもデータに残る）
                BindingSource2.RemoveAt(0)
            Next
        End If

        cn.Open()
        ' Re-reads the details so the grid holds the new row with the ID the database gave it.
        dadp = New SQLiteDataAdapter("SELECT * FROM 受注明細 WHERE 見積flg = '0' and 受注ID = @juchuID", cn)
        dadp.SelectCommand.Parameters.AddWithValue("@juchuID", Label13.Text)
        dadp.Fill(受注明細set, "t_受注明細")
        BindingSource2.DataSource = 受注明細set.Tables("t_受注明細")
        DataGridView1.DataSource = BindingSource2
        cn.Close()

        ' The bindings are rebuilt against the refreshed source. These hidden holders follow the
        ' current grid row and give the delete menu that row's ID, quantity, item, purchase,
        ' stored remainder and stored stock.
        Label25.DataBindings.Clear()
        TextBox6.DataBindings.Clear()
        Label31.DataBindings.Clear()
        Label28.DataBindings.Clear()
        Label28.Text = ""
        Label29.DataBindings.Clear()
        Label30.DataBindings.Clear()
        TextBox4.DataBindings.Clear()
        TextBox4.Text = ""

        Label25.DataBindings.Add(New System.Windows.Forms.Binding("Text", BindingSource2, "ID"))
        TextBox6.DataBindings.Add(New System.Windows.Forms.Binding("Text", BindingSource2, "数量"))
        Label31.DataBindings.Add(New System.Windows.Forms.Binding("Text", BindingSource2, "品目ID"))
        Label29.DataBindings.Add(New System.Windows.Forms.Binding("Text", BindingSource2, "仕入ID"))
        Label30.DataBindings.Add(New System.Windows.Forms.Binding("Text", BindingSource2, "残数"))
        TextBox4.DataBindings.Add(New System.Windows.Forms.Binding("Text", BindingSource2, "在庫数"))

        ' Restores the editable light-yellow state that the stock check and the delete menu test
        ' against. Label6, Label27 and TextBox11 are cleared for the next item.
        TextBox3.ReadOnly = False
        TextBox3.BackColor = Color.FromArgb(255, 255, 192)
        TextBox1.ReadOnly = False
        TextBox1.BackColor = Color.FromArgb(255, 255, 192)
        Label27.Text = ""
        Label6.Text = ""
        TextBox11.Text = ""
    End Sub

    Private Sub F_仮受注登録_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' A user close changes nothing. Any other reason, such as the owner or the application
        ' closing, deletes this order's header and every detail under it, so no partial order is
        ' left behind.
        Select Case e.CloseReason
            Case CloseReason.UserClosing
            Case Else
                cn.Open()
                Try
                    Dim str As String
                    str = " DELETE FROM 受注 WHERE ID = @ID"
                    cmd = New SQLiteCommand(str, cn)
                    cmd.Parameters.AddWithValue("@ID", Label13.Text)
                    cmd.ExecuteNonQuery()

                    str = " DELETE FROM 受注明細 WHERE 受注ID = @juchuID"
                    cmd = New SQLiteCommand(str, cn)
                    cmd.Parameters.AddWithValue("@juchuID", Label13.Text)
                    cmd.ExecuteNonQuery()
                    cn.Close()
                Catch ex As Exception
                    cn.Close()
                End Try
                Me.Close()
        End Select

    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' TextBox2 holds the customer, which is stored in the header's 取引先 column.
        If TextBox2.TextLength = 0 Then
            MessageBox.Show("未選択の項目があります。", "見積登録", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        If DataGridView1.Rows.Count = 0 Then
            MessageBox.Show("見積明細が登録されていません。", "見積登録", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub

        End If

        ' The placeholder becomes 0 for the customer ID column.
        If Label1.Text = "取引先ID" Then
            Label1.Text = "0"
        End If

        If MessageBox.Show("見積情報を登録します。", "見積登録", MessageBoxButtons.OKCancel, MessageBoxIcon.Information) = DialogResult.OK Then


            Dim tyukai As Integer
            Dim zei As Integer
            Dim siire As Double
            Dim gaityu As Double

            Dim str As String
            Dim str2 As String

            ' Totals come from the grid cells: integer columns through CInt and cost columns as
            ' Double. For example, subtotals of 3000 and 1500 give 4500 in Label15.
            Dim gokei As Integer = 0
            For Each row As DataGridViewRow In DataGridView1.Rows
                Dim cellvalue As Integer = CInt(row.Cells("小計金額").Value)
                gokei += cellvalue
            Next
            Label15.Text = gokei.ToString


            For Each row As DataGridViewRow In DataGridView1.Rows
                Dim cellvalue As Integer = CInt(row.Cells("消費税額").Value)
                zei += cellvalue
            Next
            Label20.Text = zei.ToString

            For Each row As DataGridViewRow In DataGridView1.Rows
                Dim cellvalue As Double = CDbl(row.Cells("仕入額").Value)
                siire += cellvalue
            Next
            Label12.Text = siire.ToString

            For Each row As DataGridViewRow In DataGridView1.Rows
                Dim cellvalue As Double = CDbl(row.Cells("外注費").Value)
                gaityu += cellvalue
            Next
            Label22.Text = gaityu.ToString

            For Each row As DataGridViewRow In DataGridView1.Rows
                Dim cellvalue As Integer = CInt(row.Cells("仲介金").Value)
                tyukai += cellvalue
            Next
            Label21.Text = tyukai.ToString

            ' The header is replaced rather than updated. The row whose ID is Label13 is deleted,
            ' and the new row carries Label13 in its 受注ID column, the value the details were saved
            ' under; its own ID is not set here.
            Try
                cn.Open()
                str = " DELETE FROM 受注 WHERE ID = @ID"
                cmd = New SQLiteCommand(str, cn)
                cmd.Parameters.AddWithValue("@ID", Label13.Text)
                cmd.ExecuteNonQuery()
                cn.Close()

                ' The date is parsed from the picker text and stored through CStr of a Date, so
                ' the stored text follows the current culture's short date format.
                Dim newDate As Date = DateTime.Parse(DateTimePicker1.Text).ToString("yyyy/MM/dd")
                cn.Open()
                str2 = "INSERT INTO 受注('取引先','受注ID','受注日','取引先ID','受注元ID','合計金額','合計消費税','合計仕入額','合計外注費','合計仲介金','ステータス','見積flg') VALUES(@torihikisaki,@juchuID,@juchubi,@torihikisakiID,@juchumotoID,@gokei,@gokeiZei,@gokeiSiire,@gokeiGaityu,@gokeiTyukai,@status,'0')"
                cmd = New SQLiteCommand(str2, cn)
                cmd.Parameters.AddWithValue("@torihikisaki", TextBox2.Text)
                cmd.Parameters.AddWithValue("@juchuID", Label13.Text)
                cmd.Parameters.AddWithValue("@juchubi", CStr(newDate))
                cmd.Parameters.AddWithValue("@torihikisakiID", Label1.Text)
                cmd.Parameters.AddWithValue("@juchumotoID", Label9.Text)
                cmd.Parameters.AddWithValue("@gokei", Label15.Text)
                cmd.Parameters.AddWithValue("@gokeiZei", Label20.Text)
                cmd.Parameters.AddWithValue("@gokeiSiire", Label12.Text)
                cmd.Parameters.AddWithValue("@gokeiGaityu", Label22.Text)
                cmd.Parameters.AddWithValue("@gokeiTyukai", Label21.Text)
                cmd.Parameters.AddWithValue("@status", TextBox5.Text)
                cmd.ExecuteNonQuery()
                cn.Close()

                Me.Close()
            Catch ex As Exception
                MessageBox.Show("見積情報を登録できませんでした。", "エラーコード：F_見積登録-B5", MessageBoxButtons.OK, MessageBoxIcon.Error)
                cn.Close()
            End Try

        End If

    End Sub

    Private Sub TextBox7_TextChanged(sender As Object, e As EventArgs) Handles TextBox7.TextChanged

        ' Reads the tax percent from the registry value tax under HKEY_CURRENT_USER\Software\dsm
        ' (0 when the value is absent) and turns it into a rate string: 8 becomes "0.08" and 10
        ' becomes "0.10".
        Dim tax As String = Registry.GetValue("HKEY_CURRENT_USER\Software\dsm", "tax", 0)
        If tax < 10 Then
            tax = "0.0" & tax
        Else
            tax = "0." & tax
        End If

        ' The same value as a multiplier: 8 becomes "1.08" and 10 becomes "1.10".
        Dim tax2 As String = Registry.GetValue("HKEY_CURRENT_USER\Software\dsm", "tax", 0)
        If tax2 < 10 Then
            tax2 = "1.0" & tax2
        Else
            tax2 = "1." & tax2
        End If

        Try
            ' A lone minus sign is the start of a negative price, so nothing is computed yet.
            If TextBox7.Text = "-" Then
                Exit Sub
            End If

            If TextBox7.TextLength > 0 Then
                ' Example at 10%: price 1234 gives tax Floor(123.4) = 123 in TextBox9 and 1357 in
                ' Label18. Label39 gets the same total because VB's + adds a string and a Double
                ' numerically.
                Dim tanka As Integer = Integer.Parse(TextBox7.Text)
                Dim zeigaku As Double = Math.Floor(tanka * tax)
                TextBox9.Text = zeigaku
                Dim zeigaku2 As Double = Double.Parse(TextBox9.Text)
                Label18.Text = tanka + zeigaku2
                Label39.Text = TextBox7.Text + zeigaku

                ' Brokerage is the Label19 percent times the price times the tax multiplier, plus
                ' the fixed amount in Label24, rounded to a whole number on assignment. For
                ' example, 5%, 1000, 1.10 and 100 give 155.
                Dim tyukai As Integer = CInt(Label24.Text)
                Dim tyukaiRitu As Double = Double.Parse(CDbl(Label19.Text.Trim("%"c)) / 100)
                Dim tyukaiKin As Integer = tyukaiRitu * tanka * tax2 + tyukai
                TextBox10.Text = tyukaiKin

                ' Consignment applies Label33's percent to the price left after the brokerage
                ' rate, adds tax, then adds Label34. With 10%, no brokerage and price 1000, the
                ' result is 110.
                Dim itaku As Integer = CInt(Label34.Text)
                Dim itakuRitu As Double = Double.Parse(CDbl(Label33.Text.Trim("%"c)) / 100)
                Dim itakuKin As Integer = itakuRitu * (tanka - tyukaiRitu * tanka) * tax2 + itaku
                TextBox11.Text = itakuKin
            Else
                ' Clearing TextBox9 makes its TextChanged handler put 0 back.
                TextBox9.Clear()
                TextBox10.Clear()
                Label18.Text = "0"
            End If
        Catch ex As Exception
            ' Any failure here, including unreadable rate labels, clears the price. That runs this
            ' handler again with an empty box, which resets the derived fields.
            MessageBox.Show("整数を入力してください。", "見積登録", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            TextBox7.Clear()
        End Try
    End Sub
    Private Sub TextBox7_LostFocus(sender As Object, e As EventArgs) Handles TextBox7.LostFocus

        ' An empty price becomes 0 on leaving the box, which in turn recomputes the tax and fees.
        If TextBox7.TextLength = 0 Then
            TextBox7.Text = "0"
        End If

    End Sub
    Private Sub TextBox9_TextChanged(sender As Object, e As EventArgs) Handles TextBox9.TextChanged

        ' Keeps TextBox9 from ever being empty, which the add button's Integer.Parse of it relies
        ' on.
        If TextBox9.TextLength = 0 Then
            TextBox9.Text = "0"
        End If

    End Sub
    Private Sub TextBox10_LostFocus(sender As Object, e As EventArgs) Handles TextBox10.LostFocus

        ' An empty brokerage becomes 0 on leaving the box, matching the add button's default.
        If TextBox10.TextLength = 0 Then
            TextBox10.Text = "0"
        End If

    End Sub

    Private Sub 削除ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 削除ToolStripMenuItem.Click

        Dim str As String

        ' Pink on TextBox3 is treated as an item that has been picked but not yet added. Deleting
        ' waits until that add is done.
        If TextBox3.BackColor = Color.Pink Then
            MessageBox.Show("品目を選択後は削除できません。" & vbCrLf &
            "明細を登録後に削除を実行してください。", "見積明細削除", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        If DataGridView1.Rows.Count = 0 Then
            MessageBox.Show("削除する見積明細の最終行を選択してください。", "見積明細削除", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        If Label25.Text = "Label25" OrElse Label25.Text = "" Then
            MessageBox.Show("削除する見積明細の最終行を選択してください。", "見積明細削除", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If

        Try
            ' Only the last row may be deleted. Each row stores the counts from before its own
            ' sale, so deleting from the last row backwards returns stock and remainders step by
            ' step in reverse order.
            If DataGridView1.CurrentCell.RowIndex = DataGridView1.RowCount - 1 Then

                ' Rebinding makes Label29 read the current row's 仕入ID before it is used as the
                ' key.
                Label29.DataBindings.Clear()
                Label29.DataBindings.Add(New System.Windows.Forms.Binding("Text", BindingSource2, "仕入ID"))

                cn.Open()

                ' A stored remainder that is empty is never written back, and neither is an empty
                ' stored stock. A stored 0 is written back.
                If Not (Label30.Text = "m残数" Or Label30.Text = "") Then

                    dadp = New SQLiteDataAdapter("SELECT * FROM 仕入 WHERE ID = @ID", cn)
                    dadp.SelectCommand.Parameters.AddWithValue("@ID", Label29.Text)
                    dadp.Fill(仕入set, "t_仕入")
                    BindingSource5.DataSource = 仕入set.Tables("t_仕入")
                    DataGridView3.DataSource = BindingSource5

                    ' Label30 holds the remainder stored in this row, and it is written back
                    ' unchanged.
                    Dim zan As Integer = Integer.Parse(Label30.Text)
                    Dim tyu As Integer = Integer.Parse(TextBox6.Text)

                    str = "UPDATE 仕入 set '残数' = @zan where ID = @ID"
                    cmd = New SQLiteCommand(str, cn)
                    cmd.Parameters.AddWithValue("@zan", CStr(zan))
                    cmd.Parameters.AddWithValue("@ID", Label29.Text)
                    cmd.ExecuteNonQuery()
                End If

                ' The stored stock goes back to the item in Label31. A detail that stored 10
                ' resets the item to 10, whatever the item holds now.
                If Not TextBox4.Text = "" Then

                    dadp = New SQLiteDataAdapter("SELECT * FROM 品目 WHERE ID = @ID", cn)
                    dadp.SelectCommand.Parameters.AddWithValue("@ID", Label31.Text)
                    dadp.Fill(品目set, "t_品目")
                    BindingSource4.DataSource = 品目set.Tables("t_品目")
                    DataGridView2.DataSource = BindingSource4

                    Dim zaiko As Integer = Integer.Parse(TextBox4.Text)
                    Dim tyu As Integer = Integer.Parse(TextBox6.Text)

                    str = "UPDATE 品目 set '在庫数' = @zaiko where ID = @ID"
                    cmd = New SQLiteCommand(str, cn)
                    cmd.Parameters.AddWithValue("@zaiko", CStr(zaiko))
                    cmd.Parameters.AddWithValue("@ID", Label31.Text)
                    cmd.ExecuteNonQuery()
                End If

                ' After the counts are restored, the detail row itself is deleted by the ID in
                ' Label25.
                str = " DELETE FROM 受注明細 WHERE ID = @ID"
                cmd = New SQLiteCommand(str, cn)
                cmd.Parameters.AddWithValue("@ID", Label25.Text)
                cmd.ExecuteNonQuery()
                cn.Close()

                ' The row is also removed from the binding source, because the details are not
                ' re-read here.
                For Each row As DataGridViewRow In DataGridView1.SelectedRows
                    If row.IsNewRow = False Then
                        'データ側から消す（Mono ではグリッドの行を消してもデータに残る）
                        BindingSource2.RemoveAt(row.Index)
                    End If
                Next

                MessageBox.Show("見積明細を削除しました。", "見積明細削除", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                MessageBox.Show("最終行から削除を実行してください。", "見積明細削除", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

        Catch ex As Exception
            ' Any failure closes the form. The message gives the order ID so its details and stock
            ' can be fixed by hand.
            MessageBox.Show("見積明細を削除できませんでした。" & vbCrLf &
            "DB操作のD_受注明細から[受注ID: " & Label13.Text & " ]を削除してください。" & vbCrLf &
            "また、在庫管理をしている品目については在庫の調節も実施してください。", "エラーコード：F_見積登録-削除T-RC", MessageBoxButtons.OK, MessageBoxIcon.Error)
            cn.Close()
            Me.Close()
        End Try
    End Sub


    ''' <summary>
    ''' Attached to the non-modal pickers. This form is disabled while one is open and re-enabled
    ''' here when it closes, so only one picker works on it at a time.
    ''' </summary>
    Private Sub f_closed(ByVal sender As Object, ByVal e As FormClosedEventArgs)
        Me.Enabled = True

    End Sub

    ''' <summary>
    ''' The customer picker is shown modally, with this form as its owner.
    ''' </summary>
    Private Sub TextBox2_DoubleClick(sender As Object, e As EventArgs) Handles TextBox2.DoubleClick
        Dim f As F_受注登録_取引先選択
        f = New F_受注登録_取引先選択
        f.Label3.Text = "仮受注登録"
        f.ShowDialog(Me)
    End Sub
    Private Sub TextBox5_DoubleClick(sender As Object, e As EventArgs) Handles TextBox5.DoubleClick
        ' The order source cannot change once details exist; a different source needs a new order.
        If DataGridView1.RowCount > 0 Then
            MessageBox.Show("別の受注元の受注は、新たな受注で登録してください。", "見積登録", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        Dim f As F_受注登録_受注元選択
        f = New F_受注登録_受注元選択
        f.Label9.Text = "仮受注登録"
        f.ShowDialog(Me)
    End Sub
    ''' <summary>
    ''' Shown non-modally; this form stays disabled until f_closed runs.
    ''' </summary>
    Private Sub TextBox3_DoubleClick(sender As Object, e As EventArgs) Handles TextBox3.DoubleClick
        Dim f As F_受注登録_品目選択
        f = New F_受注登録_品目選択
        f.Label8.Text = "仮受注登録"
        AddHandler f.FormClosed, AddressOf f_closed
        Me.Enabled = False
        f.Show(Me)
    End Sub

    Private Sub TextBox1_DoubleClick(sender As Object, e As EventArgs) Handles TextBox1.DoubleClick
        ' A purchase price can be picked only once an item ID is present. That ID is passed to the
        ' picker in its Label1.
        If Not Label6.Text = "品目ID" AndAlso Not Label6.Text = "" Then

            Dim f As F_受注登録_仕入額選択
            f = New F_受注登録_仕入額選択
            f.Label5.Text = "仮受注登録"
            AddHandler f.FormClosed, AddressOf f_closed
            f.Label1.Text = Label6.Text
            Me.Enabled = False
            f.Show(Me)
        End If
    End Sub

    ''' <summary>
    ''' The postal code search opens on its own, without an owner and without disabling this form.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Dim formobj As F_郵便番号検索
        formobj = New F_郵便番号検索
        formobj.Show()
    End Sub

    ''' <summary>
    ''' TextBox7's TextChanged overwrites TextBox10 with a tax-included figure whatever this box's
    ''' state, so the toggle acts only on the value currently shown.
    ''' </summary>
    Private Sub CheckBox2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox2.CheckedChanged

        ' The registry tax percent as a string, or 0 when the value is absent.
        Dim tax As String = Registry.GetValue("HKEY_CURRENT_USER\Software\dsm", "tax", 0)

        If CheckBox2.Checked Then
            ' A brokerage of 0 or empty has nothing to convert.
            If TextBox10.Text = "0" Or TextBox10.Text = "" Then
                Return
            End If
            ' Checked means the brokerage already includes tax, whose part is x·tax/(100+tax).
            ' With tax 10, 1100 becomes 1100 - 100 = 1000; with 8, 1080 becomes 1000.
            tax = TextBox10.Text * tax / (100 + tax)
            TextBox10.Text = CInt(TextBox10.Text - tax) '円未満は丸める（明細登録は整数で読む）

        ElseIf CheckBox2.Checked = False Then
            If TextBox10.Text = "0" Or TextBox10.Text = "" Then
                Return
            End If

            ' Unchecked adds the tax back: 1000 at 10 becomes 1100. A round trip at 10% returns to
            ' 1234: 1234 drops to 1122, and 1122 rises to 1234.2, which CInt turns into 1234.
            If tax < 10 Then
                tax = "0.0" & tax
            Else
                tax = "0." & tax
            End If

            tax = CInt(TextBox10.Text) * tax
            TextBox10.Text = CInt(CInt(TextBox10.Text) + tax)

        End If
    End Sub
End Class
