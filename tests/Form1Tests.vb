<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives Form1 as the program does: New Form1, then Show, with controls reached by name.
''' </summary>
Public Class Form1Tests

    Private Shared Sub ClickOn(ByVal control As Control)
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(control, {EventArgs.Empty})
    End Sub

    Private Shared Function Texts(ByVal items As ToolStripItemCollection) As String()
        Return items.Cast(Of ToolStripItem).Select(Function(i) i.Text).ToArray()
    End Function

    <Fact>
    Public Sub StartShowsTitleMenusAndBlankTopBar()
        Using f As New Form1
            f.Show()
            Assert.Equal("真TV高清在线电视 V1.0", f.Text)
            Assert.True(f.TopMost)
            Assert.Equal({"文件(&F)", "显示(&V)", "收藏(&A)", "帮助(&H)", "", "", "", "", "", ""}, Texts(f.MainMenuStrip.Items))
            Dim favourites = CType(f.MainMenuStrip.Items(2), ToolStripMenuItem).DropDownItems
            Assert.Equal(Enumerable.Range(1, 9).Select(Function(n) n & ".[优选广告位,等待您的加入]"), Texts(favourites))
        End Using
    End Sub

    <Fact>
    Public Sub TopMostItemTogglesCaptionAndTopMost()
        Using f As New Form1
            f.Show()
            Dim item = CType(f.MainMenuStrip.Items(1), ToolStripMenuItem).DropDownItems(0)
            item.PerformClick()
            Assert.Equal("置顶　　　关", item.Text)
            Assert.False(f.TopMost)
            item.PerformClick()
            Assert.Equal("置顶　　　开", item.Text)
            Assert.True(f.TopMost)
        End Using
    End Sub

    <Fact>
    Public Sub BarCollapsesAndRestoresSidePanesAcrossResize()
        Using f As New Form1
            f.Show()
            Dim bar = f.Controls("PictureBox2"), player = f.Controls("WebBrowser1")
            Dim side = f.Controls("WebBrowser2"), menu = f.Controls("WebBrowser3")
            ClickOn(bar)
            f.Width += 100
            Assert.Equal(f.Width - 17, player.Width)
            Assert.Equal(f.Width - 15, bar.Left)
            Assert.False(side.Visible Or menu.Visible)
            ClickOn(bar)
            Assert.Equal(f.Width - 187, player.Width)
            Assert.Equal(f.Width - 185, bar.Left)
            Assert.Equal({f.Width - 180, f.Width - 180}, {side.Left, menu.Left})
            Assert.True(side.Visible And menu.Visible)
        End Using
    End Sub
End Class
