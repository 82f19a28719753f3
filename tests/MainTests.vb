' Drives the real Main through its menus and buttons, with every dialog answered by Dialogs.
Public Class MainTests
    Implements IDisposable
    Private Const Sample As String = "[ROOT]" & vbCrLf & "<STRING>TITLE:Hero" & vbCrLf &
        "[STATS]" & vbCrLf & "<FLOAT>SPEED:1:5" & vbCrLf & "<INTEGER>HP:100" & vbCrLf & "[/STATS]" & vbCrLf &
        "<BOOL>LAST:true" & vbCrLf & "[/ROOT]" & vbCrLf
    ''' <summary>
    ''' A fresh folder per test instance, so tests never read one another's files; Dispose deletes
    ''' it.
    ''' </summary>
    Private ReadOnly dir As String = Path.Combine(Path.GetTempPath(), "editor-tests-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly f As New Main

    Sub New()
        Directory.CreateDirectory(dir)
        ' Encoding.Unicode writes little-endian UTF-16 with a byte order mark, so loading must
        ' read UTF-16 text.
        File.WriteAllText(Path.Combine(dir, "in.txt"), Sample, System.Text.Encoding.Unicode)
        f.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        f.Dispose()
        ' Recursive, so every saved or copied file in the folder goes with it.
        Directory.Delete(dir, True)
    End Sub

    ' Clicks a menu item or button while Dialogs answers what it opens; returns what was seen.
    Private Function Click(item As Object, ParamArray answers As String()) As List(Of String)
        ' The Dialogs timer starts before the click, and PerformClick only returns once every
        ' modal dialog it opened has been answered or closed.
        Using d As New Dialogs(answers)
            ' Late bound, so one helper clicks both menu items and buttons.
            item.PerformClick()
            ' Disposing Dialogs only stops its timer, so the returned list stays readable.
            Return d.Seen
        End Using
    End Function

    Private Sub OpenTxt(name As String)
        ' Types the path into the file dialog's name box, then clicks Open.
        Click(f.打开TXT文件TToolStripMenuItem, "Open|" & Path.Combine(dir, name))
    End Sub

    ' Each row as TYPE>NAME:VALUE@GROUP, in list order.
    Private Function Rows() As String()
        ' Subitem 1 is the name and 2 the value; a row outside any group gives an empty group
        ' part.
        Return f.content.Items.Cast(Of ListViewItem).Select(Function(i) String.Format("{0}>{1}:{2}@{3}", i.Text,
            i.SubItems(1).Text, i.SubItems(2).Text, If(i.Group Is Nothing, "", i.Group.Name))).ToArray()
    End Function

    ''' <summary>
    ''' ROOT yields no row, and the value "1:5" keeps its second colon, so a row is split only at
    ''' the first colon after "&gt;".
    ''' </summary>
    Private Shared ReadOnly Loaded As String() = {"STRING>TITLE:Hero@", "FLOAT>SPEED:1:5@STATS", "INTEGER>HP:100@STATS", "BOOL>LAST:true@"}
    ' A save writes the ungrouped rows first, then each group.
    Private Shared ReadOnly Saved As String() = {Loaded(0), Loaded(3), Loaded(1), Loaded(2)}

    <Fact>
    Public Sub OpenTxt_RootIsHiddenTagsGroupRowsAndClosingTagEndsGroup()
        OpenTxt("in.txt")
        Assert.Equal("ROOT", f.RootGroup)
        Assert.Equal({"STATS"}, f.content.Groups.Cast(Of ListViewGroup).Select(Function(g) g.Name).ToArray())
        Assert.Equal(Loaded, Rows())
    End Sub

    <Fact>
    Public Sub SelectRow_FillsTheThreeBoxes()
        OpenTxt("in.txt")
        f.content.Items(1).Selected = True
        Assert.Equal({"FLOAT", "SPEED", "1:5"}, {f.dataType.Text, f.dataName.Text, f.dataContent.Text})
    End Sub

    <Fact>
    Public Sub Apply_WritesBoxesIntoSelectedRow_AndNothingWithoutSelection()
        OpenTxt("in.txt")
        f.dataType.Text = "INT"
        ' With nothing selected, the edited type box changes no row.
        Click(f.Button1)
        Assert.Equal(Loaded, Rows())
        ' Selecting fills the boxes again, replacing "INT" with "INTEGER", so only the value 250
        ' differs afterwards.
        f.content.Items(2).Selected = True
        f.dataContent.Text = "250"
        Click(f.Button1)
        Assert.Equal("INTEGER>HP:250@STATS", Rows()(2))
    End Sub

    <Fact>
    Public Sub AddData_SameGroupNewGroupEmptyNameAndNoSelection()
        OpenTxt("in.txt")
        ' With no selection, no dialog opens and no row is added.
        Assert.Empty(Click(f.Button2))
        Assert.Equal(4, f.content.Items.Count)
        f.content.Items(1).Selected = True
        f.dataName.Text = "MANA"
        ' "No" keeps the selected row's group, and the new row copies its type and value, landing
        ' at index 2.
        Click(f.Button2, "No")
        Assert.Equal("FLOAT>MANA:1:5@STATS", Rows()(2))
        ' An empty group name adds nothing, so the count stays at the 5 reached by the previous
        ' click.
        Click(f.Button2, "Yes", "OK|")
        Assert.Equal(5, f.content.Items.Count)
        Click(f.Button2, "Yes", "OK|SHOP")
        Assert.Equal("FLOAT>MANA:1:5@SHOP", Rows()(2))
        Assert.Equal({"STATS", "SHOP"}, f.content.Groups.Cast(Of ListViewGroup).Select(Function(g) g.Name).ToArray())
    End Sub

    <Fact>
    Public Sub SaveTxt_WritesUtf16BigEndianThatLoadsBack()
        OpenTxt("in.txt")
        ' seen(0) is the save dialog and seen(1) the message box that reports the result.
        Dim seen = Click(f.保存SToolStripMenuItem, "Save|" & Path.Combine(dir, "out.txt"), "OK")
        Assert.StartsWith("提示", seen(1))
        Dim bytes As Byte() = File.ReadAllBytes(Path.Combine(dir, "out.txt"))
        ' FE FF is the big-endian byte order mark, then 0 and "[" are the first character of
        ' "[ROOT]".
        Assert.Equal({&HFE, &HFF, 0, AscW("["c)}, bytes.Take(4).Select(Function(b) CInt(b)).ToArray())
        OpenTxt("out.txt")
        Assert.Equal("ROOT", f.RootGroup)
        Assert.Equal(Saved, Rows())
    End Sub

    <Fact>
    Public Sub About_ShowsTheAboutText()
        Dim seen = Click(f.关于AToolStripMenuItem, "OK")
        ' Single also checks that exactly one dialog opened.
        Assert.Contains("v1.0.2", seen.Single())
    End Sub

    ' Saves as DAT from a folder where the bundled tools have not been written yet.
    Private Function SaveDat() As List(Of String)
        ' Deleted from the program's folder, so the save has to write these files before
        ' converting.
        For Each name As String In {"hash.bin", "dat2txt.exe", "txt2dat.exe", "transtool.exe"}
            File.Delete(Path.Combine(Application.StartupPath, name))
        Next
        OpenTxt("in.txt")
        Return Click(f.保存为DAT文件DToolStripMenuItem, "Save|" & Path.Combine(dir, "out.dat"), "OK")
    End Function

    <Fact>
    Public Sub SaveDat_WritesTheBundledToolsFirst()
        Dim seen = SaveDat()
        Assert.StartsWith("提示", seen(1))
        Dim saved As Byte() = File.ReadAllBytes(Path.Combine(dir, "out.dat"))
        ' A converter that writes nothing (dat2txt refuses the text) fails a save over that file.
        File.Copy(Path.Combine(Application.StartupPath, "dat2txt.exe"), Path.Combine(Application.StartupPath, "txt2dat.exe"), True)
        seen = Click(f.保存为DAT文件DToolStripMenuItem, "Save|" & Path.Combine(dir, "out.dat"), "OK", "OK")
        File.Delete(Path.Combine(Application.StartupPath, "hash.bin"))
        ' The last dialog is the failure message, and out.dat keeps its bytes from the first save.
        Assert.StartsWith("失败", seen.Last())
        Assert.Equal(saved, File.ReadAllBytes(Path.Combine(dir, "out.dat")))
    End Sub

    <Fact>
    Public Sub OpenDat_GivesBackWhatWasSaved()
        SaveDat()
        ' Cleared, so any rows shown afterwards can only come from the opened DAT file.
        f.content.Items.Clear()
        Click(f.编辑DAT文件EToolStripMenuItem, "Open|" & Path.Combine(dir, "out.dat"))
        Assert.Equal("ROOT", f.RootGroup)
        Assert.Equal(Saved, Rows())
    End Sub

    <Fact>
    Public Sub OpenDat_OfANonDatFileFailsAndKeepsTheList()
        OpenTxt("in.txt")
        ' A UTF-16 text file under a .dat name, which the converter cannot read.
        File.Copy(Path.Combine(dir, "in.txt"), Path.Combine(dir, "bad.dat"))
        Dim seen = Click(f.编辑DAT文件EToolStripMenuItem, "Open|" & Path.Combine(dir, "bad.dat"), "OK")
        Assert.StartsWith("失败", seen(1))
        Assert.Equal(Loaded, Rows())
    End Sub

    <Fact>
    Public Sub Close_ClosesTheMainWindow()
        Click(f.关闭CToolStripMenuItem)
        ' Closing a shown, non-modal form disposes it.
        Assert.True(f.IsDisposed)
    End Sub
End Class
