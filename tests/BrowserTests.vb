' Drives the real form, with the engine stand-in from stubs/ as Mono's WebBrowser engine.
Public Class BrowserTests
    Const MainKey = "HKEY_CURRENT_USER\Software\Microsoft\Internet Explorer\Main"

    Shared Sub New()
        Environment.SetEnvironmentVariable("MONO_BROWSER_ENGINE", "webkit")
    End Sub

    Private Shared Function Open() As CollabBrowser
        Dim form As New CollabBrowser()
        form.Show()
        Return form
    End Function

    Private Shared Sub Visit(form As CollabBrowser, address As String)
        form.urlbox.Text = address
        form.gotourlbutton.PerformClick()
    End Sub

    Private Shared Function Windows() As Integer
        ' Forms from earlier tests are never closed, so tests compare this count before and after
        ' an action rather than against a fixed number.
        Return Application.OpenForms.OfType(Of CollabBrowser)().Count()
    End Function

    <Fact>
    Public Sub StartOpensTheStartPageAndWritesTheEmulationSetting()
        Dim name = IO.Path.GetFileName(Application.ExecutablePath)
        ' Passing False lets the delete succeed when no value exists, so the check below proves
        ' that opening the form writes the setting.
        Registry.CurrentUser.CreateSubKey("Software\Microsoft\Internet Explorer\Main\FeatureControl\FEATURE_BROWSER_EMULATION").DeleteValue(name, False)
        Dim form = Open()
        Assert.True(form.Visible)
        Assert.Equal("http://google.com/", form.urlbox.Text)
        Assert.Equal(11001, Registry.GetValue(MainKey & "\FeatureControl\FEATURE_BROWSER_EMULATION", name, Nothing))
    End Sub

    <Fact>
    Public Sub GoVisitsTheTypedAddressAndIgnoresAnEmptyBox()
        Dim form = Open()
        Visit(form, "example.org")
        Assert.Equal("http://example.org/", form.urlbox.Text)
        Visit(form, "")
        ' The box was just set to empty, so the engine's Url is checked instead to show no visit
        ' happened.
        Assert.Equal("http://example.org/", form.webbrowser.Url.ToString())
    End Sub

    <Fact>
    Public Sub BackAndNextMoveThroughTheHistory()
        Dim form = Open()
        Visit(form, "http://a.test/")
        Visit(form, "http://b.test/")
        ' History is start page, a, b with b current; Back moves the index from 2 to 1, which is
        ' a.
        form.backbutton.PerformClick()
        Assert.Equal("http://a.test/", form.urlbox.Text)
        form.nextbutton.PerformClick()
        Assert.Equal("http://b.test/", form.urlbox.Text)
    End Sub

    <Fact>
    Public Sub HomeVisitsTheStartPageSettingElseBlank()
        Dim form = Open()
        Registry.SetValue(MainKey, "Start Page", "http://home.test/")
        form.homebutton.PerformClick()
        Assert.Equal("http://home.test/", form.urlbox.Text)
        ' Here DeleteValue throws if the value is missing, but it was set above; afterwards the
        ' lookup yields Nothing and the engine falls back to about:blank.
        Registry.CurrentUser.CreateSubKey("Software\Microsoft\Internet Explorer\Main").DeleteValue("Start Page")
        form.homebutton.PerformClick()
        Assert.Equal("about:blank", form.urlbox.Text)
    End Sub

    <Fact>
    Public Sub RefreshShowsThePageAddressAgain()
        Dim form = Open()
        form.urlbox.Text = "edited"
        ' Reload raises the load events again for the current page, which replaces the edited
        ' text.
        form.refreshbutton.PerformClick()
        Assert.Equal("http://google.com/", form.urlbox.Text)
    End Sub

    <Fact>
    Public Sub PageAskingForAWindowIsCancelledAndGetsANewForm()
        Dim form = Open()
        Dim cancelled = False
        AddHandler form.webbrowser.NewWindow, Sub(sender, e) cancelled = e.Cancel
        Dim before = Windows()
        Visit(form, "javascript:window.open('http://popup.test/')")
        Assert.True(cancelled)
        Assert.Equal(before + 1, Windows())
        Assert.Equal("http://google.com/", form.webbrowser.Url.ToString())
    End Sub

    <Fact>
    Public Sub NewWindowOpensASecondBrowser()
        Dim form = Open()
        Dim before = Windows()
        form.NewWindowButton.PerformClick()
        Assert.Equal(before + 1, Windows())
    End Sub
End Class
