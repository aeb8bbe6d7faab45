''' <summary>
''' Tests Form1 through its named controls and the current user's desktop WindowMetrics key, which
''' most tests seed before opening the form and read after it closes. Each test opens a shown form
''' and drives controls by name. Protected event methods are invoked by reflection through Raise.
''' ClickAndCloseMessage keeps clicks that show a modal message from blocking. Because the registry
''' key is shared, each test stores its own values first.
''' </summary>
Public Class Form1Tests
    ''' <summary>
    ''' CreateSubKey opens the key writable and creates it if it is absent.
    ''' </summary>
    Private Shared ReadOnly Metrics As RegistryKey = Registry.CurrentUser.CreateSubKey("Control Panel\Desktop\WindowMetrics")

    ''' <summary>
    ''' Showing the form lets its load-time code fill the controls before assertions read them.
    ''' </summary>
    Private Shared Function Open() As Form1
        Dim form As New Form1
        form.Show()
        Return form
    End Function

    ''' <summary>
    ''' Invokes a protected On&lt;Event&gt; method by name, as if the user had acted.
    ''' </summary>
    Private Shared Sub Raise(target As Control, method As String)
        target.GetType().GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, {EventArgs.Empty})
    End Sub

    ' Clicks a button whose handler shows a modal message, closes that message and tells whether it was shown.
    Private Shared Function ClickAndCloseMessage(button As Control) As Boolean
        Dim shown = False
        ' The timer ticks inside the modal message's loop and closes any open form that is not a
        ' Form1. Without it, Raise would not return.
        Using timer As New Timer With {.Interval = 100}
            AddHandler timer.Tick, Sub()
                                       For Each open As Form In Application.OpenForms
                                           If Not TypeOf open Is Form1 Then shown = True : open.Close() : Exit For
                                       Next
                                   End Sub
            timer.Start()
            Raise(button, "OnClick")
        End Using
        Return shown
    End Function

    <Fact>
    Public Sub StartCreatesTheSpacingWindow()
        ' Built through the non-public constructor, the application only creates its main form and
        ' is never run.
        Dim app = Activator.CreateInstance(GetType(Form1).Assembly.GetType("Desktop_Space.My.MyApplication"), True)
        app.GetType().GetMethod("OnCreateMainForm", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(app, Nothing)
        Dim main As Form = app.GetType().GetProperty("MainForm", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(app)
        Assert.Equal("Desktop Icons Spacing Controller 2.1", main.Text)
    End Sub

    ''' <summary>
    ''' Missing values show 25, and a stored value the slider cannot hold, such as -1125, shows 0 in
    ''' both boxes.
    ''' </summary>
    <Theory>
    <InlineData("70", "130", 70, 130)>
    <InlineData(Nothing, Nothing, 25, 25)>
    <InlineData("-1125", "400", 0, 0)>
    Public Sub OpeningShowsTheStoredSpacing(horizontal As String, vertical As String, shownHorizontal As Integer, shownVertical As Integer)
        For Each stored In {({"IconSpacing", horizontal}), ({"IconVerticalSpacing", vertical})}
            ' Nothing deletes the value, and False keeps DeleteValue from throwing when it is
            ' already absent.
            If stored(1) Is Nothing Then Metrics.DeleteValue(stored(0), False) Else Metrics.SetValue(stored(0), stored(1))
        Next
        Using form = Open()
            Assert.Equal(shownHorizontal, CType(form.Controls("horspace"), TrackBar).Value)
            Assert.Equal(CStr(shownHorizontal), form.Controls("horTextBox1").Text)
            Assert.Equal(shownVertical, CType(form.Controls("verspace"), TrackBar).Value)
            Assert.Equal(CStr(shownVertical), form.Controls("verTextBox2").Text)
        End Using
    End Sub

    <Fact>
    Public Sub SlidersAndNumberBoxesFollowEachOther()
        Using form = Open()
            Dim slider = CType(form.Controls("horspace"), TrackBar)
            slider.Value = 120
            ' Setting Value raises no Scroll, so OnScroll is raised to copy 120 into the number
            ' box.
            Raise(slider, "OnScroll")
            Assert.Equal(120D, CType(form.Controls("horTextBox1"), NumericUpDown).Value)
            form.Controls("verTextBox2").Text = "200"
            Assert.Equal(200, CType(form.Controls("verspace"), TrackBar).Value)
            ' Text that is not a number leaves the slider at 200.
            form.Controls("verTextBox2").Text = "wide"
            Assert.Equal(200, CType(form.Controls("verspace"), TrackBar).Value)
        End Using
    End Sub

    <Fact>
    Public Sub ApplyStoresBothSlidersAsStrings()
        Metrics.SetValue("IconSpacing", "70")
        Metrics.SetValue("IconVerticalSpacing", "-1125")
        Using form = Open()
            ' Only the horizontal slider changes before the first Apply.
            CType(form.Controls("horspace"), TrackBar).Value = 40
            ' A stored value that the slider could not show stays until the user sets that slider.
            Assert.True(ClickAndCloseMessage(form.Controls("apply")))
            Assert.Equal("-1125", Metrics.GetValue("IconVerticalSpacing"))
            form.Controls("verTextBox2").Text = "260"
            Assert.True(ClickAndCloseMessage(form.Controls("apply")))
        End Using
        ' Apply stores strings, so "40" and "260" are compared as text.
        Assert.Equal("40", Metrics.GetValue("IconSpacing"))
        Assert.Equal("260", Metrics.GetValue("IconVerticalSpacing"))
    End Sub

    <Fact>
    Public Sub RestoreDefaultsStores100()
        Metrics.SetValue("IconSpacing", "40")
        Metrics.SetValue("IconVerticalSpacing", "260")
        Using form = Open()
            ' button1 writes "100" to both values, whatever was seeded.
            Assert.True(ClickAndCloseMessage(form.Controls("button1")))
        End Using
        Assert.Equal("100", Metrics.GetValue("IconSpacing"))
        Assert.Equal("100", Metrics.GetValue("IconVerticalSpacing"))
    End Sub

    <Fact>
    Public Sub MakersLinkOpensTheSite()
        ' Mono looks the URL up as a program path on PATH, so a script there stands in for the browser.
        Dim folder = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        ' The nested path matches how the URL splits into a folder and a file name. With the
        ' folder first on PATH, the URL resolves to the script.
        Dim browser = Path.Combine(folder, "http:", "www.toolsite.example")
        Dim opened = Path.Combine(folder, "opened")
        Directory.CreateDirectory(Path.GetDirectoryName(browser))
        File.WriteAllText(browser, "#!/bin/sh" & vbLf & "touch '" & opened & "'" & vbLf)
        ' WaitForExit ensures the script is executable before the click.
        Process.Start("chmod", "+x """ & browser & """").WaitForExit()
        Environment.SetEnvironmentVariable("PATH", folder & Path.PathSeparator & Environment.GetEnvironmentVariable("PATH"))
        Using form = Open()
            Raise(form.Controls("LinkLabel1"), "OnClick")
        End Using
        ' The opener runs in another process, so this polls up to 50 times, 100 ms apart, about
        ' five seconds.
        For wait = 1 To 50
            If File.Exists(opened) Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Assert.True(File.Exists(opened))
    End Sub
End Class
