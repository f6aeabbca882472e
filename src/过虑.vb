''' <summary>
''' A Windows form that lists, adds, edits and deletes rows of the 过虑 table, showing them in
''' DGV现在网站. 修改id selects the mode. Zero means Button1 (or Enter in TB网站名称) inserts a new name. Any
''' other value means it updates that row. Clicking a grid cell or the edit menu switches to edit
''' mode, and 读取数据 switches back to add mode. Each successful change ends by calling 读取数据 to reload
''' the grid.
''' </summary>
Public Class 过虑
    ''' <summary>
    ''' Zero means add mode; any other value is the id of the row being edited.
    ''' </summary>
    Dim 修改id As Integer = 0
    Public Sub 读取数据()
        TB网站名称.Text = ""
        Button1.Text = "确定添加"
        修改id = 0
        ' Newest rows come first; the DataPropertyName lines bind the grid columns to this query's
        ' two fields.
        Dim dt As DataTable = dbhelper.读取数据库("select id,过虑名称 from 过虑 order by id desc")
        过虑名称.DataPropertyName = "过虑名称"
        id.DataPropertyName = "id"
        Me.DGV现在网站.DataSource = dt
    End Sub
    Public Sub 添加数据()
        If (TB网站名称.Text = "") Then
            MsgBox("过虑名称不能为空.")
            TB网站名称.Focus()
            Exit Sub
        End If
        ' Doubling single quotes keeps the name inside the SQL literal; any row already holding
        ' this name blocks the insert.
        Dim dt As DataTable = dbhelper.读取数据库("select * from 过虑 where 过虑名称='" & Replace(TB网站名称.Text, "'", "''") & "'")
        If dt.Rows.Count > 0 Then
            MsgBox("你输入的过虑名称已存在.")
            Exit Sub
        Else
            If dbhelper.执行数据库("insert into 过虑 (过虑名称) values('" & Replace(TB网站名称.Text, "'", "''") & "')") Then
                TB网站名称.Text = ""
                ' Blocks the UI thread for one second before the grid reloads.
                System.Threading.Thread.Sleep(1000)
                读取数据()
            Else
                MsgBox("添加出错.")
            End If
        End If
    End Sub
    Public Sub 修改数据()
        If (TB网站名称.Text = "") Then
            MsgBox("网站名称不能为空.")
            TB网站名称.Focus()
            Exit Sub
        ElseIf dbhelper.读取数据库("select id from 过虑 where 过虑名称=@p0 and id<>@p1", TB网站名称.Text, 修改id).Rows.Count > 0 Then
            MsgBox("你输入的过虑名称已存在.")
        Else
            If dbhelper.执行数据库("update 过虑 set  过虑名称='" & Replace(TB网站名称.Text, "'", "''") & "' where id=" & 修改id) Then
                TB网站名称.Text = ""
                Button1.Text = "确定添加"
                修改id = 0
                System.Threading.Thread.Sleep(1000)
                读取数据()
            Else
                MsgBox("修改出错.")
            End If
        End If
    End Sub

    Private Sub 过虑_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            读取数据()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            ' Routes the shared button to insert or update according to 修改id.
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
        If e.KeyCode = Keys.Enter Then
            ' The handler never reads sender or e, so passing Nothing is harmless.
            Button1_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub 删除ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 删除ToolStripMenuItem.Click
        Try
            If MsgBox("是否删除选中过虑名称?将不能恢复.", MsgBoxStyle.YesNo, "删除过虑名称?") = MsgBoxResult.Yes Then
                ' With no current row this throws, and the Catch shows the message instead of
                ' deleting.
                If dbhelper.执行数据库("delete from 过虑 where id=" & Me.DGV现在网站.CurrentRow.Cells("id").Value.ToString) Then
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
        Try
            修改id = Me.DGV现在网站.CurrentRow.Cells("id").Value
            TB网站名称.Text = Me.DGV现在网站.CurrentRow.Cells("过虑名称").Value
            Button1.Text = "确定修改"
        Catch ex As Exception
        End Try
    End Sub

    Private Sub DGV现在网站_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV现在网站.CellClick
        Try
            修改id = Me.DGV现在网站.CurrentRow.Cells("id").Value
            TB网站名称.Text = Me.DGV现在网站.CurrentRow.Cells("过虑名称").Value
            Button1.Text = "确定修改"
        Catch ex As Exception
        End Try
    End Sub
End Class
