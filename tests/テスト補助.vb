'テスト共通の準備とメッセージボックスへの応答
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Tests run one at a time because each one changes the process-wide working folder and inspects
''' Application.OpenForms.
''' </summary>
Module テスト補助

    ' 一時フォルダーを作業フォルダーにし、起動時と同じくスキーマを適用した新しい data.db を用意する
    Public Function 新しいデータベース() As String
        ' A GUID folder per call gives each test its own empty data.db.
        Dim dir As String = Path.Combine(Path.GetTempPath(), "sms-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(dir)
        ' The relative data.db path used by SQL値 and the forms resolves against this folder.
        Environment.CurrentDirectory = dir
        スキーマ適用()
        Return dir
    End Function

    ' パラメーター @p0, @p1 … で SQL を実行し、先頭の値を返す
    Public Function SQL値(sql As String, ParamArray 値() As Object) As Object
        ' A new connection is opened per call. ExecuteScalar returns the first column of the first
        ' row, DBNull for a NULL value, and Nothing when there is no result row.
        Using cn As New SQLiteConnection("Data Source = data.db")
            cn.Open()
            Using cmd As New SQLiteCommand(sql, cn)
                For i As Integer = 0 To 値.Length - 1
                    ' Values are named by position, so the first extra argument binds to @p0.
                    cmd.Parameters.AddWithValue("@p" & i, 値(i))
                Next
                Return cmd.ExecuteScalar()
            End Using
        End Using
    End Function

    ' フォームを表示して Load を済ませる
    Public Function 開く(Of T As {Form, New})() As T
        Dim f As New T
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    ' デスクトップに出力された CSV を Shift-JIS で読む（出力前に古いファイルを消す）
    Public Function デスクトップ(ファイル名 As String) As String
        Dim dir As String = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
        ' The desktop folder is created in case it does not exist on the machine running the
        ' tests.
        Directory.CreateDirectory(dir)
        Return Path.Combine(dir, ファイル名)
    End Function

    Public Function CSV行(ファイル As String) As String()
        Return File.ReadAllLines(ファイル, Encoding.GetEncoding("shift_jis"))
    End Function

    ' グリッドに並ぶ行の、列の値をカンマでつないだもの
    Public Function 列の値(g As DataGridView, 列 As String) As String
        Return String.Join(",", g.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells(列).Value)))
    End Function
End Module

' 表示されたメッセージボックスを記録し、順に指定の応答（既定は OK）で閉じる
Public Class メッセージ応答
    Implements IDisposable

    ''' <summary>
    ''' Ticks come every 50 ms on the UI thread, even inside a message box's modal loop, so the box
    ''' can be answered while the test waits in PerformClick.
    ''' </summary>
    Private WithEvents タイマー As New Timer With {.Interval = 50}
    Private ReadOnly 応答 As Queue(Of DialogResult)
    Public ReadOnly 表示 As New List(Of String)

    ''' <summary>
    ''' Replies are used in the order given; once they run out, each box is answered OK.
    ''' </summary>
    Public Sub New(ParamArray 応答() As DialogResult)
        Me.応答 = New Queue(Of DialogResult)(応答)
        タイマー.Start()
    End Sub

    Private Sub タイマー_Tick(sender As Object, e As EventArgs) Handles タイマー.Tick
        ' ToList takes a copy, because closing a box changes OpenForms during the loop.
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            ' The message box is found by its runtime type name, and its text is read from a
            ' private field; each entry is recorded as "caption|text".
            If f.Modal AndAlso f.GetType().Name = "MessageBoxForm" Then
                Dim text As Object = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)?.GetValue(f)
                表示.Add(f.Text & "|" & CStr(text))
                ' Setting DialogResult on a modal form closes it.
                f.DialogResult = If(応答.Count > 0, 応答.Dequeue(), DialogResult.OK)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Disposing the timer stops the answering, so message boxes after the Using block are left
    ''' alone.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        タイマー.Dispose()
    End Sub
End Class
