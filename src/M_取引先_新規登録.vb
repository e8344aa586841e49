Imports System.Data.SQLite

''' <summary>
''' Inserts one new customer row built from the form's text boxes.
''' </summary>
Public Class M_取引先_新規登録
    Dim cn As New SQLiteConnection("Data Source = data.db")

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    '登録
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' [ * ]の項目は入力必須
        If TextBox1.TextLength = 0 Then
            ' The name box is the only one checked. The phone, postal code, address and memo boxes
            ' may be left blank.
            MessageBox.Show("[ * ]印の項目は入力必須項目です。", "取引先登録", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If MessageBox.Show("取引先情報を登録します。", "取引先登録", MessageBoxButtons.OKCancel, MessageBoxIcon.Information) = DialogResult.OK Then
            cn.Open()
            Try
                ' Parameters carry the text exactly as typed, including any quotes.
                Dim sql As String = "INSERT INTO 取引先('取引先名','電話番号','郵便番号','住所','取引先メモ') VALUES(@name,@tel,@zip,@address,@memo)"
                Dim insertCmd As New SQLiteCommand(sql, cn)
                insertCmd.Parameters.AddWithValue("@name", TextBox1.Text)
                insertCmd.Parameters.AddWithValue("@tel", TextBox3.Text)
                insertCmd.Parameters.AddWithValue("@zip", TextBox4.Text)
                insertCmd.Parameters.AddWithValue("@address", TextBox5.Text)
                insertCmd.Parameters.AddWithValue("@memo", TextBox7.Text)
                insertCmd.ExecuteNonQuery()
                ' Closing before the message keeps the database free while the dialog is shown.
                cn.Close()
                MessageBox.Show("登録が完了しました。", "取引先登録", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' The form closes only after a successful insert. After an error the entered data
                ' stays so it can be corrected and sent again.
                Me.Close()
            Catch ex As Exception
                cn.Close()
                MessageBox.Show("取引先情報を登録できませんでした。", "エラーコード：M_取引先_新規登録-B1-C", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub
End Class
