Imports System.Data.SQLite

''' <summary>
''' Inserts an order-source row with two percentage rates and two fees. The rates are typed as plain
''' numbers and stored with "%" appended.
''' </summary>
Public Class M_受注元_新規登録
    Dim cn As New SQLiteConnection("Data Source = data.db")

    ' 率は数字と小数点、手数料は数字だけ（8 は Backspace）
    Private Sub 率_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox3.KeyPress, TextBox2.KeyPress
        ' Keys are filtered one at a time, so "12.5" can be typed and letters or "%" are
        ' discarded. The filter does not limit how many dots are entered.
        If Not Char.IsDigit(e.KeyChar) AndAlso e.KeyChar <> "."c AndAlso Asc(e.KeyChar) <> 8 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Fee boxes accept digits and Backspace only, so "300" passes and "3.5" cannot be typed.
    ''' </summary>
    Private Sub 手数料_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox4.KeyPress, TextBox5.KeyPress
        If Not Char.IsDigit(e.KeyChar) AndAlso Asc(e.KeyChar) <> 8 Then
            e.Handled = True
        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    '登録（率は "10%" の形、手数料は整数で保存。空欄は 0）
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If TextBox1.TextLength = 0 Then
            MessageBox.Show("[ * ]印の項目は入力必須項目です。", "受注元登録", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If MessageBox.Show("受注元情報を登録します。", "受注元登録", MessageBoxButtons.OKCancel, MessageBoxIcon.Information) = DialogResult.OK Then
            cn.Open()
            Try
                ' Column order in the INSERT must match the VALUES list. TextBox3 and TextBox4
                ' feed the 仲介 pair, and TextBox2 and TextBox5 feed the 委託 pair.
                Dim sql As String = "INSERT INTO 受注元('受注元','仲介金率','仲介手数料','委託金率','委託手数料','備考') VALUES(@name,@rate1,@fee1,@rate2,@fee2,@memo)"
                Dim insertCmd As New SQLiteCommand(sql, cn)
                insertCmd.Parameters.AddWithValue("@name", TextBox1.Text)
                ' For example, "5.5" becomes "5.5%" and an empty box becomes "0%".
                insertCmd.Parameters.AddWithValue("@rate1", If(TextBox3.TextLength = 0, "0", TextBox3.Text) & "%")
                ' An empty fee box becomes "0". Otherwise the digits are passed through as typed
                ' text.
                insertCmd.Parameters.AddWithValue("@fee1", If(TextBox4.TextLength = 0, "0", TextBox4.Text))
                insertCmd.Parameters.AddWithValue("@rate2", If(TextBox2.TextLength = 0, "0", TextBox2.Text) & "%")
                insertCmd.Parameters.AddWithValue("@fee2", If(TextBox5.TextLength = 0, "0", TextBox5.Text))
                insertCmd.Parameters.AddWithValue("@memo", TextBox7.Text)
                insertCmd.ExecuteNonQuery()
                ' The connection is closed before the message, so the database is not held while
                ' the dialog is shown.
                cn.Close()
                MessageBox.Show("登録が完了しました。", "受注元登録", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' The form closes only after a successful insert.
                Me.Close()
            Catch ex As Exception
                cn.Close()
                MessageBox.Show("受注元情報を登録できませんでした。", "エラーコード：M_受注元_新規登録-B1-C", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub
End Class
