''' <summary>
''' The launcher's jobs, driven through the real Form1, shown under Xvfb, each test with its own
''' APPDATA folder. xunit makes a new instance for every test and runs one class's tests one by one.
''' </summary>
Public Class LauncherTests
    ''' <summary>
    ''' Each instance gets its own random folder under the temp path, and xunit builds a new
    ''' instance per test, so no test sees another test's saved profiles or game log.
    ''' </summary>
    Private ReadOnly dir As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    ''' <summary>
    ''' The path the form shows and saves on first start; the Escape and Ctrl+F1 checks expect it
    ''' again.
    ''' </summary>
    Private Const DefaultPath = "C:\Program Files\Activision\Call of Duty 4 - Modern Warfare\iw3mp.exe"

    Public Sub New()
        Directory.CreateDirectory(dir)
        ' APPDATA is process-wide, so it must be set before any Form1 is created; Stored reads
        ' profiles straight from dir, so every test relies on the form saving under APPDATA.
        Environment.SetEnvironmentVariable("APPDATA", dir)
    End Sub

    Private Function Start() As Form1
        Dim f As New Form1
        f.Show()
        ' Show raises Load, and DoEvents runs the queued messages, so the fields hold their loaded
        ' values before the test reads them.
        Application.DoEvents()
        Return f
    End Function

    ''' <summary>Raises a protected On... event method, as a click or key press on the control would.</summary>
    Private Shared Sub Raise(c As Control, method As String, e As EventArgs)
        ' The method is looked up on Control because these On... methods are protected there;
        ' Invoke still dispatches virtually, so an override on Form1 runs.
        GetType(Control).GetMethod(method, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {e})
    End Sub

    ''' <summary>From a WinForms Timer, hands each dialog or message box that opens to the next action.</summary>
    Private Shared Sub Answer(ParamArray acts() As Action(Of Form))
        ' Actions are used once each, in order, one per dialog.
        Dim q As New Queue(Of Action(Of Form))(acts)
        Dim t As New Timer With {.Interval = 100}
        ' A WinForms timer ticks on the UI thread, and that thread keeps pumping inside a modal
        ' dialog, so the action runs while the test's PerformClick is still blocked on the dialog.
        AddHandler t.Tick, Sub()
                               ' OpenForms is copied first because an action may close a form
                               ' during the loop; Form1 and hidden forms are skipped, so only
                               ' dialogs and message boxes get actions.
                               For Each o As Form In New ArrayList(Application.OpenForms)
                                   If Not TypeOf o Is Form1 AndAlso o.Visible AndAlso q.Count > 0 Then q.Dequeue()(o)
                               Next
                               ' If fewer dialogs open than there are actions, the timer keeps
                               ' ticking.
                               If q.Count = 0 Then t.Dispose()
                           End Sub
        t.Start()
    End Sub

    ''' <summary>Types the file's path into the file dialog and clicks Open.</summary>
    Private Shared Function Choose(file As String) As Action(Of Form)
        Return Sub(o)
                   ' The file name box is the one ComboBox with the editable DropDown style.
                   o.Controls.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = file
                   o.Controls.OfType(Of Button)().First(Function(b) b.Text = "Open").PerformClick()
               End Sub
    End Function

    ''' <summary>Closes the message box, keeping its text.</summary>
    Private Shared Function Note(shown As List(Of String)) As Action(Of Form)
        Return Sub(o)
                   ' The box's text is read from its private msgbox_text field on the box's own
                   ' runtime type.
                   shown.Add(o.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(o))
                   o.Close()
               End Sub
    End Function

    Private Function Stored(file As String, name As String) As String
        ' Returns the text of the root's first child with that name; a missing element makes
        ' .Value throw.
        Return XElement.Load(Path.Combine(dir, file)).Element(name).Value
    End Function

    Private Function Fields(f As Form1) As String
        ' The fields are joined in a fixed order, so an empty field leaves two adjacent pipes, as
        ' in "Match|m.example|2|||".
        Return String.Join("|", f.NameTextBox.Text, f.ServerTextBox.Text, f.PortTextBox.Text, f.JoinPassTextBox.Text, f.RconPassTextBox.Text, f.PathTextBox.Text)
    End Function

    ''' <summary>
    ''' The name box is left as it is, and the form is returned so calls can chain.
    ''' </summary>
    Private Function Fill(f As Form1, server As String, port As String, join As String, rcon As String, game As String) As Form1
        f.ServerTextBox.Text = server
        f.PortTextBox.Text = port
        f.JoinPassTextBox.Text = join
        f.RconPassTextBox.Text = rcon
        f.PathTextBox.Text = game
        Return f
    End Function

    <Fact>
    Sub FirstStartShowsAndWritesTheDefaults()
        Dim f = Start()
        Assert.Equal("COD4Launcher|cod4.ralsario.example|28960|||" & DefaultPath, Fields(f))
        Assert.False(f.ConnList.Visible)
        Assert.Equal("28960", Stored("COD4Launcher.xml", "txtPort"))
        Assert.Equal("cod4.ralsario.example", Stored("COD4Launcher.xml", "txtServer"))
        Assert.Equal(DefaultPath, Stored("COD4Launcher.xml", "txtPath"))
        f.Close()
    End Sub

    <Fact>
    Sub ClosingKeepsTheValuesForTheNextStart()
        ' Close saves the fields, and the next Start must read them back.
        Fill(Start(), "10.9.8.7", "28961", "J", "R", "/g/iw3mp.exe").Close()
        Assert.Equal("J", Stored("COD4Launcher.xml", "txtPassword"))
        Dim f = Start()
        Assert.Equal("COD4Launcher|10.9.8.7|28961|J|R|/g/iw3mp.exe", Fields(f))
        f.Close()
    End Sub

    Private Function Launch(join As String, rcon As String, game As String) As Form1
        Dim f = Fill(Start(), "S", "P", join, rcon, game)
        ' Clicking GO launches with server S and port P.
        f.GOButton.PerformClick()
        Return f
    End Function

    ''' <summary>Copies the game's stand-in into the test's folder.</summary>
    Private Function CopyGame() As String
        Dim game = Path.Combine(dir, "iw3mp.exe")
        ' The path is resolved four folders up from the test output folder.
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../stubs/iw3mp.exe"), game)
        Return game
    End Function

    Private Function GameLog(lines As Integer) As String()
        Dim log = Path.Combine(dir, "iw3mp.log")
        ' The game runs as its own process and writes its log later, so this polls up to 100 times
        ' at 100 ms (about ten seconds) until the log has enough lines.
        For i = 1 To 100
            If File.Exists(log) AndAlso File.ReadAllLines(log).Length >= lines Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Return File.ReadAllLines(log)
    End Function

    <Fact>
    Sub GoStartsTheGameInItsFolderWithEveryField()
        Dim game = CopyGame()
        Launch("J", "R", game).Close()
        ' The logged folder shows the game starts with dir as its working folder. The arguments
        ' come in order: connect, port, password, rcon login.
        Assert.Equal({"iw3mp: in " & dir & ": +connect S +port P ;password J +rcon login R"}, GameLog(1))
    End Sub

    <Fact>
    Sub GoAddsRconOnlyWithTheJoinPassword()
        Dim game = CopyGame()
        Launch("J", "", game).Close()
        ' Waiting for the first line keeps the two runs in launch order in the log.
        GameLog(1)
        Launch("", "R", game).Close()
        ' With no join password, the rcon password adds nothing to the command line.
        Assert.Equal({"iw3mp: in " & dir & ": +connect S +port P ;password J", "iw3mp: in " & dir & ": +connect S +port P"}, GameLog(2))
    End Sub

    <Fact>
    Sub GoWithoutThePathSaysSoAndAutoCloseClosesOnlyAfterALaunch()
        Dim shown As New List(Of String)
        Dim f = Fill(Start(), "S", "P", "J", "R", "")
        f.CloseCheckBox.Checked = True
        Answer(Note(shown))
        ' A missing path shows the message and leaves the form open, even with auto-close checked.
        f.GOButton.PerformClick()
        Assert.Equal({"Not Enough Info Specified...Try Again"}, shown)
        Assert.False(f.IsDisposed)
        f.PathTextBox.Text = CopyGame()
        ' With a valid path, the launch goes ahead and auto-close then disposes the form.
        f.GOButton.PerformClick()
        Assert.True(f.IsDisposed)
    End Sub

    <Fact>
    Sub MenuBarAndTrayMenuCloseTheWindow()
        Dim f = Start()
        Dim fileMenu = CType(f.MainMenuStrip.Items.Cast(Of ToolStripItem)().Single(Function(i) i.Text = "File"), ToolStripMenuItem)
        Dim helpMenu = CType(f.MainMenuStrip.Items.Cast(Of ToolStripItem)().Single(Function(i) i.Text = "Help"), ToolStripMenuItem)
        Assert.Equal({"Order Server", "Help", "About"}, helpMenu.DropDownItems.Cast(Of ToolStripItem)().Select(Function(i) i.Text))
        fileMenu.DropDownItems.Cast(Of ToolStripItem)().Single(Function(i) i.Text = "Close").PerformClick()
        Assert.True(f.IsDisposed)
        f = Start()
        ' The tray menu's first item closes the window.
        f.NotifyIcon1.ContextMenuStrip.Items(0).PerformClick()
        Assert.True(f.IsDisposed)
    End Sub

    <Fact>
    Sub FindPutsTheChosenGameIntoThePathBox()
        Dim game = CopyGame()
        Dim f = Start()
        Answer(Choose(game))
        f.FindButton.PerformClick()
        Assert.Equal(game, f.PathTextBox.Text)
        f.Close()
    End Sub

    <Fact>
    Sub SavedProfileIsListedAndLoadsFromTheList()
        Dim f = Fill(Start(), "a.example", "1", "J", "R", "/g/iw3mp.exe")
        f.NameTextBox.Text = "COD4Launcher"
        f.SaveButton.PerformClick()
        f.NameTextBox.Text = ""
        ' Saving with an empty name adds no entry: only the two named profiles appear in the list.
        f.SaveButton.PerformClick()
        f.NameTextBox.Text = "Clan"
        f.SaveButton.PerformClick()
        Assert.Equal("Clan", Stored("Clan.xml", "txtName"))
        ' A file with an upper-case .XML extension must not be listed.
        File.WriteAllText(Path.Combine(dir, "Other.XML"), "<config />")
        Raise(f.ListCheckBox, "OnClick", EventArgs.Empty)
        Assert.True(f.ConnList.Visible)
        ' The list order is not fixed, so the names are sorted ordinally before comparing.
        Assert.Equal({"COD4Launcher", "Clan"}, f.ConnList.Items.Cast(Of String)().OrderBy(Function(s) s, StringComparer.Ordinal))
        ' Blanking the fields first shows that the click really loads the profile.
        Fill(f, "", "", "", "", "")
        f.ConnList.SelectedItem = "Clan"
        Raise(f.ConnList, "OnClick", EventArgs.Empty)
        Assert.Equal("Clan|a.example|1|J|R|/g/iw3mp.exe", Fields(f))
        Raise(f.ListCheckBox, "OnClick", EventArgs.Empty)
        Assert.False(f.ConnList.Visible)
        f.Close()
    End Sub

    <Fact>
    Sub FindLoadsTheChosenProfileOrSaysNoneWasChosen()
        File.WriteAllText(Path.Combine(dir, "Match.xml"), "<config><txtServer>m.example</txtServer><txtPort>2</txtPort><txtName>Match</txtName></config>")
        Dim shown As New List(Of String)
        Dim f = Start()
        ' On the first click, the file dialog is closed without a choice and the message box is
        ' noted; on the second click, Match.xml is chosen.
        Answer(Sub(o) o.Close(), Note(shown), Choose(Path.Combine(dir, "Match.xml")))
        f.FindConfigButton.PerformClick()
        Assert.Equal({"No Config File Chosen"}, shown)
        f.FindConfigButton.PerformClick()
        ' Options missing from the file load as empty fields.
        Assert.Equal("Match|m.example|2|||", Fields(f))
        f.Close()
    End Sub

    <Fact>
    Sub KeysReloadTheDefaultProfileWithTheirOwnValues()
        Dim f = Start()
        Fill(f, "x", "x", "x", "x", "x").NameTextBox.Text = "x"
        ' Escape reloads the defaults, including the name.
        Raise(f, "OnKeyDown", New KeyEventArgs(Keys.Escape))
        Assert.Equal("COD4Launcher|cod4.ralsario.example|28960|||" & DefaultPath, Fields(f))
        ' Ctrl+Shift+F1 must not fill the join password.
        Raise(f, "OnKeyDown", New KeyEventArgs(Keys.F1 Or Keys.Control Or Keys.Shift))
        Assert.Equal("", f.JoinPassTextBox.Text)
        Raise(f, "OnKeyDown", New KeyEventArgs(Keys.F1 Or Keys.Control))
        Assert.Equal("COD4Launcher|cod4.ralsario.example|28960|YOUR_JOIN_PASSWORD||" & DefaultPath, Fields(f))
        f.ServerTextBox.Text = "x"
        ' Alt+F12 changes only the server, to its own value.
        Raise(f, "OnKeyDown", New KeyEventArgs(Keys.F12 Or Keys.Alt))
        Assert.Equal("COD4Launcher|match.ralsario.example|28960|YOUR_JOIN_PASSWORD||" & DefaultPath, Fields(f))
        f.Close()
    End Sub

    <Fact>
    Sub StoreDropsTheOptionsOfTheFileBeforeAndGivesEmptyForAMissingFile()
        Dim first = Path.Combine(dir, "first.xml")
        File.WriteAllText(first, "<config><txtServer>s</txtServer><txtRCON>r</txtRCON></config>")
        File.WriteAllText(Path.Combine(dir, "second.xml"), "<config><txtServer>t</txtServer></config>")
        ConfigOpt.Current.Initialize(first)
        Assert.Equal("r", ConfigOpt.Current.GetOption("txtRCON"))
        ' Initialize replaces the whole document, so an option present only in the earlier file
        ' reads as "".
        ConfigOpt.Current.Initialize(Path.Combine(dir, "second.xml"))
        Assert.Equal({"t", ""}, {ConfigOpt.Current.GetOption("txtServer"), ConfigOpt.Current.GetOption("txtRCON")})
        ' For a file that does not exist, the root is empty, so every option reads as "".
        ConfigOpt.Current.Initialize(Path.Combine(dir, "none.xml"))
        Assert.Equal("", ConfigOpt.Current.GetOption("txtServer"))
    End Sub
End Class
