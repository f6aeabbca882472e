''' <summary>
''' A form for keeping the list of names in the 包含 table (columns id and 包含名称). The names are shown
''' in a grid, and the form can add, edit or delete them. The field 修改id sets the form's mode.
''' Clicking a grid cell or the 修改 menu item puts the form into edit mode for the current row. 读取数据
''' resets the field to 0, which is add mode. Button1 and the Enter key then call either 添加数据 or
''' 修改数据, based on that field.
''' </summary>
Public Class 自动寻址

    ''' <summary>
    ''' 0 means add mode; any other value is the id of the row being edited.
    ''' </summary>
    Dim 修改id As Integer = 0

    ''' <summary>
    ''' Also returns the form to add mode, then reloads the grid with the newest rows first (id
    ''' descending).
    ''' </summary>
    Sub 读取数据()
        TB网站名称.Text = ""
        Button1.Text = "确定添加"
        修改id = 0
        Dim dta As DataTable = dbhelper.读取数据库("select id,包含名称 from 包含 order by id desc")
        '绑定数据的字段
        包含名称.DataPropertyName = "包含名称"
        id.DataPropertyName = "id"
        DGV现在网站.DataSource = dta
    End Sub

    Sub 添加数据()

     
        If TB网站名称.Text = "" Then
            MsgBox("包含名称不能为空.")
            TB网站名称.Focus()
            Exit Sub
        End If

        ' Single quotes are doubled, so a name containing an apostrophe is matched as typed; any
        ' row already holding the name blocks the insert.
        Dim dta As DataTable = dbhelper.读取数据库("select * from 包含 where 包含名称='" & TB网站名称.Text.Replace("'", "''") & "'")
        If dta.Rows.Count > 0 Then
            MsgBox("你输入的包含名称已存在.")
            Exit Sub
        End If


        If dbhelper.执行数据库("insert into 包含 (包含名称) values('" & TB网站名称.Text.Replace("'", "''") & "')") Then
            TB网站名称.Text = ""
            Threading.Thread.Sleep(1000)
            读取数据()
        Else
            MsgBox("添加出错.")
        End If

    End Sub

    Sub 修改数据()
        If TB网站名称.Text = "" Then
            MsgBox("包含名称不能为空.")
            TB网站名称.Focus()
            Exit Sub
        End If
        ' The id<>@p1 test leaves out the row being edited, so saving it without changing its name
        ' is not reported as a duplicate.
        If dbhelper.读取数据库("select id from 包含 where 包含名称=@p0 and id<>@p1", TB网站名称.Text, 修改id).Rows.Count > 0 Then
            MsgBox("你输入的包含名称已存在.")
            Exit Sub
        End If

        If dbhelper.执行数据库("update 包含 set  包含名称='" & TB网站名称.Text.Replace("'", "''") & "' where id=" & 修改id) Then
            TB网站名称.Text = ""
            Button1.Text = "确定添加"
            修改id = 0
            Threading.Thread.Sleep(1000)
            读取数据()
        Else
            MsgBox("修改出错.")
        End If

    End Sub

    Private Sub 自动寻址_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            读取数据()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            If 修改id = 0 Then
                添加数据()
            Else
                修改数据()
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub TB网站名称_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TB网站名称.KeyDown
        ' Enter does what Button1 does.
        If e.KeyCode = Keys.Enter Then
            ' Button1_Click does not read sender or e, so passing Nothing is enough.
            Button1_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub 删除ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 删除ToolStripMenuItem.Click
        Try
            If MsgBox("是否删除选中包含名称?将不能恢复.", MsgBoxStyle.YesNo, "删除包含名称?") = MsgBoxResult.Yes Then
                ' The id comes from the grid's current row; if that fails, the exception is caught
                ' and its message is shown.
                If dbhelper.执行数据库("delete from 包含 where id=" & DGV现在网站.CurrentRow.Cells("id").Value.ToString) Then
                    读取数据()
                Else
                    MsgBox("删除出错.")
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub 修改ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 修改ToolStripMenuItem.Click
        ' Any exception here is ignored without a message.
        Try
            修改id = DGV现在网站.CurrentRow.Cells("id").Value
            TB网站名称.Text = DGV现在网站.CurrentRow.Cells("包含名称").Value
            Button1.Text = "确定修改"
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' A click on any cell does the same as the 修改 menu item.
    ''' </summary>
    Private Sub DGV现在网站_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV现在网站.CellClick
        Try
            修改id = DGV现在网站.CurrentRow.Cells("id").Value
            TB网站名称.Text = DGV现在网站.CurrentRow.Cells("包含名称").Value
            Button1.Text = "确定修改"
        Catch ex As Exception

        End Try
    End Sub
End Class
