''' <summary>
''' Opens the application's screens from one menu: each of the thirteen button handlers builds a new
''' instance of one form and passes it to 開く, which shows it modeless with this menu as owner.
''' Because every click constructs a fresh form, clicking the same button twice gives two
''' independent windows with separate state.
''' </summary>
Public Class F_メニュー

    '各画面を開く
    Private Sub 開く(f As Form)
        ' Show(Me) returns at once and makes the menu the owner, so the opened form stays in front
        ' of the menu and is closed when the menu closes.
        f.Show(Me)
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        開く(New D_請求)
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        開く(New D_仕入)
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        開く(New F_CSVインポート)
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        開く(New M_取引先)
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        開く(New M_受注元)
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        開く(New M_仕入先)
    End Sub

    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        開く(New M_管理番号)
    End Sub

    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        開く(New F_受注)
    End Sub

    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        開く(New F_仮受注)
    End Sub

    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        開く(New F_請求)
    End Sub

    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click
        開く(New F_領収)
    End Sub

    Private Sub Button12_Click(sender As Object, e As EventArgs) Handles Button12.Click
        開く(New F_商品仕入)
    End Sub

    Private Sub Button13_Click(sender As Object, e As EventArgs) Handles Button13.Click
        開く(New M_品目)
    End Sub
End Class
