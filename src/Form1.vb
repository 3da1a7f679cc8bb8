Public Class Form1
    'V1.0.1.0
    Dim strAppData = Environment.GetEnvironmentVariable("APPDATA")

    Private Sub GOButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GOButton.Click
        ' Branches run from most fields to fewest and the first match wins. RCON login is only
        ' added when the join password is also filled. Server, port and path are needed in every
        ' branch.
        If (ServerTextBox.Text <> "") And (PortTextBox.Text <> "") And (JoinPassTextBox.Text <> "") And (RconPassTextBox.Text <> "") And (PathTextBox.Text <> "") Then
            Dim strStart As ProcessStartInfo = New ProcessStartInfo(PathTextBox.Text)
            strStart.WindowStyle = ProcessWindowStyle.Normal
            ' The working directory is the folder holding the executable.
            strStart.WorkingDirectory = System.IO.Path.GetDirectoryName(PathTextBox.Text)
            strStart.Arguments = "+connect " & ServerTextBox.Text & " +port " & PortTextBox.Text & " ;password " & JoinPassTextBox.Text & " +rcon login " & RconPassTextBox.Text
            Process.Start(strStart)
        ElseIf (ServerTextBox.Text <> "") And (PortTextBox.Text <> "") And (JoinPassTextBox.Text <> "") And (PathTextBox.Text <> "") Then
            Dim strStart As ProcessStartInfo = New ProcessStartInfo(PathTextBox.Text)
            strStart.WindowStyle = ProcessWindowStyle.Normal
            strStart.WorkingDirectory = System.IO.Path.GetDirectoryName(PathTextBox.Text)
            strStart.Arguments = "+connect " & ServerTextBox.Text & " +port " & PortTextBox.Text & " ;password " & JoinPassTextBox.Text
            Process.Start(strStart)
        ElseIf (ServerTextBox.Text <> "") And (PortTextBox.Text <> "") And (PathTextBox.Text <> "") Then
            Dim strStart As ProcessStartInfo = New ProcessStartInfo(PathTextBox.Text)
            strStart.WindowStyle = ProcessWindowStyle.Normal
            strStart.WorkingDirectory = System.IO.Path.GetDirectoryName(PathTextBox.Text)
            strStart.Arguments = "+connect " & ServerTextBox.Text & " +port " & PortTextBox.Text
            Process.Start(strStart)
        Else
            MsgBox("Not Enough Info Specified...Try Again")
            Exit Sub
        End If

        ' Runs after a launch only. The message branch leaves the form open for the missing fields.
        If CloseCheckBox.Checked = True Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' KeyPreview is True in the designer, so these shortcuts fire even while a text box has focus.
    ''' </summary>
    Private Sub Form1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        'Called When a Key is Pressed on this Form

        If e.KeyCode = Keys.Escape Then
            'ESC KEY: Resets Password Entry
            Dim ConfigPath = strAppData & "\COD4Launcher.xml"
            ' ReadConfigValues replaces the name box with the stored txtName, so the default name
            ' is set again after it.
            ConfigOpt.Current.Initialize(ConfigPath)
            ReadConfigValues()
            NameTextBox.Text = "COD4Launcher"

        ElseIf e.KeyCode = Keys.F1 And e.Modifiers = Keys.Control Then
            'CTRL + F1: Sets Default Password for Server Entry
            Dim ConfigPath = strAppData & "\COD4Launcher.xml"
            ' Modifiers must equal Control alone. Ctrl+Shift+F1 does not match.
            ConfigOpt.Current.Initialize(ConfigPath)
            ReadConfigValues()
            NameTextBox.Text = "COD4Launcher"
            JoinPassTextBox.Text = "YOUR_JOIN_PASSWORD"

        ElseIf e.KeyCode = Keys.F12 And e.Modifiers = Keys.Alt Then
            'ALT + F12: Sets Default Match Server Settings
            Dim ConfigPath = strAppData & "\COD4Launcher.xml"
            ConfigOpt.Current.Initialize(ConfigPath)
            ReadConfigValues()
            NameTextBox.Text = "COD4Launcher"
            JoinPassTextBox.Text = "YOUR_JOIN_PASSWORD"
            ServerTextBox.Text = "match.ralsario.example"

        End If
    End Sub

    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Menus()      'Set Up the Form's Menu Controls
        ' The designer leaves ListCheckBox unchecked, so the list starts hidden.
        If ListCheckBox.Checked = True Then
            GetDirectoryContents()  'Place All XML File Names From AppData into ConnList Listbox
            ConnList.Visible = True
        Else
            ConnList.Visible = False
        End If

        'Read and Load Default Values for Form
        Dim ConfigPath = strAppData & "\COD4Launcher.xml"
        ' Set both before and after reading, because ReadConfigValues overwrites the name with
        ' txtName.
        NameTextBox.Text = "COD4Launcher"               'Set Default Config File Name
        ConfigOpt.Current.Initialize(ConfigPath)        'Initialize config_options.vb
        ReadConfigValues()                              'Run Sub Read Data From Config File
        NameTextBox.Text = "COD4Launcher"

        'Read/Write Default Values to Config (Will be the Same as Hardcoded by User) - For Auto-Config of New AppData Variable
        If PathTextBox.Text = "" Then
            ' WriteconfigValues leaves out txtName. Only Save writes a name into a file.
            PathTextBox.Text = "C:\Program Files\Activision\Call of Duty 4 - Modern Warfare\iw3mp.exe"
            WriteconfigValues()         'Write Values Form Text Boxes to Config File
            ConfigOpt.Current.Store()                      'Store Values of Text Boxes
        End If
        If PortTextBox.Text = "" Then
            PortTextBox.Text = "28960"
            WriteconfigValues()         'Write Values Form Text Boxes to Config File
            ConfigOpt.Current.Store()                      'Store Values of Text Boxes
        End If
        If JoinPassTextBox.Text = "" Then
        End If
        If ServerTextBox.Text = "" Then
            ServerTextBox.Text = "cod4.ralsario.example"
            WriteconfigValues()         'Write Values Form Text Boxes to Config File
            ConfigOpt.Current.Store()                      'Store Values of Text Boxes
        End If
    End Sub

    ''' <summary>
    ''' Filling an empty name below only changes the box. No Initialize call is made, so the write
    ''' target stays the one last initialized.
    ''' </summary>
    Private Sub Form_Closing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        'Read/Write Current Values to the Current Config on Close
        If NameTextBox.Text <> "" Then
            WriteconfigValues()         'Write Values Form Text Boxes to Config File
            ConfigOpt.Current.Store()                      'Store Values of Text Boxes
        Else
            NameTextBox.Text = "COD4Launcher"       'Set Default Config File Name
            WriteconfigValues()         'Write Values Form Text Boxes to Config File
            ConfigOpt.Current.Store()                      'Store Values of Text Boxes
        End If
    End Sub

    Private Sub FindButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FindButton.Click
        'Allows User to Find COD4 and Specify Path
        ' A cancel leaves the path as it was.
        If FileOpenCOD4.ShowDialog() = DialogResult.OK Then
            PathTextBox.Text = FileOpenCOD4.FileName
        End If
    End Sub

    Private Sub WriteconfigValues()
        'Writes Values From Form Text Boxes to the Config File
        ConfigOpt.Current.SetOption("txtServer", ServerTextBox.Text)
        ConfigOpt.Current.SetOption("txtPort", PortTextBox.Text)
        ConfigOpt.Current.SetOption("txtPassword", JoinPassTextBox.Text)
        ConfigOpt.Current.SetOption("txtRCON", RconPassTextBox.Text)
        ConfigOpt.Current.SetOption("txtPath", PathTextBox.Text)
    End Sub

    ''' <summary>
    ''' Same as WriteconfigValues plus txtName, so a saved profile carries its own name.
    ''' </summary>
    Private Sub WriteconfigValues2()
        'Writes Values From Form Text Boxes to the Config File
        ConfigOpt.Current.SetOption("txtServer", ServerTextBox.Text)
        ConfigOpt.Current.SetOption("txtPort", PortTextBox.Text)
        ConfigOpt.Current.SetOption("txtPassword", JoinPassTextBox.Text)
        ConfigOpt.Current.SetOption("txtRCON", RconPassTextBox.Text)
        ConfigOpt.Current.SetOption("txtPath", PathTextBox.Text)
        ConfigOpt.Current.SetOption("txtName", NameTextBox.Text)
    End Sub

    Private Sub SaveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveButton.Click
        'Allows User to Save Profile as a New Name
        If NameTextBox.Text <> "COD4Launcher" And NameTextBox.Text <> "" Then
            Dim ConfigPath = strAppData & "\" & NameTextBox.Text & ".xml"
            ConfigOpt.Current.Initialize(ConfigPath)        'Initialize config_options.vb
            WriteconfigValues2()         'Write Values Form Text Boxes to Config File
            ConfigOpt.Current.Store()
            GetDirectoryContents()
        End If
    End Sub

    Private Sub FindConfigButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FindConfigButton.Click
        'Allows User to Find/Load Profile
        FileOpenConfig.InitialDirectory = strAppData
        FileOpenConfig.ShowDialog()
        Dim FileNameWithoutExtension = System.IO.Path.GetFileNameWithoutExtension(FileOpenConfig.FileName)
        If FileOpenConfig.FileName <> "" Then
            NameTextBox.Text = FileNameWithoutExtension
            ConfigOpt.Current.Initialize(FileOpenConfig.FileName)
            ' ReadConfigValues then replaces the name box with the file's txtName.
            ReadConfigValues()
        Else
            MsgBox("No Config File Chosen")
        End If
    End Sub

    Sub Menus()
        ms.Items.AddRange(New ToolStripItem() {FileToolStripMenuItem, HelpToolStripMenuItem})
        FileToolStripMenuItem.DropDownItems.Add(CloseToolStripMenuItem)
        HelpToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {OrderServerToolStripMenuItem, HelpToolStripMenuItem1, AboutToolStripMenuItem1})
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        Process.Start("http://www.ralsario.example")
    End Sub

    Private Sub LinkLabel1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LinkLabel1.Click
        Process.Start("http://www.lansanex.example/ta-special.html")
    End Sub

    Private Sub OrderServerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OrderServerToolStripMenuItem.Click
        Process.Start("http://www.lansanex.example/ta-special.html")
    End Sub

    Private Sub CloseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub CloseToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseToolStripMenuItem1.Click
        Me.Close()
    End Sub

    Private Sub HelpToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripMenuItem1.Click
        Process.Start("http://www.ralsario.example")
    End Sub

    Private Sub GetDirectoryContents()
        'Get all User Created Profile Names
        ConnList.Items.Clear()
        Const strToFind As String = "."
        Const strFileType As String = (".xml")
        Dim di As New System.IO.DirectoryInfo(strAppData)
        For Each fi As System.IO.FileSystemInfo In di.GetFileSystemInfos
            ' Extension.Equals is case-sensitive, so "Profile.XML" is not listed. Any .xml file in
            ' APPDATA is listed, including COD4Launcher itself.
            If InStr(fi.FullName, strToFind) > 0 And fi.Extension.Equals(strFileType) Then
                Dim cfi As New System.IO.FileInfo(fi.FullName)
                ' Replace removes every ".xml" in the name. For example, "a.xml.xml" shows as "a".
                ConnList.Items.Add(Replace(cfi.Name, ".xml", ""))
            End If
        Next fi
    End Sub

    Private Sub ConnList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConnList.Click
        'When Item Selected in Profile Listbox, Set Values From the Profile 
        If ConnList.SelectedItem Is Nothing Then
            Exit Sub
        End If
        Dim ConfigPath = strAppData & "\" & ConnList.SelectedItem & ".xml"
        ConfigOpt.Current.Initialize(ConfigPath)          'Initialize config_options.vb
        ReadConfigValues()                                'Run Sub Read Data From Config File
        ' Set after reading so the box matches the file name even when the stored txtName differs.
        NameTextBox.Text = ConnList.SelectedItem.ToString 'Change Name of Config File
    End Sub

    Private Sub ReadConfigValues()
        'Reads Values From Config File to Form Textboxes
        ServerTextBox.Text = ConfigOpt.Current.GetOption("txtServer")
        PortTextBox.Text = ConfigOpt.Current.GetOption("txtPort")
        JoinPassTextBox.Text = ConfigOpt.Current.GetOption("txtPassword")
        RconPassTextBox.Text = ConfigOpt.Current.GetOption("txtRCON")
        PathTextBox.Text = ConfigOpt.Current.GetOption("txtPath")
        NameTextBox.Text = ConfigOpt.Current.GetOption("txtName")
    End Sub

    Private Sub ListCheckBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListCheckBox.Click
        'Resize when List Checkbox is Clicked and Display Profiles or Not
        If ListCheckBox.Checked = False Then
            ConnList.Visible = False
        ElseIf ListCheckBox.Checked = True Then
            ' The list is rebuilt each time it is shown, picking up files saved since the last
            ' scan.
            GetDirectoryContents()
            ConnList.Visible = True
        End If
    End Sub

End Class
