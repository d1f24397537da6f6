''' <summary>
''' Shows pages in a main browser, WebBrowser1, next to a side panel of two more browsers whose
''' loaded pages feed it. The page in WebBrowser2 puts its address into TextBox1. If that address
''' holds a "?", any absolute http or https address after it is opened in WebBrowser1. The page in
''' WebBrowser3 carries "*"-separated label and address pairs that relabel two menus, and those
''' items' click handlers later send WebBrowser1 to the stored address. The field ck, shared by the
''' PictureBox2 click and the resize handler, decides whether the side panel is laid out or hidden.
''' </summary>
Public Class Form1
    ''' <summary>
    ''' Holds 0 while the side panel with WebBrowser2 and WebBrowser3 is shown and 1 while it is
    ''' hidden. PictureBox2_Click flips it, and Form1_SizeChanged reads it to redo the layout.
    ''' </summary>
    Dim ck As Integer '比例展开操作
    Dim w As String '蓝图地址
    Dim strHtml As String '蓝图文本
    Dim zW As String
    Dim Web2(300) As String
    Dim W3 As String '视图文本
    ''' <summary>
    ''' Filled from the "&amp;&amp;&amp;" block of WebBrowser3's page: each even slot holds an item
    ''' label and the next odd slot the address to open, for up to nine pairs in slots 0 to 17.
    ''' </summary>
    Dim W3w(20) As String
    Dim W3s As String
    Dim W4 As String '视图文本
    ''' <summary>
    ''' Filled the same way from the "$$$" block, with up to six label and address pairs in slots 0
    ''' to 11.
    ''' </summary>
    Dim W4w(20) As String
    Dim W4s As String
    Dim Fr As String '开机快播频道

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The file, looked up relative to the working directory, holds a start address. Text of
        ' three characters or fewer counts as none, and the default page opens instead.
        If System.IO.File.Exists("zhentv.ini") Then
            Fr = System.IO.File.ReadAllText("zhentv.ini")
            If Len(Fr) > 3 Then
                WebBrowser1.Navigate(Fr)
            Else
                WebBrowser1.Navigate("http://www.tvsource.example/usbtv/cctv6.htm")
            End If
        Else
            WebBrowser1.Navigate("http://www.tvsource.example/usbtv/cctv6.htm")
        End If

        WebBrowser2.Navigate("http://www.tvsource.example/usbtv/kj.html")
        WebBrowser3.Navigate("http://www.tvsource.example/usbtv/zhentv01.asp")
        Me.TopMost = True
        ' These six items stay blank until WebBrowser3's page supplies label and address pairs for
        ' them, so an unsupplied item shows no text.
        ToolStripMenuItem1.Text = ""
        ToolStripMenuItem8.Text = ""
        ToolStripMenuItem9.Text = ""
        ToolStripMenuItem10.Text = ""
        ToolStripMenuItem11.Text = ""
        ToolStripMenuItem12.Text = ""


    End Sub

    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        ' Flips ck between 0 and 1. The layout below is the same as in Form1_SizeChanged, so the
        ' two must be changed together.
        If ck = 0 Then
            ck = 1
        Else
            ck = 0
        End If

        If ck = 0 Then
            ' Example: with the form 1000 wide, WebBrowser1 gets 813, both side browsers start at
            ' 820, and PictureBox2 sits at 815, between them.
            WebBrowser1.Width = Me.Width - 187
            WebBrowser2.Height = Me.Height - 106
            WebBrowser2.Left = Me.Width - 180
            WebBrowser3.Left = Me.Width - 180
            PictureBox2.Left = Me.Width - 185
            ' Me.Height / 2 is a Double, so the result is rounded when stored in the Integer Top.
            ' A height of 601 gives 270.5, which is stored as 270.
            PictureBox2.Top = Me.Height / 2 - 30
            WebBrowser3.Visible = True
            WebBrowser2.Visible = True
        Else
            ' With the panel hidden, WebBrowser1 takes all but 17 of the form width, and
            ' PictureBox2 moves to the right edge so it can still be clicked to bring the panel
            ' back.
            WebBrowser1.Width = Me.Width - 17
            PictureBox2.Left = Me.Width - 15
            PictureBox2.Top = Me.Height / 2 - 30
            WebBrowser2.Visible = False
            WebBrowser3.Visible = False
        End If
    End Sub

    Private Sub WebBrowser2_DocumentCompleted(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles WebBrowser2.DocumentCompleted

        ' The body text is used only for the "CCTV" test below.
        strHtml = WebBrowser2.Document.Body.InnerText
        w = WebBrowser2.Url.AbsoluteUri
        ' Setting TextBox1 here raises TextBox1_TextChanged_1, which may send WebBrowser1 to an
        ' address found after a "?" in this URL.
        TextBox1.Text = w
        ' The fallback page is used when the loaded text has no "CCTV", unless it is the fallback.
        If InStr(strHtml, "CCTV") = 0 And w <> "http://www.tvhome.example/kj.html" Then
            WebBrowser2.Navigate("http://www.tvhome.example/kj.html")
        End If

    End Sub

    Private Sub WebBrowser1_DocumentCompleted(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles WebBrowser1.DocumentCompleted
        ' Runs on each completed load in WebBrowser1, so the caption follows the title of the page
        ' now shown.
        Me.Text = "真TV高清在线电视 V1.0 [" & WebBrowser1.Document.Title & "]"
    End Sub

    Private Sub Form1_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        ' Resizing keeps the current ck state. The numbers match PictureBox2_Click, so the panel
        ' lands in the same place after either event.
        If ck = 0 Then
            WebBrowser1.Width = Me.Width - 187
            WebBrowser2.Height = Me.Height - 106
            WebBrowser2.Left = Me.Width - 180
            WebBrowser3.Left = Me.Width - 180
            PictureBox2.Left = Me.Width - 185
            PictureBox2.Top = Me.Height / 2 - 30
            WebBrowser3.Visible = True
            WebBrowser2.Visible = True
        Else
            WebBrowser1.Width = Me.Width - 17
            PictureBox2.Left = Me.Width - 15
            PictureBox2.Top = Me.Height / 2 - 30
            WebBrowser2.Visible = False
            WebBrowser3.Visible = False
        End If
    End Sub

    Private Sub 置顶关ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 置顶关ToolStripMenuItem.Click
        ' The item's own Text serves as the state. If it matches neither string exactly,
        ' full-width spaces included, the first click takes the Else branch and turns TopMost on.
        If 置顶关ToolStripMenuItem.Text = "置顶　　　开" Then
            置顶关ToolStripMenuItem.Text = "置顶　　　关"
            Me.TopMost = False
        Else
            置顶关ToolStripMenuItem.Text = "置顶　　　开"
            Me.TopMost = True
        End If
    End Sub

    ''' <summary>
    ''' End stops the whole process at once rather than closing the form, so FormClosing and
    ''' FormClosed handlers do not run.
    ''' </summary>
    Private Sub 退出XToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 退出XToolStripMenuItem.Click
        End
    End Sub

    Private Sub 官方网站ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 官方网站ToolStripMenuItem.Click
        WebBrowser1.Navigate("http://www.tvhome.example")
    End Sub

    Private Sub 帮助ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 帮助ToolStripMenuItem.Click
        WebBrowser1.Navigate("http://www.tvhome.example/help")
    End Sub

 

    Private Sub WebBrowser3_DocumentCompleted(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles WebBrowser3.DocumentCompleted

        ' W3 and W4 hold the same text. The "$$$" block below fills the six channel items from W4,
        ' and the "&&&" block fills the nine 收藏 items from W3.
        W3 = WebBrowser3.Document.Body.InnerText
        W4 = W3
        If InStr(W4, "$$$*") > 0 And InStr(W4, "*$$$") > 0 Then
            W4s = Mid(W4, InStr(W4, "$$$*") + 4)
            ' Example: for W4 = "$$$*A*u*$$$", the start marker is at 1 and the end marker at 8.
            ' Mid gives "A*u*$$$", and Left keeps 8 - 1 - 3 = 4 characters, "A*u*".
            W4s = Strings.Left(W4s, InStr(W4, "*$$$") - InStr(W4, "$$$*") - 3)
            ' Split replaces the 21-slot array, and ReDim Preserve gives its 21 slots back, so
            ' pieces that the text lacks are Nothing, whose Len is 0.
            W4w = Split(W4s, "*")
            ReDim Preserve W4w(20)

            ' An item is relabelled only when both its label slot and the following address slot
            ' are non-blank. Items skipped here keep the text from an earlier load, or the blank
            ' set in Form1_Load.
            If Len(Trim(W4w(0))) > 0 And Len(Trim(W4w(1))) > 0 Then ToolStripMenuItem1.Text = "1." & W4w(0)
            If Len(Trim(W4w(2))) > 0 And Len(Trim(W4w(3))) > 0 Then ToolStripMenuItem8.Text = "2." & W4w(2)
            If Len(Trim(W4w(4))) > 0 And Len(Trim(W4w(5))) > 0 Then ToolStripMenuItem9.Text = "3." & W4w(4)
            If Len(Trim(W4w(6))) > 0 And Len(Trim(W4w(7))) > 0 Then ToolStripMenuItem10.Text = "4." & W4w(6)
            If Len(Trim(W4w(8))) > 0 And Len(Trim(W4w(9))) > 0 Then ToolStripMenuItem11.Text = "5." & W4w(8)
            If Len(Trim(W4w(10))) > 0 And Len(Trim(W4w(11))) > 0 Then ToolStripMenuItem12.Text = "6." & W4w(10)
        End If

        ' Same format with "&&&" markers for the nine 收藏 items. Items without a pair keep their
        ' designer text.
        If InStr(W3, "&&&*") > 0 And InStr(W3, "*&&&") > 0 Then
            W3s = Mid(W3, InStr(W3, "&&&*") + 4)
            ' Same arithmetic as the "$$$" case: Left keeps exactly the characters between the end
            ' of "&&&*" and the start of the first "*&&&".
            W3s = Strings.Left(W3s, InStr(W3, "*&&&") - InStr(W3, "&&&*") - 3)
            W3w = Split(W3s, "*")
            ' Restoring 21 slots keeps the reads up to index 17, here and in the click handlers,
            ' in range even when the text has few pieces.
            ReDim Preserve W3w(20)

            ' Labels run 1 to 9 in the order 百度, 雅虎, 红网, then ToolStripMenuItem2 to
            ' ToolStripMenuItem7. Each item's click handler tests the same pair it was labelled
            ' from.
            If Len(Trim(W3w(0))) > 0 And Len(Trim(W3w(1))) > 0 Then 百度ToolStripMenuItem.Text = "1." & W3w(0)
            If Len(Trim(W3w(2))) > 0 And Len(Trim(W3w(3))) > 0 Then 雅虎ToolStripMenuItem.Text = "2." & W3w(2)
            If Len(Trim(W3w(4))) > 0 And Len(Trim(W3w(5))) > 0 Then 红网ToolStripMenuItem.Text = "3." & W3w(4)
            If Len(Trim(W3w(6))) > 0 And Len(Trim(W3w(7))) > 0 Then ToolStripMenuItem2.Text = "4." & W3w(6)
            If Len(Trim(W3w(8))) > 0 And Len(Trim(W3w(9))) > 0 Then ToolStripMenuItem3.Text = "5." & W3w(8)
            If Len(Trim(W3w(10))) > 0 And Len(Trim(W3w(11))) > 0 Then ToolStripMenuItem4.Text = "6." & W3w(10)
            If Len(Trim(W3w(12))) > 0 And Len(Trim(W3w(13))) > 0 Then ToolStripMenuItem5.Text = "7." & W3w(12)
            If Len(Trim(W3w(14))) > 0 And Len(Trim(W3w(15))) > 0 Then ToolStripMenuItem6.Text = "8." & W3w(14)
            If Len(Trim(W3w(16))) > 0 And Len(Trim(W3w(17))) > 0 Then ToolStripMenuItem7.Text = "9." & W3w(16)

        End If

    End Sub

    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        ' This is the sixth 收藏 item, pair 10 and 11; the handlers below are not in menu order. The
        ' test repeats the labelling test, so an item that was never relabelled opens nothing.
        ' Before WebBrowser3 first loads, the slots are Nothing and the test fails.
        If Len(Trim(W3w(10))) > 0 And Len(Trim(W3w(11))) > 0 Then WebBrowser1.Navigate(W3w(11))
    End Sub

    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click
        If Len(Trim(W3w(14))) > 0 And Len(Trim(W3w(15))) > 0 Then WebBrowser1.Navigate(W3w(15))
    End Sub

    Private Sub 百度ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 百度ToolStripMenuItem.Click
        If Len(Trim(W3w(0))) > 0 And Len(Trim(W3w(1))) > 0 Then WebBrowser1.Navigate(W3w(1))
    End Sub

    Private Sub 雅虎ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 雅虎ToolStripMenuItem.Click
        If Len(Trim(W3w(2))) > 0 And Len(Trim(W3w(3))) > 0 Then WebBrowser1.Navigate(W3w(3))
    End Sub

    Private Sub 红网ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 红网ToolStripMenuItem.Click
        If Len(Trim(W3w(4))) > 0 And Len(Trim(W3w(5))) > 0 Then WebBrowser1.Navigate(W3w(5))
    End Sub


    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        If Len(Trim(W3w(6))) > 0 And Len(Trim(W3w(7))) > 0 Then WebBrowser1.Navigate(W3w(7))
    End Sub

    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        If Len(Trim(W3w(8))) > 0 And Len(Trim(W3w(9))) > 0 Then WebBrowser1.Navigate(W3w(9))
    End Sub

    Private Sub ToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click
        If Len(Trim(W3w(12))) > 0 And Len(Trim(W3w(13))) > 0 Then WebBrowser1.Navigate(W3w(13))
    End Sub

    Private Sub ToolStripMenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem7.Click
        If Len(Trim(W3w(16))) > 0 And Len(Trim(W3w(17))) > 0 Then WebBrowser1.Navigate(W3w(17))
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub TextBox1_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        zW = TextBox1.Text
        ' Everything after the first "?" is kept, including any later "?". It is opened in
        ' WebBrowser1 only if it parses as an absolute address with the http or https scheme;
        ' otherwise nothing happens.
        If InStr(zW, "?") > 0 Then
            zW = Mid(zW, InStr(zW, "?") + 1)
            Dim target As Uri = Nothing
            If Uri.TryCreate(zW, UriKind.Absolute, target) AndAlso (target.Scheme = Uri.UriSchemeHttp OrElse target.Scheme = Uri.UriSchemeHttps) Then
                WebBrowser1.Navigate(target)
            End If
        End If

    End Sub

    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        ' The six channel items read the W4w pairs 0 and 1 through 10 and 11, in the order of
        ' their labels 1 to 6. Each uses the same non-blank test that governed its labelling.
        If Len(Trim(W4w(0))) > 0 And Len(Trim(W4w(1))) > 0 Then WebBrowser1.Navigate(W4w(1))
    End Sub

    Private Sub ToolStripMenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem8.Click
        If Len(Trim(W4w(2))) > 0 And Len(Trim(W4w(3))) > 0 Then WebBrowser1.Navigate(W4w(3))
    End Sub

    Private Sub ToolStripMenuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem9.Click
        If Len(Trim(W4w(4))) > 0 And Len(Trim(W4w(5))) > 0 Then WebBrowser1.Navigate(W4w(5))
    End Sub

    Private Sub ToolStripMenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem10.Click
        If Len(Trim(W4w(6))) > 0 And Len(Trim(W4w(7))) > 0 Then WebBrowser1.Navigate(W4w(7))
    End Sub

    Private Sub ToolStripMenuItem11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem11.Click
        If Len(Trim(W4w(8))) > 0 And Len(Trim(W4w(9))) > 0 Then WebBrowser1.Navigate(W4w(9))
    End Sub

    Private Sub ToolStripMenuItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem12.Click
        If Len(Trim(W4w(10))) > 0 And Len(Trim(W4w(11))) > 0 Then WebBrowser1.Navigate(W4w(11))
    End Sub
End Class
