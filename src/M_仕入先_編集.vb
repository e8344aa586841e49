Imports System.Data.SQLite

''' <summary>
''' Overwrites one supplier row, the one whose ID is in Label6, with the contents of the form's text
''' boxes.
''' </summary>
Public Class M_仕入先_編集
    Dim cn As New SQLiteConnection("Data Source = data.db")

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    '登録（Label6 とバインドは Show() の後に設定されるので、Load でなくここで読む）
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' An empty name is rejected before any database work.
        If TextBox1.TextLength = 0 Then
            MessageBox.Show("[ * ]印の項目は入力必須項目です。", "仕入先編集", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If MessageBox.Show("仕入先情報を更新します。", "仕入先編集", MessageBoxButtons.OKCancel, MessageBoxIcon.Information) = DialogResult.OK Then
            cn.Open()
            Try
                ' All five columns are rewritten every time, so a box the user cleared stores an
                ' empty string.
                Dim sql As String = "UPDATE 仕入先 set '仕入先名' = @name, '電話番号' = @tel, '郵便番号' = @zip, '住所' = @address, '仕入先メモ' = @memo where ID = @ID"
                Dim updateCmd As New SQLiteCommand(sql, cn)
                updateCmd.Parameters.AddWithValue("@name", TextBox1.Text)
                updateCmd.Parameters.AddWithValue("@tel", TextBox3.Text)
                updateCmd.Parameters.AddWithValue("@zip", TextBox4.Text)
                updateCmd.Parameters.AddWithValue("@address", TextBox5.Text)
                updateCmd.Parameters.AddWithValue("@memo", TextBox7.Text)
                ' If no row has this ID, the UPDATE changes nothing and raises no exception, so
                ' the success message still appears.
                updateCmd.Parameters.AddWithValue("@ID", Label6.Text)
                updateCmd.ExecuteNonQuery()
                ' Closing before the message means nothing stays open while the user reads it.
                cn.Close()
                MessageBox.Show("登録が完了しました。", "仕入先編集", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' The form closes only on success. On failure the typed values remain for a retry.
                Me.Close()
            Catch ex As Exception
                cn.Close()
                MessageBox.Show("仕入先情報を更新できませんでした。", "エラーコード：M_仕入先_編集-B1-C", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub
End Class
