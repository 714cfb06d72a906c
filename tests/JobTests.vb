'The jobs of the program, driven through the default instance of frmInput as a user drives them
Public Class JobTests

    ''' <summary>
    ''' Shared and built once, so every test drives the same window, and state one test leaves
    ''' behind (list lines, changed folder fields) is seen by the next; that is why Send clears the
    ''' list and the Programs test restores the fields.
    ''' </summary>
    Private Shared ReadOnly Window As frmInput = Start()

    Private Shared Function Start() As frmInput
        Dim form As frmInput = KAI_Telberio_.My.MyProject.Forms.frmInput
        ' Showing the form raises its Load handler, which fills Drive, PFX64, WXP, XP and PFXP
        ' before any test reads them.
        form.Show()
        Return form
    End Function

    'Types the command and presses Enter; returns the lines the list gained
    Private Shared Function Send(command As String) As String()
        ' Clearing first makes the returned array hold only the lines this one command added.
        Window.ListBoxShow.Items.Clear()
        Dim record As String = Environment.GetEnvironmentVariable("BROWSER_STUB_LOG")
        ' Deleting the record makes Opened wait for a write caused by this command rather than
        ' read the address a previous test left; when the variable is unset nothing is deleted.
        If record IsNot Nothing Then File.Delete(record)
        Window.txtInput.Text = command
        ' OnKeyDown is protected, so it is reached by reflection; it raises KeyDown, whose handler
        ' runs the reply and then empties the box, as the next line checks.
        GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Window.txtInput, {New KeyEventArgs(Keys.Enter)})
        Assert.Equal("", Window.txtInput.Text)
        Return Window.ListBoxShow.Items.Cast(Of String)().ToArray()
    End Function

    'The address the browser stand-in was asked to open; it starts asynchronously
    Private Shared Function Opened() As String
        Dim record As String = Environment.GetEnvironmentVariable("BROWSER_STUB_LOG")
        Dim waited As Stopwatch = Stopwatch.StartNew()
        ' AndAlso binds tighter than OrElse, so the loop ends once the file exists and ends in a
        ' line feed (a finished write), or after ten seconds; if the file never appeared, the read
        ' below throws.
        Do Until File.Exists(record) AndAlso File.ReadAllText(record).EndsWith(vbLf) OrElse waited.Elapsed.TotalSeconds > 10
            Threading.Thread.Sleep(50)
        Loop
        Return File.ReadAllText(record).TrimEnd(ChrW(10))
    End Function

    <Fact>
    Public Sub StartShowsTheWindowWithItsControlsAndFolders()
        Assert.True(Window.Visible)
        Assert.Same(Window, Window.txtInput.Parent)
        Assert.Same(Window, Window.ListBoxShow.Parent)
        Assert.Same(Window, Window.ProgressBar1.Parent)
        Assert.Equal(Path.GetPathRoot(Environment.CurrentDirectory), Window.Drive)
        Assert.EndsWith(Path.DirectorySeparatorChar.ToString(), Window.Drive)
        Assert.Equal(Window.Drive & "Program Files (x86)", Window.PFX64)
        Assert.Equal(Window.Drive & "Program Files\", Window.WXP)
        ' Load always sets XP to "Yes", so XP equals PFXP exactly when the plain folder exists.
        Assert.Equal(Directory.Exists(Window.Drive & "Program Files"), Window.XP = Window.PFXP)
    End Sub

    <Fact>
    Public Sub FacebookOpensFacebook()
        Assert.Equal({vbCr & "Let me get your browser going.", vbCr & "Facebook should be open. :)"}, Send("Facebook"))
        Assert.Equal("http://www.facebook.com", Opened())
    End Sub

    <Fact>
    Public Sub GoogleOpensGoogle()
        Assert.Equal({vbCr & "Let me get your browser going.", vbCr & "Google should be open. :)"}, Send("google.com"))
        Assert.Equal("http://www.google.com", Opened())
    End Sub

    <Fact>
    Public Sub NewsCnnOpensCnn()
        Assert.Equal({"Opening CNN NEWS.", "http://www.CNN.com Should be open"}, Send("News CNN"))
        Assert.Equal("http://www.CNN.com", Opened())
    End Sub

    <Fact>
    Public Sub NewsFoxOpensFoxNews()
        Assert.Equal({"Opening FOX NEWS.", "http://www.foxnews.com should be open"}, Send("News FOXNEWS"))
        Assert.Equal("http://www.foxnews.com", Opened())
    End Sub

    <Fact>
    Public Sub SearchOpensAGoogleSearch()
        Assert.Equal({vbCr & "Let me get your browser going.", vbCr & "Your Search Should Be Open."}, Send("!Search cats and dogs #1"))
        ' Only the "!Search" prefix is replaced, so the query keeps its leading space and "#1"
        ' stays unencoded.
        Assert.Equal("https://www.google.com/search?q= cats and dogs #1", Opened())
    End Sub

    <Fact>
    Public Sub UrlOpensTheAddress()
        Assert.Equal({vbCr & "Let me get your browser going.", "Your URL(http://example.org) Should Be Open"}, Send("!URL example.org"))
        Assert.Equal("http://example.org", Opened())
    End Sub

    <Fact>
    Public Sub LowercaseSearchAndUrlAreReplacedToo()
        Send("!search cats")
        Assert.Equal("https://www.google.com/search?q= cats", Opened())
        ' Lowercase "!url example.org" still becomes the prefixed address in the last line.
        Assert.Equal("Your URL(http://example.org) Should Be Open", Send("!url example.org").Last())
        Assert.Equal("http://example.org", Opened())
    End Sub

    <Fact>
    Public Sub DriveShowsTheDriveRoot()
        Assert.Equal({vbCr & "Your current hard disk drive is, " & Window.Drive}, Send("Drive"))
    End Sub

    <Fact>
    Public Sub ProgramsFollowsTheFoldersThatExist()
        Dim loaded() As String = {Window.PFX64, Window.XP, Window.PFXP}
        Try
            ' The temp folder exists, which selects the x86 reply; the expected text still names
            ' the drive's x86 folder, not PFX64.
            Window.PFX64 = Path.GetTempPath()
            Assert.Equal({vbCr & "Your most common Program Files folder is; " & Window.Drive & "Program Files (x86)\"}, Send("Programs"))
            ' A fresh GUID path does not exist, so the x86 reply is skipped and equal PFXP and XP
            ' select the plain folder reply.
            Window.PFX64 = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString())
            Window.PFXP = Window.XP
            Assert.Equal({vbCr & "Your Program Files folder is; " & Window.WXP}, Send("program files"))
            Window.PFXP = Window.XP & "not"
            ' With neither condition met, no line is added at all.
            Assert.Empty(Send("Programs"))
        Finally
            ' Restored because the window is shared with later tests.
            Window.PFX64 = loaded(0) : Window.XP = loaded(1) : Window.PFXP = loaded(2)
        End Try
    End Sub

    <Fact>
    Public Sub TimeShowsTwelveHourTime()
        ' Twelve-hour form: 15:07 gives "3:07 PM", 12:30 stays "12:30 PM", and 00:05 gives "0:05
        ' AM".
        Dim format = Function(t As Date) If(t.Hour > 12, t.Hour - 12, t.Hour) & ":" & t.ToString("mm") & If(t.Hour < 12, " AM", " PM")
        Dim before As Date = Date.Now
        Dim line As String = Send("Time").Single()
        ' The minute can roll over during Send, so either the time before or the time after is
        ' accepted.
        Assert.Contains(line, {format(before), format(Date.Now)})
    End Sub

    <Fact>
    Public Sub HelpListsTheCommands()
        Dim lines() As String = Send("Help")
        Assert.Equal(11, lines.Length)
        Assert.Equal(vbCr & "Some Of My Most Common Functions Are:", lines.First())
        Assert.Equal(vbCr & "And, Programs - Shows Your Most Common Program Files Folder.", lines.Last())
    End Sub

    <Fact>
    Public Sub EmptyInputGivesTheFallback()
        Assert.Equal({vbCr & "I Cannot Provide You Data For That Command, or ", "I Have No Responce To That Yet."}, Send(""))
    End Sub

    <Fact>
    Public Sub UnlistedSpellingAddsNothing()
        ' Matching depends on case here: the all-caps spelling adds no line, not even the fallback
        ' that empty input gets.
        Assert.Empty(Send("FACEBOOK"))
    End Sub

End Class
