Imports System.Data.SQLite

Public Class F_受注登録_仕入額選択
    Dim cn As SQLiteConnection = New SQLiteConnection("Data Source = data.db")
    Dim dadp As SQLiteDataAdapter
    Dim 仕入set As New DataSet("t_仕入")

    Private Sub F_受注登録_仕入額選択_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'Label5は呼び出し元のキー、Label1は品目ID
        Label1.Hide()
        Label5.Hide()

        '行の高さを30に変更
        Me.DataGridView1.RowTemplate.Height = 30

        '選ばれた品目の仕入を抽出
        cn.Open()
        ' Newest purchase first, so after Fill the BindingSource's current row, and with it the
        ' bound text boxes, show the item's latest purchase.
        dadp = New SQLiteDataAdapter("SELECT * FROM 仕入 WHERE 品目ID = @itemId ORDER BY 仕入日 DESC", cn)
        ' Label1 is read here in Load, so the opener must set it before showing this form.
        dadp.SelectCommand.Parameters.AddWithValue("@itemId", Label1.Text)
        dadp.Fill(仕入set, "t_仕入")
        BindingSource1.DataSource = 仕入set.Tables("t_仕入")
        Me.DataGridView1.DataSource = BindingSource1
        cn.Close()

        '仕入ID
        TextBox1.DataBindings.Add(New Binding("Text", BindingSource1, "ID"))
        '仕入額
        TextBox3.DataBindings.Add(New Binding("Text", BindingSource1, "仕入額"))

        'ID・品目ID　非表示
        Me.DataGridView1.Columns(0).Visible = False
        ' These indexes follow the 仕入 table's column order because of SELECT *; a new or reordered
        ' column shifts every width below.
        Me.DataGridView1.Columns(1).Visible = False
        '仕入日・仕入額・数量・残数
        Me.DataGridView1.Columns(2).Width = 90
        Me.DataGridView1.Columns(3).Width = 80
        Me.DataGridView1.Columns(4).Width = 60
        Me.DataGridView1.Columns(5).Width = 60
        '仕入先・破棄
        Me.DataGridView1.Columns(6).Width = 200
        Me.DataGridView1.Columns(7).Width = 60
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Both bound boxes are empty when the table has no rows, which is what this check catches.
        If TextBox1.TextLength = 0 OrElse TextBox3.TextLength = 0 Then
            MessageBox.Show("仕入が選択されていません。", "仕入額選択", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        Dim r As DataRowView = CType(BindingSource1.Current, DataRowView)
        ' A NULL 残数 reaches the caller as an empty string.
        Dim 残数 As String = If(IsDBNull(r("残数")), "", CStr(r("残数")))

        '呼び出し元フォームへ仕入額・仕入ID・残数を送信
        Dim SLabel As String = Label5.Text
        ' The owner must be an F_受注登録 for this key, or DirectCast throws; a key matching neither
        ' branch leaves the dialog open and changes nothing.
        If SLabel = "受注登録" Then
            Dim f As F_受注登録 = DirectCast(Me.Owner, F_受注登録)
            f.TextBox1.Text = TextBox3.Text
            ' Pink with ReadOnly locks the price; F_受注登録_品目選択 clears and unlocks it when another
            ' item is chosen.
            f.TextBox1.BackColor = Color.Pink
            f.TextBox1.ReadOnly = True
            f.Label28.Text = TextBox1.Text
            f.Label27.Text = 残数
            Me.Close()
            Exit Sub
        End If
        If SLabel = "仮受注登録" Then
            Dim f As F_仮受注登録 = DirectCast(Me.Owner, F_仮受注登録)
            f.TextBox1.Text = TextBox3.Text
            f.TextBox1.BackColor = Color.Pink
            f.TextBox1.ReadOnly = True
            f.Label28.Text = TextBox1.Text
            f.Label27.Text = 残数
            Me.Close()
        End If
    End Sub
End Class
