' A stand-in for a browser engine, for Mono's WinForms WebBrowser on a machine that has none. It
' paints nothing: it fetches each page, raises the load events and keeps the page's title and text.
' Members that the interfaces demand and the program never needs do nothing.

''' <summary>
''' Loaded by Mono.WebBrowser.Manager when MONO_BROWSER_ENGINE=webkit.
''' </summary>
Public Class WebBrowser
    Implements IWebBrowser, INavigation

    Public ReadOnly Property Document As IDocument Implements IWebBrowser.Document
    Public ReadOnly Property Initialized As Boolean Implements IWebBrowser.Initialized
    Public ReadOnly Property Navigation As INavigation Implements IWebBrowser.Navigation
        Get
            Return Me
        End Get
    End Property

    ''' <summary>
    ''' Ignores the window handle and size and only marks itself initialized, whereas a real engine
    ''' builds its view inside that window.
    ''' </summary>
    Public Function Load(ByVal handle As IntPtr, ByVal width As Integer, ByVal height As Integer) As Boolean Implements IWebBrowser.Load
        _Initialized = True
        Return True
    End Function

    ''' <summary>
    ''' Returns at once; the page loads afterwards on the thread that asked for it, as a browser's does.
    ''' </summary>
    Public Sub Go(ByVal url As String) Implements INavigation.Go
        Threading.SynchronizationContext.Current.Post(AddressOf Fetch, url)
    End Sub

    Private Sub Fetch(ByVal url As Object)
        Dim address = New Uri(CStr(url)).AbsoluteUri
        RaiseEvent LoadStarted(Me, New LoadStartedEventArgs(address, ""))
        Dim html As String
        Try
            ' Always decodes as UTF-8 and ignores the charset the page declares, unlike a browser.
            html = New Net.WebClient With {.Encoding = Text.Encoding.UTF8}.DownloadString(address)
        Catch ex As System.Exception
            ' A failed download becomes the page's text, and LoadCommited and LoadFinished are
            ' still raised as if the load succeeded.
            html = ex.Message
        End Try
        _Document = New Page(address, html)
        RaiseEvent LoadCommited(Me, New LoadCommitedEventArgs(address))
        RaiseEvent LoadFinished(Me, New LoadFinishedEventArgs(address))
    End Sub

    Public Event LoadStarted As LoadStartedEventHandler Implements IWebBrowser.LoadStarted
    Public Event LoadCommited As LoadCommitedEventHandler Implements IWebBrowser.LoadCommited
    Public Event LoadFinished As LoadFinishedEventHandler Implements IWebBrowser.LoadFinished

    Public Sub Activate() Implements IWebBrowser.Activate : End Sub
    Public Sub Deactivate() Implements IWebBrowser.Deactivate : End Sub
    Public Sub ExecuteScript(ByVal script As String) Implements IWebBrowser.ExecuteScript : End Sub
    Public Sub FocusIn(ByVal focus As FocusOption) Implements IWebBrowser.FocusIn : End Sub
    Public Sub FocusOut() Implements IWebBrowser.FocusOut : End Sub
    Public Sub Render(ByVal data As Byte()) Implements IWebBrowser.Render : End Sub
    Public Sub Render(ByVal html As String) Implements IWebBrowser.Render : End Sub
    Public Sub Render(ByVal html As String, ByVal uri As String, ByVal contentType As String) Implements IWebBrowser.Render : End Sub
    Public Sub Resize(ByVal width As Integer, ByVal height As Integer) Implements IWebBrowser.Resize : End Sub
    Public Sub Shutdown() Implements IWebBrowser.Shutdown : End Sub
    Public Property Offline As Boolean Implements IWebBrowser.Offline
    Public ReadOnly Property Window As IWindow Implements IWebBrowser.Window
    Public Event Alert As AlertEventHandler Implements IWebBrowser.Alert
    Public Event ContextMenuShown As ContextMenuEventHandler Implements IWebBrowser.ContextMenuShown
    Public Event CreateNewWindow(ByVal sender As Object, ByVal e As CreateNewWindowEventArgs) Implements IWebBrowser.CreateNewWindow
    Public Event Focus As EventHandler Implements IWebBrowser.Focus
    Public Event KeyDown As NodeEventHandler Implements IWebBrowser.KeyDown
    Public Event KeyPress As NodeEventHandler Implements IWebBrowser.KeyPress
    Public Event KeyUp As NodeEventHandler Implements IWebBrowser.KeyUp
    Public Event MouseClick As NodeEventHandler Implements IWebBrowser.MouseClick
    Public Event MouseDoubleClick As NodeEventHandler Implements IWebBrowser.MouseDoubleClick
    Public Event MouseDown As NodeEventHandler Implements IWebBrowser.MouseDown
    Public Event MouseEnter As NodeEventHandler Implements IWebBrowser.MouseEnter
    Public Event MouseLeave As NodeEventHandler Implements IWebBrowser.MouseLeave
    Public Event MouseMove As NodeEventHandler Implements IWebBrowser.MouseMove
    Public Event MouseUp As NodeEventHandler Implements IWebBrowser.MouseUp
    Public Event NavigationRequested As NavigationRequestedEventHandler Implements IWebBrowser.NavigationRequested
    Public Event ProgressChanged As ProgressChangedEventHandler Implements IWebBrowser.ProgressChanged
    Public Event SecurityChanged As SecurityChangedEventHandler Implements IWebBrowser.SecurityChanged
    Public Event StatusChanged As StatusChangedEventHandler Implements IWebBrowser.StatusChanged

    ''' <summary>
    ''' No history is kept, so Back and Forward return False and these other navigation calls do
    ''' nothing.
    ''' </summary>
    Public Function Back() As Boolean Implements INavigation.Back : End Function
    Public Function Forward() As Boolean Implements INavigation.Forward : End Function
    Public Sub Go(ByVal index As Integer) Implements INavigation.Go : End Sub
    Public Sub Go(ByVal index As Integer, ByVal relative As Boolean) Implements INavigation.Go : End Sub
    ''' <summary>
    ''' Unlike Go(url), this overload loads nothing and ignores both the address and the flags,
    ''' whereas a real engine navigates to the address.
    ''' </summary>
    Public Sub Go(ByVal url As String, ByVal flags As LoadFlags) Implements INavigation.Go : End Sub
    Public Sub Home() Implements INavigation.Home : End Sub
    Public Sub Reload() Implements INavigation.Reload : End Sub
    Public Sub Reload(ByVal option1 As ReloadOption) Implements INavigation.Reload : End Sub
    Public Sub [Stop]() Implements INavigation.Stop : End Sub
    Public ReadOnly Property CanGoBack As Boolean Implements INavigation.CanGoBack
    Public ReadOnly Property CanGoForward As Boolean Implements INavigation.CanGoForward
    Public ReadOnly Property HistoryCount As Integer Implements INavigation.HistoryCount
End Class
