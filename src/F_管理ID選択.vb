Imports System.Data.SQLite

Public Class F_管理ID選択
    Dim cn As SQLiteConnection = New SQLiteConnection("Data Source = data.db")
    Dim dadp As SQLiteDataAdapter
    Dim 管理番号set As New DataSet("t_管理番号")

    Private Sub F_管理ID選択_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Label2 は呼び出し元のキー
        Label2.Hide()

        '行の高さを30に変更
        Me.DataGridView1.RowTemplate.Height = 30

        '管理番号テーブル抽出処理
        cn.Open()
        ' Sorted by 管理ID, so the first, initially current row has the lowest 管理ID in SQLite's
        ' ordering.
        dadp = New SQLiteDataAdapter("SELECT * FROM 管理番号 ORDER BY 管理ID ASC", cn)
        dadp.Fill(管理番号set, "t_管理番号")
        BindingSource1.DataSource = 管理番号set.Tables("t_管理番号")
        Me.DataGridView1.DataSource = BindingSource1
        cn.Close()

        '管理ID・分類名をテキストボックスにバインド
        TextBox1.DataBindings.Add(New Binding("Text", BindingSource1, "管理ID"))
        ' Only 管理ID goes back to the caller; 分類名 in TextBox3 is shown but not sent.
        TextBox3.DataBindings.Add(New Binding("Text", BindingSource1, "分類名"))

        'ID　非表示
        Me.DataGridView1.Columns(0).Visible = False
        '管理ID
        Me.DataGridView1.Columns(1).Width = 100
        '分類名
        Me.DataGridView1.Columns(2).Width = 250
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        '未選択（検索結果なし）
        If TextBox1.TextLength = 0 Then
            MessageBox.Show("管理番号が選択されていません。", "管理ID選択", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        '呼び出し元フォームへ管理IDを送信
        Dim SLabel As String = Label2.Text
        ' Each key names the owner's type; a wrong owner makes DirectCast throw, and an unknown
        ' key leaves the dialog open.
        If SLabel = "M_品目" Then
            Dim f As M_品目 = DirectCast(Me.Owner, M_品目)
            ' The three targets take the ID in different boxes: TextBox2 on M_品目, TextBox1 on
            ' M_品目_新規登録, TextBox3 on F_商品仕入.
            f.TextBox2.Text = TextBox1.Text
            Me.Close()
            Exit Sub
        End If
        If SLabel = "品目新規登録" Then
            Dim f As M_品目_新規登録 = DirectCast(Me.Owner, M_品目_新規登録)
            f.TextBox1.Text = TextBox1.Text
            Me.Close()
            Exit Sub
        End If
        If SLabel = "商品仕入" Then
            Dim f As F_商品仕入 = DirectCast(Me.Owner, F_商品仕入)
            f.TextBox3.Text = TextBox1.Text
            Me.Close()
        End If
    End Sub

    '分類名で検索
    Private Sub TextBox2_TextChanged(sender As Object, e As EventArgs) Handles TextBox2.TextChanged
        ' The DefaultView is what the BindingSource shows, so the grid and bound boxes follow the
        ' filter at once.
        Dim dv As DataView = CType(BindingSource1.DataSource, DataTable).DefaultView
        dv.RowFilter = ""
        '検索語の特殊文字をエスケープ
        dv.RowFilter = String.Format("分類名 LIKE'%{0}%'", 検索語(Me.TextBox2.Text))
    End Sub

End Class
