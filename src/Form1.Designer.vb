<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.ServerTextBox = New System.Windows.Forms.TextBox()
        Me.PortTextBox = New System.Windows.Forms.TextBox()
        Me.JoinPassTextBox = New System.Windows.Forms.TextBox()
        Me.RconPassTextBox = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.FileOpenCOD4 = New System.Windows.Forms.OpenFileDialog()
        Me.PathTextBox = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.FindButton = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.GOButton = New System.Windows.Forms.Button()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.NameTextBox = New System.Windows.Forms.TextBox()
        Me.SaveButton = New System.Windows.Forms.Button()
        Me.FindConfigButton = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.FileOpenConfig = New System.Windows.Forms.OpenFileDialog()
        Me.ms = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CloseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OrderServerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CloseToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConnList = New System.Windows.Forms.ListBox()
        Me.OptionsGroupBox = New System.Windows.Forms.GroupBox()
        Me.ListCheckBox = New System.Windows.Forms.CheckBox()
        Me.CloseCheckBox = New System.Windows.Forms.CheckBox()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.OptionsGroupBox.SuspendLayout()
        Me.SuspendLayout()
        '
        'ServerTextBox
        '
        Me.ServerTextBox.Location = New System.Drawing.Point(84, 74)
        Me.ServerTextBox.Name = "ServerTextBox"
        Me.ServerTextBox.Size = New System.Drawing.Size(164, 20)
        Me.ServerTextBox.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.ServerTextBox, "Enter Name/IP of Server to Connect to")
        '
        'PortTextBox
        '
        Me.PortTextBox.Location = New System.Drawing.Point(84, 108)
        Me.PortTextBox.Name = "PortTextBox"
        Me.PortTextBox.Size = New System.Drawing.Size(164, 20)
        Me.PortTextBox.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.PortTextBox, "Enter Port of Server to Connect to")
        '
        'JoinPassTextBox
        '
        Me.JoinPassTextBox.Location = New System.Drawing.Point(84, 142)
        Me.JoinPassTextBox.Name = "JoinPassTextBox"
        Me.JoinPassTextBox.Size = New System.Drawing.Size(164, 20)
        Me.JoinPassTextBox.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.JoinPassTextBox, "Enter Server Connect Password ")
        Me.JoinPassTextBox.UseSystemPasswordChar = True
        '
        'RconPassTextBox
        '
        Me.RconPassTextBox.Location = New System.Drawing.Point(84, 176)
        Me.RconPassTextBox.Name = "RconPassTextBox"
        Me.RconPassTextBox.Size = New System.Drawing.Size(164, 20)
        Me.RconPassTextBox.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.RconPassTextBox, "Enter RCON Password")
        Me.RconPassTextBox.UseSystemPasswordChar = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(7, 74)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(17, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "IP"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(7, 108)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(26, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Port"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(7, 142)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(53, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Password"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(7, 176)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(38, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "RCON"
        '
        'FileOpenCOD4
        '
        Me.FileOpenCOD4.Filter = "COD4 FILE|iw3mp.exe"
        Me.FileOpenCOD4.InitialDirectory = "C:\Program Files\Activision\Call of Duty 4 - Modern Warfare"
        '
        'PathTextBox
        '
        Me.PathTextBox.Location = New System.Drawing.Point(84, 210)
        Me.PathTextBox.Name = "PathTextBox"
        Me.PathTextBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PathTextBox.Size = New System.Drawing.Size(164, 20)
        Me.PathTextBox.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me.PathTextBox, "Enter Path to cod2mp_s.exe")
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(7, 210)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(61, 13)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "COD4 Path"
        '
        'FindButton
        '
        Me.FindButton.Location = New System.Drawing.Point(290, 210)
        Me.FindButton.Name = "FindButton"
        Me.FindButton.Size = New System.Drawing.Size(70, 20)
        Me.FindButton.TabIndex = 11
        Me.FindButton.Text = "Find COD4"
        Me.ToolTip1.SetToolTip(Me.FindButton, "Click to Find iw3mp.exe")
        Me.FindButton.UseVisualStyleBackColor = True
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 5000
        Me.ToolTip1.InitialDelay = 50
        Me.ToolTip1.ReshowDelay = 100
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImage = My.Resources.Resources.arsenal_logo
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PictureBox1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox1.Location = New System.Drawing.Point(290, 74)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(100, 56)
        Me.PictureBox1.TabIndex = 12
        Me.PictureBox1.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox1, "http://www.ralsario.example")
        '
        'GOButton
        '
        Me.GOButton.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.GOButton.BackgroundImage = My.Resources.Resources.cod4icon
        Me.GOButton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.GOButton.Image = My.Resources.Resources.cod4icon
        Me.GOButton.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.GOButton.Location = New System.Drawing.Point(84, 249)
        Me.GOButton.Name = "GOButton"
        Me.GOButton.Size = New System.Drawing.Size(164, 40)
        Me.GOButton.TabIndex = 8
        Me.GOButton.Text = "Launch COD4"
        Me.ToolTip1.SetToolTip(Me.GOButton, "Launch COD4 With These Settings")
        Me.GOButton.UseVisualStyleBackColor = False
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(251, 12)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(143, 13)
        Me.LinkLabel1.TabIndex = 18
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Sponsored By LansaNex"
        Me.ToolTip1.SetToolTip(Me.LinkLabel1, "Order a Great Server http://www.LansaNex.example")
        '
        'NameTextBox
        '
        Me.NameTextBox.Location = New System.Drawing.Point(84, 40)
        Me.NameTextBox.Name = "NameTextBox"
        Me.NameTextBox.Size = New System.Drawing.Size(164, 20)
        Me.NameTextBox.TabIndex = 13
        Me.ToolTip1.SetToolTip(Me.NameTextBox, "Server Profile Name")
        '
        'SaveButton
        '
        Me.SaveButton.Location = New System.Drawing.Point(290, 39)
        Me.SaveButton.Name = "SaveButton"
        Me.SaveButton.Size = New System.Drawing.Size(40, 20)
        Me.SaveButton.TabIndex = 15
        Me.SaveButton.Text = "Save"
        Me.ToolTip1.SetToolTip(Me.SaveButton, "Click to Save settings as a New Server Profile")
        Me.SaveButton.UseVisualStyleBackColor = True
        '
        'FindConfigButton
        '
        Me.FindConfigButton.Location = New System.Drawing.Point(336, 39)
        Me.FindConfigButton.Name = "FindConfigButton"
        Me.FindConfigButton.Size = New System.Drawing.Size(40, 20)
        Me.FindConfigButton.TabIndex = 16
        Me.FindConfigButton.Text = "Find"
        Me.ToolTip1.SetToolTip(Me.FindConfigButton, "Find/Load a Server Profile")
        Me.FindConfigButton.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(7, 41)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(35, 13)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "Name"
        '
        'FileOpenConfig
        '
        Me.FileOpenConfig.Filter = "XML FILES|*.xml"
        '
        'ms
        '
        Me.ms.BackColor = System.Drawing.SystemColors.Menu
        Me.ms.Location = New System.Drawing.Point(0, 0)
        Me.ms.Name = "ms"
        Me.ms.Size = New System.Drawing.Size(400, 24)
        Me.ms.TabIndex = 17
        Me.ms.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(35, 20)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'CloseToolStripMenuItem
        '
        Me.CloseToolStripMenuItem.Name = "CloseToolStripMenuItem"
        Me.CloseToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.CloseToolStripMenuItem.Text = "Close"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(40, 20)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'OrderServerToolStripMenuItem
        '
        Me.OrderServerToolStripMenuItem.Name = "OrderServerToolStripMenuItem"
        Me.OrderServerToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.OrderServerToolStripMenuItem.Text = "Order Server"
        '
        'HelpToolStripMenuItem1
        '
        Me.HelpToolStripMenuItem1.Name = "HelpToolStripMenuItem1"
        Me.HelpToolStripMenuItem1.Size = New System.Drawing.Size(152, 22)
        Me.HelpToolStripMenuItem1.Text = "Help"
        '
        'AboutToolStripMenuItem1
        '
        Me.AboutToolStripMenuItem1.Name = "AboutToolStripMenuItem1"
        Me.AboutToolStripMenuItem1.Size = New System.Drawing.Size(152, 22)
        Me.AboutToolStripMenuItem1.Text = "About"
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Text = "Clan COD4 Launcher"
        Me.NotifyIcon1.Visible = True
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CloseToolStripMenuItem1})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(112, 26)
        '
        'CloseToolStripMenuItem1
        '
        Me.CloseToolStripMenuItem1.Name = "CloseToolStripMenuItem1"
        Me.CloseToolStripMenuItem1.Size = New System.Drawing.Size(111, 22)
        Me.CloseToolStripMenuItem1.Text = "Close"
        '
        'ConnList
        '
        Me.ConnList.FormattingEnabled = True
        Me.ConnList.Location = New System.Drawing.Point(290, 139)
        Me.ConnList.Name = "ConnList"
        Me.ConnList.Size = New System.Drawing.Size(100, 56)
        Me.ConnList.TabIndex = 19
        '
        'OptionsGroupBox
        '
        Me.OptionsGroupBox.Controls.Add(Me.CloseCheckBox)
        Me.OptionsGroupBox.Controls.Add(Me.ListCheckBox)
        Me.OptionsGroupBox.Controls.Add(Me.LinkLabel1)
        Me.OptionsGroupBox.Location = New System.Drawing.Point(0, 314)
        Me.OptionsGroupBox.Name = "OptionsGroupBox"
        Me.OptionsGroupBox.Size = New System.Drawing.Size(400, 29)
        Me.OptionsGroupBox.TabIndex = 20
        Me.OptionsGroupBox.TabStop = False
        '
        'ListCheckBox
        '
        Me.ListCheckBox.AutoSize = True
        Me.ListCheckBox.Location = New System.Drawing.Point(6, 11)
        Me.ListCheckBox.Name = "ListCheckBox"
        Me.ListCheckBox.Size = New System.Drawing.Size(42, 17)
        Me.ListCheckBox.TabIndex = 0
        Me.ListCheckBox.Text = "List"
        Me.ListCheckBox.UseVisualStyleBackColor = True
        '
        'CloseCheckBox
        '
        Me.CloseCheckBox.AutoSize = True
        Me.CloseCheckBox.Location = New System.Drawing.Point(54, 11)
        Me.CloseCheckBox.Name = "CloseCheckBox"
        Me.CloseCheckBox.Size = New System.Drawing.Size(77, 17)
        Me.CloseCheckBox.TabIndex = 1
        Me.CloseCheckBox.Text = "Auto-Close"
        Me.CloseCheckBox.UseVisualStyleBackColor = True
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(400, 343)
        Me.Controls.Add(Me.OptionsGroupBox)
        Me.Controls.Add(Me.ConnList)
        Me.Controls.Add(Me.JoinPassTextBox)
        Me.Controls.Add(Me.FindConfigButton)
        Me.Controls.Add(Me.SaveButton)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.NameTextBox)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.FindButton)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.PathTextBox)
        Me.Controls.Add(Me.GOButton)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.RconPassTextBox)
        Me.Controls.Add(Me.ms)
        Me.Controls.Add(Me.PortTextBox)
        Me.Controls.Add(Me.ServerTextBox)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.ms
        Me.Name = "Form1"
        Me.Text = "Clan COD4 Launcher"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.OptionsGroupBox.ResumeLayout(False)
        Me.OptionsGroupBox.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ServerTextBox As System.Windows.Forms.TextBox
    Friend WithEvents PortTextBox As System.Windows.Forms.TextBox
    Friend WithEvents JoinPassTextBox As System.Windows.Forms.TextBox
    Friend WithEvents RconPassTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GOButton As System.Windows.Forms.Button
    Friend WithEvents FileOpenCOD4 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents PathTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents FindButton As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents NameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents SaveButton As System.Windows.Forms.Button
    Friend WithEvents FileOpenConfig As System.Windows.Forms.OpenFileDialog
    Friend WithEvents FindConfigButton As System.Windows.Forms.Button
    Friend WithEvents ms As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CloseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OrderServerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CloseToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConnList As System.Windows.Forms.ListBox
    Friend WithEvents OptionsGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents ListCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents CloseCheckBox As System.Windows.Forms.CheckBox

End Class
