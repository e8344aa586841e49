Imports System.Data.SQLite

''' <summary>
''' Adds stock to an existing purchase record. One confirmation raises the counts on the 仕入 row
''' given by Label11 and on the 品目 row given by Label5.
''' </summary>
Public Class F_追加仕入
    ''' <summary>
    ''' The form owns this connection. It is opened only after the user confirms, and it is closed
    ''' on both the success path and the error path.
    ''' </summary>
    Dim cn As New SQLiteConnection("Data Source = data.db")
    Dim cmd As SQLiteCommand

    Private Sub F_追加仕入_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Label11 は仕入ID、Label5 は品目ID（呼び出し元でバインド）
        Label11.Hide()
        Label5.Hide()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click '登録
        Dim sql As String
        Dim 仕入額 As Double
        ' CInt rounds a fractional NumericUpDown value to a whole number before it is shown and
        ' stored.
        Dim 追加数 As Integer = CInt(NumericUpDown1.Value)
        ' The price is checked before the confirmation dialog, so text that is not a number never
        ' opens the connection.
        If Not Double.TryParse(TextBox3.Text, 仕入額) Then
            MessageBox.Show("仕入額を正しく入力してください。", "追加仕入", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If MessageBox.Show("[ " & 追加数 & " ] を追加仕入します。", "追加仕入", MessageBoxButtons.OKCancel, MessageBoxIcon.Information) = DialogResult.OK Then
            cn.Open()
            Try
                ' 仕入の数量・残数に追加数を足し、仕入額・仕入先を保存
                sql = "UPDATE 仕入 set '数量' = 数量 + @add, '残数' = 残数 + @add, '仕入額' = @price, '仕入先' = @supplier where ID = @id"
                cmd = New SQLiteCommand(sql, cn)
                cmd.Parameters.AddWithValue("@add", 追加数)
                cmd.Parameters.AddWithValue("@price", 仕入額)
                cmd.Parameters.AddWithValue("@supplier", TextBox2.Text)
                cmd.Parameters.AddWithValue("@id", Label11.Text)
                cmd.ExecuteNonQuery()
                '品目の在庫数にも足す
                sql = "UPDATE 品目 set '在庫数' = 在庫数 + @add where ID = @id"
                cmd = New SQLiteCommand(sql, cn)
                cmd.Parameters.AddWithValue("@add", 追加数)
                cmd.Parameters.AddWithValue("@id", Label5.Text)
                cmd.ExecuteNonQuery()
                cn.Close()
                MessageBox.Show("追加仕入が完了しました。", "追加仕入", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' The form closes only on success. After an error it stays open, so the user can
                ' try again.
                Me.Close()
            Catch ex As Exception
                MessageBox.Show("追加仕入を登録できませんでした。", "エラーコード：F_追加仕入-B1-C", MessageBoxButtons.OK, MessageBoxIcon.Error)
                cn.Close()
            End Try
        End If
    End Sub
End Class
