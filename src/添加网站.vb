''' <summary>
''' Manages rows of the 漫游网站 table (name plus address) and, for whichever site is currently
''' selected, its two keyword lists in the 过虑 and 包含 tables. Button1 adds a site when 修改id is 0 and
''' otherwise updates that row. Clicking a grid row or using the edit menu sets 修改id. It also
''' records the site in 过虑所属id and 过虑所属网站, which become cid and cidname on every keyword row. Each
''' keyword list has its own edit id: 0 means its confirm button inserts, and a row id means it
''' updates that row. After any successful write, the handlers reload the affected grid from the
''' database.
''' </summary>
Public Class 添加网站
    ''' <summary>
    ''' Holds the 漫游网站 id being edited. 0 switches Button1_Click to adding a new site.
    ''' </summary>
    Private 修改id As Integer = 0
    ''' <summary>
    ''' Holds the 过虑 row id being edited. 0 makes BT过虑确定 insert instead of update.
    ''' </summary>
    Private 过虑修改id As Integer = 0
    Private 包含修改id As Integer = 0
    ''' <summary>
    ''' Holds the id of the selected site and is written to both keyword tables as cid. While it is
    ''' 0, neither keyword button can insert.
    ''' </summary>
    Private 过虑所属id As Integer = 0
    ''' <summary>
    ''' Stored as cidname on every new keyword row. A grid cell click or the context-menu edit
    ''' sets it.
    ''' </summary>
    Private 过虑所属网站 As String = ""

    ''' <summary>
    ''' Returns the site panel to add mode and rebinds the site grid with the newest rows first. It
    ''' leaves 过虑所属id and both keyword grids as they were.
    ''' </summary>
    Public Sub 读取数据()
        TB网站名称.Text = ""
        TB网站地址.Text = "http://"
        Button1.Text = "确定添加"
        修改id = 0
        ' The column bindings below name these selected fields, so renaming a column here means
        ' changing its DataPropertyName too.
        Dim dt As DataTable = dbhelper.读取数据库("select id,网站名称,网站地址 from 漫游网站 order by id desc")
        网站名称.DataPropertyName = "网站名称"
        网站地址.DataPropertyName = "网站地址"
        id.DataPropertyName = "id"
        DGV现在网站.DataSource = dt
    End Sub
    Public Sub 读取过虑数据(cid As Integer)
        ' The integer cid is joined straight into the SQL: cid 7 gives "where cid=7", so only the
        ' selected site's 过虑 rows are shown.
        Dim dt As DataTable = dbhelper.读取数据库("select id,cidname,cid,过虑名称 from 过虑 where cid=" & cid & " order by id desc")
        dgv过虑名称.DataPropertyName = "过虑名称"
        dgv过虑所属网站.DataPropertyName = "cidname"
        dgv过虑id.DataPropertyName = "id"
        dgv过虑cid.DataPropertyName = "cid"
        DataGridView1过虑.DataSource = dt
    End Sub
    Public Sub 读取包含数据(cid As Integer)
        Dim dt As DataTable = dbhelper.读取数据库("select id,cidname,cid,包含名称 from 包含 where cid=" & cid & " order by id desc")
        dgv包含名称.DataPropertyName = "包含名称"
        dgv包含所属网站.DataPropertyName = "cidname"
        dgv包含id.DataPropertyName = "id"
        dgv包含cid.DataPropertyName = "cid"
        DataGridView1包含.DataSource = dt
    End Sub
    Public Sub 添加数据()
        If TB网站名称.Text = "" Then
            MsgBox("网站名称不能为空.")
            TB网站名称.Focus()
            Return
        End If
        If (TB网站地址.Text = "" Or TB网站地址.Text = "http://") Then
            MsgBox("网站地址不能为空.")
            TB网站地址.Focus()
            Return
        End If
        ' A duplicate requires both the name and the address to match. The same name with a
        ' different address is still inserted.
        Dim dt As DataTable = dbhelper.读取数据库("select * from 漫游网站 where 网站名称='" & Replace(TB网站名称.Text, "'", "''") & "' and 网站地址='" & Replace(TB网站地址.Text, "'", "''") & "'")
        If dt.Rows.Count > 0 Then
            MsgBox("你输入的网站已存在.")
            Return
        End If
        If dbhelper.执行数据库("insert into 漫游网站 (网站名称,网站地址) values('" & Replace(TB网站名称.Text, "'", "''") & "','" & Replace(TB网站地址.Text, "'", "''") & "')") Then
            TB网站名称.Text = ""
            TB网站地址.Text = "http://"
            ' This blocks the UI thread for one second before the grid reloads.
            System.Threading.Thread.Sleep(1000)
            读取数据()
        Else
            MsgBox("添加出错.")
            Return
        End If
    End Sub
    Public Sub 修改数据()
        If TB网站名称.Text = "" Then
            MsgBox("网站名称不能为空.")
            TB网站名称.Focus()
            Return
        End If
        If (TB网站地址.Text = "" Or TB网站地址.Text = "http://") Then
            MsgBox("网站地址不能为空.")
            TB网站地址.Focus()
            Return
        End If
        ' Rows with id 修改id are excluded, so saving a site with its own unchanged name and address
        ' is not reported as a duplicate.
        If dbhelper.读取数据库("select id from 漫游网站 where 网站名称=@p0 and 网站地址=@p1 and id<>@p2", TB网站名称.Text, TB网站地址.Text, 修改id).Rows.Count > 0 Then
            MsgBox("你输入的网站已存在.")
            Return
        End If
        ' If the update fails, 修改id and the button caption stay, so the form remains in edit mode
        ' for another try.
        If dbhelper.执行数据库("update 漫游网站 set  网站名称='" & Replace(TB网站名称.Text, "'", "''") & "',网站地址='" & Replace(TB网站地址.Text, "'", "''") & "' where id=" & 修改id) Then
            TB网站名称.Text = ""
            TB网站地址.Text = "http://"
            Button1.Text = "确定添加"
            修改id = 0
            System.Threading.Thread.Sleep(1000)
            读取数据()
        Else
            MsgBox("修改出错.")
            Return
        End If
    End Sub

    Private Sub 添加网站_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Try
            读取数据()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        Try
            ' 修改id chooses the mode. The grid click and edit menu set it, and 读取数据 or a successful
            ' update clears it.
            If 修改id = 0 Then
                添加数据()
            Else
                修改数据()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub TB网站地址_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles TB网站地址.KeyDown
        ' Enter does what Button1 does.
        If e.KeyCode = Keys.Enter Then
            ' The handler ignores sender and e, so passing Nothing runs the same path as a real
            ' click.
            Button1_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub TB网站名称_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles TB网站名称.KeyDown
        If e.KeyCode = Keys.Enter Then
            Button1_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub 删除ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 删除ToolStripMenuItem.Click
        Try
            If MsgBox("是否删除选中网站?将不能恢复.", MsgBoxStyle.YesNo, "删除网站?") = MsgBoxResult.Yes Then
                ' The row is identified by the hidden id column.
                If dbhelper.执行数据库("delete from 漫游网站 where id=" & DGV现在网站.CurrentRow.Cells("id").Value.ToString) Then
                    读取数据()
                Else
                    MsgBox("删除出错.")
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub 修改ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 修改ToolStripMenuItem.Click
        Try
            修改id = DGV现在网站.CurrentRow.Cells("id").Value
            TB网站地址.Text = DGV现在网站.CurrentRow.Cells("网站地址").Value
            TB网站名称.Text = DGV现在网站.CurrentRow.Cells("网站名称").Value
            Button1.Text = "确定修改"
            过虑所属网站 = DGV现在网站.CurrentRow.Cells("网站名称").Value
            过虑所属id = 修改id
            读取过虑数据(过虑所属id)
            读取包含数据(过虑所属id)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub DGV现在网站_CellClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV现在网站.CellClick
        Try
            修改id = DGV现在网站.CurrentRow.Cells("id").Value
            TB网站地址.Text = DGV现在网站.CurrentRow.Cells("网站地址").Value
            TB网站名称.Text = DGV现在网站.CurrentRow.Cells("网站名称").Value
            Button1.Text = "确定修改"
            过虑所属网站 = DGV现在网站.CurrentRow.Cells("网站名称").Value
            过虑所属id = 修改id
            读取过虑数据(过虑所属id)
            读取包含数据(过虑所属id)
            ' Only the text boxes are cleared. 过虑修改id and 包含修改id keep their values across a site
            ' change.
            TB过虑名称.Text = ""
            TB包含.Text = ""
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BT过虑确定_Click(sender As System.Object, e As System.EventArgs) Handles BT过虑确定.Click
        ' A positive 过虑修改id means edit mode. The duplicate check and the reload both use 过虑所属id,
        ' the site chosen when the edit began.
        If 过虑修改id > 0 Then
            If TB过虑名称.Text <> "" Then
                ' Duplicates are checked only within one site, so the same name may exist under
                ' different cid values.
                Dim dt As DataTable = dbhelper.读取数据库("select 过虑名称 from 过虑 where 过虑名称='" & Replace(TB过虑名称.Text, "'", "''") & "' and cid=" & 过虑所属id)
                If dt.Rows.Count > 0 Then
                    MsgBox("你输入的过虑名称以存在.")
                    Return
                End If
                If dbhelper.执行数据库("update 过虑 set 过虑名称='" & Replace(TB过虑名称.Text, "'", "''") & "' where id=" & 过虑修改id) Then
                    System.Threading.Thread.Sleep(1000)
                    读取过虑数据(过虑所属id)
                End If
                ' The text box, edit id and caption are reset whether or not the update succeeded.
                TB过虑名称.Text = ""
                过虑修改id = 0
                BT过虑确定.Text = "确定添加"
            Else
                MsgBox("请输入过虑名称.")
            End If
        Else
            ' Inserting requires both text and a selected site. Before any site is clicked, 过虑所属id
            ' is 0 and the message below is shown.
            If TB过虑名称.Text <> "" And 过虑所属id > 0 Then
                Dim dt As DataTable = dbhelper.读取数据库("select 过虑名称 from 过虑 where 过虑名称='" & Replace(TB过虑名称.Text, "'", "''") & "' and cid=" & 过虑所属id)
                If dt.Rows.Count > 0 Then
                    MsgBox("你输入的过虑名称以存在.")
                    Return
                End If
                ' cid comes from 过虑所属id and cidname from 过虑所属网站. This handler has no Try, so a
                ' database exception escapes to the caller.
                If dbhelper.执行数据库("insert into 过虑(cidname,cid,过虑名称) values('" & Replace(过虑所属网站, "'", "''") & "','" & 过虑所属id & "','" & Replace(TB过虑名称.Text, "'", "''") & "')") Then
                    System.Threading.Thread.Sleep(1000)
                    读取过虑数据(过虑所属id)
                End If
            Else
                MsgBox("请输入过虑名称或先选择所属网站.")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Loads the selected 过虑 row into the text box and switches BT过虑确定 to update mode. Errors such
    ''' as an empty grid are ignored.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem1.Click
        Try
            过虑修改id = DataGridView1过虑.CurrentRow.Cells("dgv过虑id").Value
            TB过虑名称.Text = DataGridView1过虑.CurrentRow.Cells("dgv过虑名称").Value
            BT过虑确定.Text = "确定修改"
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ToolStripMenuItem3_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem3.Click
        ' Guards an empty grid, where CurrentRow is Nothing and reading its cells would throw.
        If DataGridView1过虑.CurrentRow Is Nothing Then Return
        If MsgBox("是否删除该过虑名称,将不能恢复?", MsgBoxStyle.YesNo, "删除过虑名称") = MsgBoxResult.Yes Then
            ' Deletes by the hidden dgv过虑id cell, then reloads only the current site's list.
            If dbhelper.执行数据库("delete from 过虑 where id=" & DataGridView1过虑.CurrentRow.Cells("dgv过虑id").Value) Then
                System.Threading.Thread.Sleep(1000)
                读取过虑数据(过虑所属id)
            End If
        End If
    End Sub

    Private Sub TB过虑名称_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles TB过虑名称.KeyDown
        If e.KeyCode = Keys.Enter Then
            BT过虑确定_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub BT包含_Click(sender As System.Object, e As System.EventArgs) Handles BT包含.Click
        ' Same two-mode flow as BT过虑确定, but against the 包含 table, with 包含修改id as the edit-mode
        ' flag.
        If 包含修改id > 0 Then
            If TB包含.Text <> "" Then
                Dim dt As DataTable = dbhelper.读取数据库("select 包含名称 from 包含 where 包含名称='" & Replace(TB包含.Text, "'", "''") & "' and cid=" & 过虑所属id)
                If dt.Rows.Count > 0 Then
                    MsgBox("你输入的包含名称以存在.")
                    Return
                End If
                If dbhelper.执行数据库("update 包含 set 包含名称='" & Replace(TB包含.Text, "'", "''") & "' where id=" & 包含修改id) Then
                    System.Threading.Thread.Sleep(1000)
                    读取包含数据(过虑所属id)
                End If
                TB包含.Text = ""
                包含修改id = 0
                BT包含.Text = "确定添加"
            Else
                MsgBox("请输入过虑名称.")
            End If
        Else
            ' As with 过虑, an insert needs text and 过虑所属id greater than 0. The duplicate check is
            ' scoped to that cid.
            If TB包含.Text <> "" And 过虑所属id > 0 Then
                Dim dt As DataTable = dbhelper.读取数据库("select 包含名称 from 包含 where 包含名称='" & Replace(TB包含.Text, "'", "''") & "' and cid=" & 过虑所属id)
                If dt.Rows.Count > 0 Then
                    MsgBox("你输入的包含名称以存在.")
                    Return
                End If
                If dbhelper.执行数据库("insert into 包含(cidname,cid,包含名称) values('" & Replace(过虑所属网站, "'", "''") & "','" & 过虑所属id & "','" & Replace(TB包含.Text, "'", "''") & "')") Then
                    System.Threading.Thread.Sleep(1000)
                    读取包含数据(过虑所属id)
                End If
            Else
                MsgBox("请输入包含名称或先选择所属网站.")
            End If
        End If
    End Sub

    Private Sub TB包含_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles TB包含.KeyDown
        If e.KeyCode = Keys.Enter Then
            BT包含_Click(Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Enters 包含 edit mode from the selected row. A missing row or a null cell leaves the mode
    ''' unchanged.
    ''' </summary>
    Private Sub ToolStripMenuItem4_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem4.Click
        Try
            包含修改id = DataGridView1包含.CurrentRow.Cells("dgv包含id").Value
            TB包含.Text = DataGridView1包含.CurrentRow.Cells("dgv包含名称").Value
            BT包含.Text = "确定修改"
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ToolStripMenuItem5_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem5.Click
        ' An empty 包含 grid returns here before the confirmation prompt.
        If DataGridView1包含.CurrentRow Is Nothing Then Return
        If MsgBox("是否删除该包含名称,将不能恢复?", MsgBoxStyle.YesNo, "删除包含名称") = MsgBoxResult.Yes Then
            If dbhelper.执行数据库("delete from 包含 where id=" & DataGridView1包含.CurrentRow.Cells("dgv包含id").Value) Then
                System.Threading.Thread.Sleep(1000)
                读取包含数据(过虑所属id)
            End If
        End If
    End Sub
End Class
