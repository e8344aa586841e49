'印刷フォームのテスト用: 帳票テンプレートの用意と印刷プレビューへの応答
Module 印刷補助

    ' プログラムは出力フォルダーから動き、テンプレートを作業フォルダーの相対パスで開く。
    ' テストの作業フォルダー (新しいデータベース) にもテンプレートを置く
    Public Sub 帳票を用意()
        ' Every .rpr beside the test assembly is copied into the current folder, overwriting any
        ' earlier copy.
        For Each f As String In Directory.GetFiles(AppDomain.CurrentDomain.BaseDirectory, "*.rpr")
            File.Copy(f, Path.GetFileName(f), True)
        Next
    End Sub

    ' 帳票コントロールに入った値 (欄名、表のセルは 表名・セル名)。入っていなければ Nothing
    Public Function 帳票値(c As RprtCtrl.PrintControl, 欄 As String, Optional セル As String = Nothing) As String
        ' The control's private dictionary is read by reflection; keys are a field name or
        ' "table/cell", such as "Table1/i1".
        Dim 値 = DirectCast(GetType(RprtCtrl.PrintControl).GetField("値", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(c), Dictionary(Of String, String))
        Dim s As String = Nothing
        値.TryGetValue(If(セル Is Nothing, 欄, 欄 & "/" & セル), s)
        Return s
    End Function
End Module

' 開いた印刷プレビュー (ShowDialog) を、ページが描かれたあとで閉じる
Public Class プレビュー応答
    Implements IDisposable

    ''' <summary>
    ''' The 300 ms interval gives the preview time to appear before it is closed.
    ''' </summary>
    Private WithEvents タイマー As New Timer With {.Interval = 300}
    Public 閉じた数 As Integer

    Public Sub New()
        タイマー.Start()
    End Sub

    Private Sub タイマー_Tick(sender As Object, e As EventArgs) Handles タイマー.Tick
        ' ToList copies the list, because closing a dialog changes OpenForms.
        For Each f As PrintPreviewDialog In Application.OpenForms.OfType(Of PrintPreviewDialog).ToList()
            If f.Visible Then
                ' The page is drawn before closing, so each PrintPage handler runs once for every
                ' page.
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
