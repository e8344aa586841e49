Imports System.Data.SQLite

''' <summary>
''' Edits the 品目 row whose ID is in Label6. The price and order-count boxes default to 0, and an
''' empty stock box is saved as NULL.
''' </summary>
Public Class M_品目_編集
    Dim cn As New SQLiteConnection("Data Source = data.db") 'データベースに接続する
    Dim cmd As SQLiteCommand

    Private Sub M_品目_編集_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Label6 は編集する品目のID
        Label6.Hide()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click '登録ボタン
        Dim sql As String
        Dim 数値 As Integer
        ' The ID and the item name are both required.
        If TextBox1.TextLength = 0 Or TextBox2.TextLength = 0 Then
            MessageBox.Show("[ * ]印の項目は入力必須項目です。", "品目編集", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        ' 単価・発注数は空欄なら0、在庫数は空欄のまま（在庫管理しない）
        If TextBox3.TextLength = 0 Then TextBox3.Text = "0"
        ' These defaults are written into the boxes themselves, so the user sees "0" even after
        ' cancelling.
        If TextBox5.TextLength = 0 Then TextBox5.Text = "0"
        ' 数値 is only a scratch target for the three checks. Integer.TryParse rejects "12.5" and
        ' "1,000", so those stop the save. The stock box is checked only when it is not empty.
        If Not Integer.TryParse(TextBox3.Text, 数値) Or Not Integer.TryParse(TextBox5.Text, 数値) Or
            (TextBox4.TextLength > 0 And Not Integer.TryParse(TextBox4.Text, 数値)) Then
            MessageBox.Show("整数を入力してください。", "品目編集", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If MessageBox.Show("品目情報を更新します。", "品目編集", MessageBoxButtons.OKCancel, MessageBoxIcon.Information) = DialogResult.OK Then
            cn.Open()
            Try
                sql = "UPDATE 品目 SET '管理ID' = @kanri, '品目' = @name, '単価' = @price, '在庫数' = @zaiko, '発注数' = @hachu WHERE ID = @ID"
                cmd = New SQLiteCommand(sql, cn)
                cmd.Parameters.AddWithValue("@kanri", TextBox1.Text)
                cmd.Parameters.AddWithValue("@name", TextBox2.Text)
                cmd.Parameters.AddWithValue("@price", TextBox3.Text)
                ' An empty stock box becomes NULL rather than 0. In SQLite, the add-purchase
                ' form's 在庫数 + @add then also yields NULL.
                If TextBox4.TextLength = 0 Then
                    cmd.Parameters.AddWithValue("@zaiko", DBNull.Value)
                Else
                    cmd.Parameters.AddWithValue("@zaiko", TextBox4.Text)
                End If
                cmd.Parameters.AddWithValue("@hachu", TextBox5.Text)
                ' If no row has this ID, the UPDATE changes nothing and the success message still
                ' appears.
                cmd.Parameters.AddWithValue("@ID", Label6.Text)
                cmd.ExecuteNonQuery()
                ' Closed before the message so the database is free while the dialog waits.
                cn.Close()
                MessageBox.Show("更新が完了しました。", "品目編集", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' The form closes only on success. After the error message it stays open.
                Me.Close()
            Catch ex As Exception
                MessageBox.Show("品目情報を更新できませんでした。" & vbCrLf & "商品名が重複していないか確認してください。", "エラーコード：M_品目_編集-B1-C", MessageBoxButtons.OK, MessageBoxIcon.Error)
                cn.Close()
            End Try
        End If
    End Sub
End Class
