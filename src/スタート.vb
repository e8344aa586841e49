Imports System.Data.SQLite
Imports System.IO

Module スタート

    'データベース (data.db) にスキーマを適用
    Public Sub スキーマ適用()
        Using cn As New SQLiteConnection("Data Source = data.db")
            cn.Open()
            Using cmd As New SQLiteCommand(File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "schema.sql")), cn)
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Runs schema.sql (taken from the executable's folder) on data.db (a relative path) at every
    ''' start, before any form opens, so the script must also succeed on a database that already
    ''' exists.
    ''' </summary>
    Public Sub Main()
        Application.EnableVisualStyles()
        スキーマ適用()
        Application.Run(New F_メニュー)
    End Sub
End Module
