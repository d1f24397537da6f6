<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives Form1 as the program does: New Form1, then Show, with controls reached by name. The
''' pages come from the stand-ins that run.sh starts.
''' </summary>
Public Class Form1Tests

    ''' <summary>
    ''' The caption Form1 starts with; once the player's page has loaded, the page title is appended
    ''' in brackets.
    ''' </summary>
    Private Const Title As String = "真TV高清在线电视 V1.0"
    ''' <summary>
    ''' Base address that the default player, side pane and menu pages are expected to load from.
    ''' </summary>
    Private Const Source As String = "http://www.tvsource.example/usbtv/"

    ''' <summary>
    ''' PictureBox has no PerformClick, so the protected OnClick is invoked through reflection; this
    ''' raises Click just as a user's click would.
    ''' </summary>
    Private Shared Sub ClickOn(ByVal control As Control)
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(control, {EventArgs.Empty})
    End Sub

    Private Shared Function Texts(ByVal items As ToolStripItemCollection) As String()
        Return items.Cast(Of ToolStripItem).Select(Function(i) i.Text).ToArray()
    End Function

    ''' <summary>
    ''' Panes are found by control name, so 1 is the player, 2 the side channel list and 3 the menu
    ''' page.
    ''' </summary>
    Private Shared Function Pane(ByVal f As Form1, ByVal number As Integer) As WebBrowser
        Return CType(f.Controls("WebBrowser" & number), WebBrowser)
    End Function

    ''' <summary>
    ''' Pumps the window's messages, which carry the page loads, until done holds or the time is up.
    ''' </summary>
    Private Shared Function WaitFor(ByVal done As Func(Of Boolean), Optional ByVal seconds As Double = 10) As Boolean
        ' Page loads arrive as posted messages, so nothing loads unless DoEvents pumps them.
        ' Returning False on timeout lets a test assert that something never happens within the
        ' limit.
        Dim limit = Now.AddSeconds(seconds)
        Do Until done()
            If Now > limit Then Return False
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
        Return True
    End Function

    ''' <summary>
    ''' Starts the window and waits for the player's title, the side pane's address and the menus.
    ''' </summary>
    Private Shared Function Loaded() As Form1
        Dim f As New Form1
        f.Show()
        ' Each part of the condition marks a different load: "]" shows that the player's title has
        ' been appended, TextBox1 gets the side pane's address, and top-bar item 4 gets a caption
        ' from the menu page.
        Assert.True(WaitFor(Function() f.Text.EndsWith("]") AndAlso f.Controls("TextBox1").Text <> "" AndAlso f.MainMenuStrip.Items(4).Text <> ""))
        Return f
    End Function

    ''' <summary>
    ''' Writes a page with the given body into the temporary folder and returns its file:// address.
    ''' </summary>
    Private Shared Function PageFile(ByVal name As String, ByVal body As String) As String
        ' Fixed names in the temp folder are overwritten on each run; the body is wrapped so the
        ' page's body pattern finds it.
        Dim path = IO.Path.Combine(IO.Path.GetTempPath(), name)
        IO.File.WriteAllText(path, "<html><body>" & body & "</body></html>")
        Return New Uri(path).AbsoluteUri
    End Function

    Private Shared Function Favourites(ByVal f As Form1) As ToolStripItemCollection
        ' Menu 2 is "收藏(&A)"; its nine drop-down items are the favourites.
        Return CType(f.MainMenuStrip.Items(2), ToolStripMenuItem).DropDownItems
    End Function

    <Fact>
    Public Sub StartShowsTitleMenusAndBlankTopBar()
        Using f As New Form1
            ' No messages are pumped after Show, so no page has loaded yet: menu items 4 to 9 are
            ' still blank and the favourites show placeholders.
            f.Show()
            Assert.Equal(Title, f.Text)
            Assert.True(f.TopMost)
            Assert.Equal({"文件(&F)", "显示(&V)", "收藏(&A)", "帮助(&H)", "", "", "", "", "", ""}, Texts(f.MainMenuStrip.Items))
            Assert.Equal(Enumerable.Range(1, 9).Select(Function(n) n & ".[优选广告位,等待您的加入]"), Texts(Favourites(f)))
        End Using
    End Sub

    <Fact>
    Public Sub TopMostItemTogglesCaptionAndTopMost()
        Using f As New Form1
            f.Show()
            ' Menu 1 is "显示(&V)"; its first item toggles TopMost, and its caption uses full-width
            ' spaces.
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
            ' Collapsing and then widening by 100 checks that the layout follows a resize while
            ' collapsed. For example, at width 900 the player is 883 wide and the bar sits at 885.
            ClickOn(bar)
            f.Width += 100
            Assert.Equal(f.Width - 17, player.Width)
            Assert.Equal(f.Width - 15, bar.Left)
            Assert.False(side.Visible Or menu.Visible)
            ClickOn(bar)
            ' Expanded, the side panes take 170 more pixels: at width 900 the player is 713, the
            ' bar sits at 715 and both panes sit at 720.
            Assert.Equal(f.Width - 187, player.Width)
            Assert.Equal(f.Width - 185, bar.Left)
            Assert.Equal({f.Width - 180, f.Width - 180}, {side.Left, menu.Left})
            Assert.True(side.Visible And menu.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub StartOpensDefaultChannelListAndMenuPages()
        Using f = Loaded()
            Assert.Equal(Source & "cctv6.htm", Pane(f, 1).Url.AbsoluteUri)
            Assert.Equal(Source & "kj.html", Pane(f, 2).Url.AbsoluteUri)
            Assert.Equal(Source & "zhentv01.asp", Pane(f, 3).Url.AbsoluteUri)
        End Using
    End Sub

    <Fact>
    Public Sub ZhentvIniIsPlayedFirstOnlyWhenLongerThanThreeCharacters()
        Try
            ' The line ends in CRLF, yet the player must land on the bare address. The file is
            ' written to the working directory.
            IO.File.WriteAllText("zhentv.ini", Source & "cctv13.htm" & vbCrLf)
            Using f = Loaded()
                Assert.Equal(Source & "cctv13.htm", Pane(f, 1).Url.AbsoluteUri)
            End Using
            ' Three characters are too short, so the default channel is played instead.
            IO.File.WriteAllText("zhentv.ini", "abc")
            Using f = Loaded()
                Assert.Equal(Source & "cctv6.htm", Pane(f, 1).Url.AbsoluteUri)
            End Using
        Finally
            IO.File.Delete("zhentv.ini")
        End Try
    End Sub

    <Fact>
    Public Sub TitleShowsThePlayersPageTitle()
        Using f = Loaded()
            Assert.Equal(Title & " [CCTV-6 电影]", f.Text)
        End Using
    End Sub

    <Fact>
    Public Sub SidePaneAddressGoesToTextBoxAndListWithoutCctvIsReplaced()
        Using f = Loaded()
            Dim address = f.Controls("TextBox1")
            Assert.Equal(Source & "kj.html", address.Text)
            ' This body contains no "CCTV", so the text box is expected to switch to the fallback
            ' list address.
            Pane(f, 2).Navigate(PageFile("nolist.html", "暂无节目"))
            Assert.True(WaitFor(Function() address.Text = "http://www.tvhome.example/kj.html"))
        End Using
    End Sub

    <Fact>
    Public Sub ChannelChoicePlaysOnlyAbsoluteHttpAddresses()
        Using f = Loaded()
            ' An ftp address and a relative one are both passed in the side pane's query. The
            ' one-second wait must time out, showing that the player stayed on CCTV-6.
            For Each ignored In {"ftp://www.tvsource.example/usbtv/cctv5.htm", "cctv5.htm"}
                Pane(f, 2).Navigate(Source & "kj.html?" & ignored)
                Assert.False(WaitFor(Function() Pane(f, 1).Url.AbsoluteUri <> Source & "cctv6.htm", 1))
            Next
            Pane(f, 2).Navigate(Source & "kj.html?" & Source & "cctv5.htm")
            Assert.True(WaitFor(Function() f.Text = Title & " [CCTV-5 体育]"))
        End Using
    End Sub

    <Fact>
    Public Sub MenuPageFillsTopBarAndFavourites()
        Using f = Loaded()
            ' Skip(4) passes the four fixed menus and leaves the six channel captions.
            Assert.Equal({"1.CCTV-1", "2.CCTV-2", "3.CCTV-5", "4.CCTV-6", "5.CCTV-13", "6.湖南"}, Texts(f.MainMenuStrip.Items).Skip(4))
            Assert.Equal({"1.CCTV-1 综合", "2.CCTV-2 财经", "3.CCTV-5 体育", "4.CCTV-6 电影", "5.CCTV-13 新闻", "6.湖南卫视", "7.频道列表", "8.官方网站", "9.帮助"}, Texts(Favourites(f)))
        End Using
    End Sub

    <Fact>
    Public Sub MenuPageBlankPairsAndMissingMarkersKeepCaptions()
        Using f = Loaded()
            Dim before = Texts(f.MainMenuStrip.Items)
            ' There is only one "$$$" and no "&&&" pair here, so the menu captions must stay
            ' unchanged; the file scheme shows that the load has finished.
            Pane(f, 3).Navigate(PageFile("nomarkers.html", "CCTV-1*http://a*$$$"))
            Assert.True(WaitFor(Function() Pane(f, 3).Url.Scheme = "file"))
            Assert.Equal(before, Texts(f.MainMenuStrip.Items))
            Dim pairs = "*A*http://a* *http://b*C* *D*http://d*E*http://e*F*http://f*"
            Pane(f, 3).Navigate(PageFile("blanks.html", "$$$" & pairs & "$$$ &&&" & pairs & "G*http://g*H*http://h*I*http://i*&&&"))
            Assert.True(WaitFor(Function() f.MainMenuStrip.Items(4).Text = "1.A"))
            Assert.Equal({"1.A", "2.CCTV-2", "3.CCTV-5", "4.D", "5.E", "6.F"}, Texts(f.MainMenuStrip.Items).Skip(4))
            Assert.Equal({"1.A", "2.CCTV-2 财经", "3.CCTV-5 体育", "4.D", "5.E", "6.F", "7.G", "8.H", "9.I"}, Texts(Favourites(f)))
            ' One pair each, with text before and after the markers: the rest keep their captions
            ' and do nothing when clicked.
            Pane(f, 3).Navigate(PageFile("short.html", "真TV 节目菜单 $$$*J*http://j*$$$ &&&*K*http://k*&&& 完"))
            Assert.True(WaitFor(Function() Favourites(f)(0).Text = "1.K"))
            Assert.Equal({"1.J", "2.CCTV-2", "3.CCTV-5", "4.D", "5.E", "6.F"}, Texts(f.MainMenuStrip.Items).Skip(4))
            Favourites(f)(8).PerformClick()
            Assert.Equal(Source & "cctv6.htm", Pane(f, 1).Url.AbsoluteUri)
        End Using
    End Sub

    <Fact>
    Public Sub MenuItemsOpenTheirLinksInThePlayerOnceTheMenuPageHasLoaded()
        ' Clicking channel and favourite items before any menu page has loaded must not throw;
        ' leaving the Using block without an exception is the pass.
        Using early As New Form1
            early.Show()
            early.MainMenuStrip.Items(4).PerformClick()
            Favourites(early)(0).PerformClick()
        End Using
        Using f = Loaded()
            ' Item 5 is the second channel in the top bar, which the menu page sets to CCTV-2.
            f.MainMenuStrip.Items(5).PerformClick()
            Assert.True(WaitFor(Function() f.Text = Title & " [CCTV-2 财经]"))
            ' Favourite 9, "9.帮助", links to the help page.
            Favourites(f)(8).PerformClick()
            Assert.True(WaitFor(Function() Pane(f, 1).Url.AbsoluteUri = "http://www.tvhome.example/help"))
        End Using
    End Sub

    <Fact>
    Public Sub HelpMenuOpensOfficialSiteAndHelp()
        Using f = Loaded()
            ' Menu 3 is "帮助(&H)": its first item opens the official site and its second opens
            ' help.
            Dim help = CType(f.MainMenuStrip.Items(3), ToolStripMenuItem).DropDownItems
            help(0).PerformClick()
            Assert.True(WaitFor(Function() Pane(f, 1).Url.AbsoluteUri = "http://www.tvhome.example/"))
            help(1).PerformClick()
            Assert.True(WaitFor(Function() Pane(f, 1).Url.AbsoluteUri = "http://www.tvhome.example/help"))
        End Using
    End Sub
End Class
