Imports System.Data.SQLite

Public Class F_受注登録_品目選択
    Dim cn As SQLiteConnection = New SQLiteConnection("Data Source = data.db")
    Dim dadp As SQLiteDataAdapter
    Dim 品目set As New DataSet("t_品目")

    Private Sub F_受注登録_品目選択_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'Label8は呼び出し元のキー
        Label8.Hide()

        '行の高さを30に変更
        Me.DataGridView1.RowTemplate.Height = 30

        '品目テーブル抽出処理
        cn.Open()
        ' Sorted by item name, so the first, initially current row is the first name in SQLite's
        ' text order.
        dadp = New SQLiteDataAdapter("SELECT * FROM 品目 ORDER BY 品目 ASC", cn)
        dadp.Fill(品目set, "t_品目")
        BindingSource1.DataSource = 品目set.Tables("t_品目")
        Me.DataGridView1.DataSource = BindingSource1
        cn.Close()

        '品目ID
        TextBox1.DataBindings.Add(New Binding("Text", BindingSource1, "ID"))
        '品目
        TextBox3.DataBindings.Add(New Binding("Text", BindingSource1, "品目"))

        'ID　非表示
        Me.DataGridView1.Columns(0).Visible = False
        '管理ID
        Me.DataGridView1.Columns(1).Width = 70
        '品目
        Me.DataGridView1.Columns(2).Width = 400
        '単価・在庫数・発注数
        Me.DataGridView1.Columns(3).Width = 70
        Me.DataGridView1.Columns(4).Width = 60
        Me.DataGridView1.Columns(5).Width = 60
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Both bound boxes are empty when no row is current, for example after a filter that
        ' matches nothing.
        If TextBox1.TextLength = 0 OrElse TextBox3.TextLength = 0 Then
            MessageBox.Show("品目が選択されていません。", "品目選択", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        Dim r As DataRowView = CType(BindingSource1.Current, DataRowView)
        '在庫管理しない品目は在庫数が空
        Dim 在庫数 As String = If(IsDBNull(r("在庫数")), "", CStr(r("在庫数")))
        ' A NULL 単価 becomes an empty string, as 在庫数 does.
        Dim 単価 As String = If(IsDBNull(r("単価")), "", CStr(r("単価")))

        '呼び出し元フォームへ品目を送信
        Dim SLabel As String = Label8.Text
        ' The owner must match the key's type or DirectCast throws; any other key leaves the
        ' dialog open.
        If SLabel = "受注登録" Then
            Dim f As F_受注登録 = DirectCast(Me.Owner, F_受注登録)
            f.Label6.Text = TextBox1.Text
            f.TextBox3.Text = TextBox3.Text
            ' The chosen item is locked in pink and read-only, so it cannot be typed over.
            f.TextBox3.BackColor = Color.Pink
            f.TextBox3.ReadOnly = True
            f.TextBox4.Text = 在庫数
            f.TextBox7.Text = 単価
            '仕入はまだ選ばれていない
            f.Label28.Text = "仕入ID"
            f.Label27.Text = "残数"
            ' A price locked by 仕入額選択 belongs to the purchase whose ID was just reset to the
            ' placeholder, so it is cleared and made editable again; a price typed by hand, with
            ' the box still editable, is kept.
            If f.TextBox1.ReadOnly Then
                f.TextBox1.Clear()
                f.TextBox1.ReadOnly = False
                ' This colour is the editable look; 仕入額選択 sets pink when it locks the box.
                f.TextBox1.BackColor = Color.FromArgb(255, 255, 192)
            End If
            Me.Close()
            Exit Sub
        End If
        ' Same transfer for the 仮受注登録 screen, which uses the same control names.
        If SLabel = "仮受注登録" Then
            Dim f As F_仮受注登録 = DirectCast(Me.Owner, F_仮受注登録)
            f.Label6.Text = TextBox1.Text
            f.TextBox3.Text = TextBox3.Text
            f.TextBox3.BackColor = Color.Pink
            f.TextBox3.ReadOnly = True
            f.TextBox4.Text = 在庫数
            f.TextBox7.Text = 単価
            f.Label28.Text = "仕入ID"
            f.Label27.Text = "残数"
            If f.TextBox1.ReadOnly Then
                f.TextBox1.Clear()
                f.TextBox1.ReadOnly = False
                f.TextBox1.BackColor = Color.FromArgb(255, 255, 192)
            End If
            Me.Close()
        End If
    End Sub

    Private Sub TextBox2_TextChanged(sender As Object, e As EventArgs) Handles TextBox2.TextChanged
        '品目名で絞り込む（特殊文字はエスケープ）
        Dim dv As DataView = CType(BindingSource1.DataSource, DataTable).DefaultView
        ' The view filter is replaced on each keystroke, so the grid and bound boxes narrow
        ' immediately.
        dv.RowFilter = String.Format("品目 LIKE '%{0}%'", 検索語(Me.TextBox2.Text))
    End Sub
End Class
