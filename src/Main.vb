' Provides a form for viewing and editing bracket-tagged text files as a grouped list, and for
' reading or writing .dat files by round-tripping through bundled converter programs. loadText
' fills the content list from a text file, and getBuffer rebuilds text from that list, so every
' save path writes whatever the list currently holds. The DAT paths share the startup folder:
' writeTools unpacks the converters there, and tmp.txt and tmp.dat are exchanged with them. The
' edit boxes are filled from the selected row and are written back by Button1 or copied into a new
' row by Button2.
Imports System, System.IO
Imports System.Text.RegularExpressions

Public Class Main
    '语言文件数据根节点
    Public RootGroup As String = ""

    Private Sub 打开TXT文件TToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 打开TXT文件TToolStripMenuItem.Click
        Dim dlg As OpenFileDialog = New OpenFileDialog
        dlg.Filter = "*.txt|*.txt"
        If dlg.ShowDialog = Windows.Forms.DialogResult.OK Then
            loadText(dlg.FileName)
        End If
    End Sub
    ''' <summary>
    ''' Only the first "[name]" sets RootGroup and becomes no list group; each later one starts a
    ''' new group until a "[/...]" line. Rows that come after a closing tag, or before any group,
    ''' stay ungrouped.
    ''' </summary>
    Private Sub loadText(ByVal file As String)
        content.Items.Clear()
        content.Groups.Clear()
        RootGroup = ""
        Dim txt As String = My.Computer.FileSystem.ReadAllText(file)
        Dim lines As String() = txt.Split(vbCrLf)
        Dim currentGroup As ListViewGroup = Nothing
        For Each line As String In lines
            line = line.Replace(vbLf, "").Replace(vbCr, "").Replace(vbNullChar, "")
            If line.Length > 0 Then
                If line.Substring(0, 1) = "[" Then  '标识符
                    If line.Substring(1, 1) <> "/" Then
                        ' Takes the text between the brackets, so "[Menu]" gives "Menu".
                        Dim item As String = line.Substring(1, line.Length - 2)
                        If RootGroup = "" Then
                            RootGroup = item
                        Else
                            currentGroup = New ListViewGroup(item, item)
                            content.Groups.Add(currentGroup)
                        End If
                    Else
                        currentGroup = Nothing  '标识符结束请空当前标识符
                    End If
                ElseIf line.Substring(0, 1) = "<" Then
                    ' The row's three columns (type, name, value) come from TdataType's parse of
                    ' the whole "<...>" line.
                    Dim data As TdataType = New TdataType(line)
                    Dim list As ListViewItem = New ListViewItem(New String() {data.DataType, data.DataName, data.DataValue})
                    content.Items.Add(list)
                    If currentGroup IsNot Nothing Then
                        list.Group = currentGroup
                    End If
                End If
            End If
        Next
    End Sub

    Private Sub content_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles content.SelectedIndexChanged
        ' This event also fires when the selection is cleared, so there is then no row to show.
        If content.SelectedIndices.Count = 0 Then
            Exit Sub
        End If
        Dim item As ListViewItem = content.SelectedItems(0)
        If item Is Nothing Then
            Exit Sub
        End If
        dataType.Text = item.Text
        dataName.Text = item.SubItems.Item(1).Text
        dataContent.Text = item.SubItems.Item(2).Text
    End Sub

    ''' <summary>
    ''' Writes the three edit boxes back to the first selected row only.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If content.SelectedIndices.Count = 0 Then
            Exit Sub
        End If
        Dim item As ListViewItem = content.SelectedItems(0)
        item.Text = dataType.Text
        item.SubItems.Item(1).Text = dataName.Text
        item.SubItems.Item(2).Text = dataContent.Text
    End Sub
    ''' <summary>
    ''' Ungrouped rows are written first, right after the root tag, and then each group in order. A
    ''' row that sat between two groups in the loaded file therefore moves to the top when saved.
    ''' Each row is written as "&lt;type&gt;name:value".
    ''' </summary>
    Private Function getBuffer() As String
        Dim buffer As String = ""
        buffer = String.Format("[{0}]", RootGroup) & vbCrLf
        For Each item As ListViewItem In content.Items
            If item.Group Is Nothing Then
                buffer &= String.Format("<{0}>{1}:{2}", item.Text, item.SubItems.Item(1).Text, item.SubItems.Item(2).Text) & vbCrLf
            End If
        Next
        For Each group As ListViewGroup In content.Groups
            buffer &= String.Format("[{0}]", group.Name) & vbCrLf
            For Each item As ListViewItem In group.Items
                buffer &= String.Format("<{0}>{1}:{2}", item.Text, item.SubItems.Item(1).Text, item.SubItems.Item(2).Text) & vbCrLf
            Next
            buffer &= String.Format("[/{0}]", group.Name) & vbCrLf
        Next
        buffer = buffer & String.Format("[/{0}]", RootGroup)
        Return buffer
    End Function

    Private Sub 保存SToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 保存SToolStripMenuItem.Click
        Dim dlg As SaveFileDialog = New SaveFileDialog
        dlg.Filter = "*.txt|*.txt"
        If dlg.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' Passing False replaces any existing file; the text is written as big-endian UTF-16.
            My.Computer.FileSystem.WriteAllText(dlg.FileName, getBuffer, False, System.Text.Encoding.BigEndianUnicode)
            MsgBox("文件保存完毕.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "提示")
        End If
    End Sub

    Private Sub 编辑DAT文件EToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles 编辑DAT文件EToolStripMenuItem.Click
        Dim dlg As OpenFileDialog = New OpenFileDialog
        dlg.Filter = "*.dat|*.dat"
        If dlg.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' Converters and temporary files live next to the executable, so that folder must be
            ' writable.
            Dim dpath As String = Application.StartupPath & "\"
            writeTools(dpath)
            If My.Computer.FileSystem.FileExists(dpath & "tmp.txt") Then
                ' Removing any earlier tmp.txt means the existence check after the converter runs
                ' reflects only this run.
                Kill(dpath & "tmp.txt")
            End If
            ' Each path is quoted so that folders or files with spaces reach the converter as
            ' single arguments.
            Dim dorcmd As String = """" & dpath & "dat2txt.exe"" """ & dlg.FileName & """ """ & dpath & "tmp.txt"""
            ' Waiting (True) blocks until the converter exits, so tmp.txt is complete before it is
            ' loaded.
            Shell(dorcmd, AppWinStyle.Hide, True)
            If My.Computer.FileSystem.FileExists(dpath & "tmp.txt") Then
                loadText(dpath & "tmp.txt")
            Else
                MsgBox("无法打开文件.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "失败")
            End If
        End If
    End Sub

    Private Sub writeTools(ByVal dpath As String)
        ' Only hash.bin is checked, so if it already exists none of the four files is rewritten,
        ' even when the other three are missing.
        If Not My.Computer.FileSystem.FileExists(dpath & "hash.bin") Then
            My.Computer.FileSystem.WriteAllBytes(dpath & "hash.bin", My.Resources.hash, False)
            My.Computer.FileSystem.WriteAllBytes(dpath & "dat2txt.exe", My.Resources.dat2txt, False)
            My.Computer.FileSystem.WriteAllBytes(dpath & "txt2dat.exe", My.Resources.txt2dat, False)
            My.Computer.FileSystem.WriteAllBytes(dpath & "transtool.exe", My.Resources.transtool, False)
        End If
    End Sub

    Private Sub 保存为DAT文件DToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 保存为DAT文件DToolStripMenuItem.Click
        Dim dlg As SaveFileDialog = New SaveFileDialog
        dlg.Filter = "*.dat|*.dat"
        Dim dpath As String = Application.StartupPath & "\"
        If dlg.ShowDialog = Windows.Forms.DialogResult.OK Then
            writeTools(dpath)
            My.Computer.FileSystem.WriteAllText(dpath & "tmp.txt", getBuffer, False, System.Text.Encoding.BigEndianUnicode)
            ' The converter writes a fresh tmp.dat, so the check below reflects only this run and a
            ' failed run leaves the chosen file as it was.
            If My.Computer.FileSystem.FileExists(dpath & "tmp.dat") Then
                Kill(dpath & "tmp.dat")
            End If
            ' Reverse of the load path: tmp.txt, just written from getBuffer, is converted to
            ' tmp.dat. The copy to the chosen file happens only after the program exits.
            Dim dorcmd As String = """" & dpath & "txt2dat.exe"" """ & dpath & "tmp.txt"" """ & dpath & "tmp.dat"""
            Shell(dorcmd, AppWinStyle.Hide, True)
            If My.Computer.FileSystem.FileExists(dpath & "tmp.dat") Then
                My.Computer.FileSystem.CopyFile(dpath & "tmp.dat", dlg.FileName, True)
                MsgBox("文件保存完毕.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "提示")
            Else
                MsgBox("文件保存失败.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "失败")
            End If
        End If
    End Sub

    Private Sub 关闭CToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 关闭CToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub 关于AToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles 关于AToolStripMenuItem.Click
        MsgBox(My.Resources.About)
    End Sub

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        If content.SelectedIndices.Count = 0 Then
            Exit Sub
        End If
        ' Without a new group, the new row joins the selected row's group, or stays ungrouped if
        ' that row has none.
        Dim Gp As ListViewGroup = content.SelectedItems(0).Group
        If MessageBox.Show("是否建立新节点？（如添加新商品等操作，请选[是]）", "提示", MessageBoxButtons.YesNo) = DialogResult.Yes Then
            Dim gname As String = InputBox("请输入节点名称：", "提示")
            ' Choosing Yes and then entering an empty name adds nothing at all.
            If gname = "" Then
                Exit Sub
            End If
            Gp = New ListViewGroup(gname, gname)
            content.Groups.Add(Gp)
        End If
        Dim idx As Integer = content.SelectedIndices(0)
        Dim li As ListViewItem = New ListViewItem(New String() {dataType.Text, dataName.Text, dataContent.Text})
        li.Group = Gp
        ' The new row is placed right after the selected row and takes its values from the edit
        ' boxes.
        content.Items.Insert(idx + 1, li)
    End Sub
End Class
