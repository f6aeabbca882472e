Imports System.IO
Imports Mono.Data.Sqlite
Module dbhelper
    '数据库文件在程序旁边，没有时按 schema.sql 建立
    Public 数据库文件 As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "roamer.db")
    Function 打开数据库() As SqliteConnection
        ' Checked before Open, because opening a SQLite connection creates a missing file. Checked
        ' afterwards, the file would always exist and the schema would never be applied.
        Dim 新建 As Boolean = Not File.Exists(数据库文件)
        Dim conn As New SqliteConnection("Data Source=" & 数据库文件)
        conn.Open()
        If 新建 Then
            ' schema.sql is always read from the program folder, even when 数据库文件 points elsewhere,
            ' as the tests set it.
            Using cmd As New SqliteCommand(File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "schema.sql")), conn)
                cmd.ExecuteNonQuery()
            End Using
        End If
        Return conn
    End Function
    '参数按次序为 @p0、@p1……
    Public Function 读取数据库(ByVal sql As String, ByVal ParamArray 参数() As Object) As DataTable
        Dim dt As New DataTable
        Using conn As SqliteConnection = 打开数据库()
            Using da As New SqliteDataAdapter(sql, conn)
                For i As Integer = 0 To 参数.Length - 1
                    da.SelectCommand.Parameters.AddWithValue("@p" & i, 参数(i))
                Next
                da.Fill(dt)
            End Using
        End Using
        Return dt
    End Function
    Public Function 执行数据库(ByVal sql As String) As Boolean
        Try
            Using conn As SqliteConnection = 打开数据库()
                Using cmd As New SqliteCommand(sql, conn)
                    ' Gives True only when at least one row was affected. Any exception also gives
                    ' False, so a failed statement looks the same as one that changed nothing.
                    Return cmd.ExecuteNonQuery() > 0
                End Using
            End Using
        Catch ex As Exception
            Return False
        End Try
    End Function
End Module
