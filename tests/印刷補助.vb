'印刷フォームのテスト用: 帳票テンプレートの用意と印刷プレビューへの応答
Module 印刷補助

    ' プログラムは出力フォルダーから動き、テンプレートを作業フォルダーの相対パスで開く。
    ' テストの作業フォルダー (新しいデータベース) にもテンプレートを置く
    Public Sub 帳票を用意()
        For Each f As String In Directory.GetFiles(AppDomain.CurrentDomain.BaseDirectory, "*.rpr")
            File.Copy(f, Path.GetFileName(f), True)
        Next
    End Sub
End Module

' 開いた印刷プレビュー (ShowDialog) を、ページが描かれたあとで閉じる
Public Class プレビュー応答
    Implements IDisposable

    Private WithEvents タイマー As New Timer With {.Interval = 300}
    Public 閉じた数 As Integer

    Public Sub New()
        タイマー.Start()
    End Sub

    Private Sub タイマー_Tick(sender As Object, e As EventArgs) Handles タイマー.Tick
        For Each f As PrintPreviewDialog In Application.OpenForms.OfType(Of PrintPreviewDialog).ToList()
            If f.Visible Then
                f.PrintPreviewControl.Refresh() 'プレビューのページを作らせる
                f.Close()
                閉じた数 += 1
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        タイマー.Dispose()
    End Sub
End Class
