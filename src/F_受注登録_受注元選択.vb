Imports System.Data.SQLite

Public Class F_受注登録_受注元選択
    Dim cn As SQLiteConnection = New SQLiteConnection("Data Source = data.db")
    Dim dadp As SQLiteDataAdapter
    Dim 受注元set As New DataSet("t_受注元")

    Private Sub F_受注登録_受注元選択_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'Label9は呼び出し元のキー
        Label9.Hide()

        '行の高さを30に変更
        Me.DataGridView1.RowTemplate.Height = 30

        '受注元テーブル抽出処理
        cn.Open()
        ' Sorted by name, so the first and initially current row is the first 受注元 in SQLite's text
        ' order.
        dadp = New SQLiteDataAdapter("SELECT * FROM 受注元 ORDER BY 受注元 ASC", cn)
        dadp.Fill(受注元set, "t_受注元")
        BindingSource1.DataSource = 受注元set.Tables("t_受注元")
        Me.DataGridView1.DataSource = BindingSource1
        cn.Close()

        '受注元ID
        TextBox1.DataBindings.Add(New Binding("Text", BindingSource1, "ID"))
        '受注元
        TextBox3.DataBindings.Add(New Binding("Text", BindingSource1, "受注元"))

        'ID　非表示
        Me.DataGridView1.Columns(0).Visible = False
        '受注元
        Me.DataGridView1.Columns(1).Width = 200
        '仲介金率・仲介手数料
        Me.DataGridView1.Columns(2).Width = 80
        ' Indexes follow the 受注元 table's column order because of SELECT *.
        Me.DataGridView1.Columns(3).Width = 90
        '備考
        Me.DataGridView1.Columns(4).Width = 260
        '委託金率・委託手数料
        Me.DataGridView1.Columns(5).Width = 80
        Me.DataGridView1.Columns(6).Width = 90
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    '率は "N%"、空なら "0%"
    Private Function 率(v As Object) As String
        ' Trim() drops spaces and Trim("%"c) drops percent signs at either end, then one % is
        ' appended: " 8% " and "8" both give "8%", while NULL or "%" give "0%".
        Dim s As String = If(IsDBNull(v), "", CStr(v).Trim().Trim("%"c))
        If s = "" Then s = "0"
        Return s & "%"
    End Function

    '手数料は空なら "0"
    Private Function 額(v As Object) As String
        ' Only spaces are trimmed and nothing is appended, so "1,000 " becomes "1,000" and NULL or
        ' blank becomes "0".
        Dim s As String = If(IsDBNull(v), "", CStr(v).Trim())
        If s = "" Then s = "0"
        Return s
    End Function

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Current is Nothing when the name filter leaves no rows; the check keeps r from being
        ' Nothing below.
        If TextBox1.TextLength = 0 OrElse BindingSource1.Current Is Nothing Then
            MessageBox.Show("受注元が選択されていません。", "受注元選択", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        Dim r As DataRowView = CType(BindingSource1.Current, DataRowView)

        '呼び出し元フォームへ受注元と率・手数料を送信
        Dim SLabel As String = Label9.Text
        ' The owner must be of the type named by the key, or DirectCast throws; both branches fill
        ' the same controls in the same order.
        If SLabel = "受注登録" Then
            Dim f As F_受注登録 = DirectCast(Me.Owner, F_受注登録)
            f.Label9.Text = TextBox1.Text
            f.TextBox5.Text = TextBox3.Text
            ' The rate and fee pairs are read from the row itself, since only ID and name are
            ' bound to text boxes.
            f.Label19.Text = 率(r("仲介金率"))
            f.Label24.Text = 額(r("仲介手数料"))
            f.Label33.Text = 率(r("委託金率"))
            f.Label34.Text = 額(r("委託手数料"))
            Me.Close()
            Exit Sub
        End If
        If SLabel = "仮受注登録" Then
            Dim f As F_仮受注登録 = DirectCast(Me.Owner, F_仮受注登録)
            f.Label9.Text = TextBox1.Text
            f.TextBox5.Text = TextBox3.Text
            f.Label19.Text = 率(r("仲介金率"))
            f.Label24.Text = 額(r("仲介手数料"))
            f.Label33.Text = 率(r("委託金率"))
            f.Label34.Text = 額(r("委託手数料"))
            Me.Close()
        End If
    End Sub

    Private Sub TextBox2_TextChanged(sender As Object, e As EventArgs) Handles TextBox2.TextChanged
        '受注元名で絞り込む（特殊文字はエスケープ）
        Dim dv As DataView = CType(BindingSource1.DataSource, DataTable).DefaultView
        ' The filter is rebuilt on every keystroke against the table's DefaultView, the view the
        ' BindingSource shows, so the grid and bound boxes follow at once.
        dv.RowFilter = String.Format("受注元 LIKE '%{0}%'", 検索語(Me.TextBox2.Text))
    End Sub
End Class
