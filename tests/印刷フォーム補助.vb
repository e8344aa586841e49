Imports System.Drawing.Printing
'印刷フォームのテスト用：テンプレートの配置と印刷プレビューへの応答
Module 印刷フォーム補助

    ' プログラムの横にコピーされた .rpr を作業フォルダー (テスト用の data.db の場所) に置く
    Public Sub 印刷テンプレートを置く()
        For Each f As String In Directory.GetFiles(AppDomain.CurrentDomain.BaseDirectory, "*.rpr")
            File.Copy(f, Path.GetFileName(f), True)
        Next
    End Sub
End Module

' 印刷プレビューが出たら、文書を描き終えたところで閉じる
Public Class プレビュー応答
    Implements IDisposable

    Private WithEvents タイマー As New Timer With {.Interval = 50}
    Private WithEvents 文書 As PrintDocument
    Private 描画済み As Boolean
    Public 表示回数 As Integer

    Public Sub New(文書 As PrintDocument)
        Me.文書 = 文書
        タイマー.Start()
    End Sub

    Private Sub 文書_EndPrint(sender As Object, e As PrintEventArgs) Handles 文書.EndPrint
        描画済み = True
    End Sub

    Private Sub タイマー_Tick(sender As Object, e As EventArgs) Handles タイマー.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If TypeOf f Is PrintPreviewDialog AndAlso f.Visible AndAlso 描画済み Then
                表示回数 += 1
                描画済み = False
                f.Close()
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        タイマー.Dispose()
    End Sub
End Class
