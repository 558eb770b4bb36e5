<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EltaTor_OS
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EltaTor_OS))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShutDownToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RebootToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutEltaTorOSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AppsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NotePadToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InternetToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CalculatorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MediaPlayerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PicViewerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExplorerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BlackJackToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ButtonGameToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HangmanToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PaintToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TaskManagerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ErrorGen10EltaTorOSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TheLabyrinthToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.JDVDToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SndRecToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EltaTorAntiVirusVbToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UpSideDownTextToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShowTaskbarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HideTaskbarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ThemesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChangeDesktopBackgroundToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SidebarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TextToSpeechToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FullScreenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WindowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Button20 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Button42 = New System.Windows.Forms.Button()
        Me.ShapeContainer2 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.LineShape3 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.LineShape5 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.FontDialog1 = New System.Windows.Forms.FontDialog()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.PrintForm1 = New Microsoft.VisualBasic.PowerPacks.Printing.PrintForm(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Button14 = New System.Windows.Forms.Button()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.Button22 = New System.Windows.Forms.Button()
        Me.Button19 = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.AxWindowsMediaPlayer1 = New AxWMPLib.AxWindowsMediaPlayer()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Button17 = New System.Windows.Forms.Button()
        Me.Button16 = New System.Windows.Forms.Button()
        Me.Button15 = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Button26 = New System.Windows.Forms.Button()
        Me.Button25 = New System.Windows.Forms.Button()
        Me.Button23 = New System.Windows.Forms.Button()
        Me.Button18 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Button41 = New System.Windows.Forms.Button()
        Me.Button39 = New System.Windows.Forms.Button()
        Me.Button29 = New System.Windows.Forms.Button()
        Me.Button28 = New System.Windows.Forms.Button()
        Me.Button27 = New System.Windows.Forms.Button()
        Me.Button24 = New System.Windows.Forms.Button()
        Me.Button21 = New System.Windows.Forms.Button()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Button38 = New System.Windows.Forms.Button()
        Me.Button37 = New System.Windows.Forms.Button()
        Me.Button36 = New System.Windows.Forms.Button()
        Me.Button35 = New System.Windows.Forms.Button()
        Me.Button34 = New System.Windows.Forms.Button()
        Me.Button33 = New System.Windows.Forms.Button()
        Me.Button32 = New System.Windows.Forms.Button()
        Me.Button31 = New System.Windows.Forms.Button()
        Me.Button30 = New System.Windows.Forms.Button()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser()
        Me.Button40 = New System.Windows.Forms.Button()
        Me.ShapeContainer3 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.MenuStrip1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.AxWindowsMediaPlayer1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.Color.DodgerBlue
        Me.MenuStrip1.BackgroundImage = CType(resources.GetObject("MenuStrip1.BackgroundImage"), System.Drawing.Image)
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.HelpToolStripMenuItem, Me.AppsToolStripMenuItem, Me.ToolsToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1440, 24)
        Me.MenuStrip1.TabIndex = 1
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ShutDownToolStripMenuItem, Me.RebootToolStripMenuItem})
        Me.FileToolStripMenuItem.ForeColor = System.Drawing.Color.GhostWhite
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'ShutDownToolStripMenuItem
        '
        Me.ShutDownToolStripMenuItem.Name = "ShutDownToolStripMenuItem"
        Me.ShutDownToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
        Me.ShutDownToolStripMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.ShutDownToolStripMenuItem.Text = "Shut down "
        '
        'RebootToolStripMenuItem
        '
        Me.RebootToolStripMenuItem.Name = "RebootToolStripMenuItem"
        Me.RebootToolStripMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.RebootToolStripMenuItem.Text = "Reboot"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutEltaTorOSToolStripMenuItem})
        Me.HelpToolStripMenuItem.ForeColor = System.Drawing.Color.GhostWhite
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'AboutEltaTorOSToolStripMenuItem
        '
        Me.AboutEltaTorOSToolStripMenuItem.Name = "AboutEltaTorOSToolStripMenuItem"
        Me.AboutEltaTorOSToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.AboutEltaTorOSToolStripMenuItem.Text = "About EltaTor OS"
        '
        'AppsToolStripMenuItem
        '
        Me.AppsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NotePadToolStripMenuItem, Me.InternetToolStripMenuItem, Me.CalculatorToolStripMenuItem, Me.MediaPlayerToolStripMenuItem, Me.PicViewerToolStripMenuItem, Me.ExplorerToolStripMenuItem, Me.BlackJackToolStripMenuItem, Me.ButtonGameToolStripMenuItem, Me.HangmanToolStripMenuItem, Me.PaintToolStripMenuItem, Me.TaskManagerToolStripMenuItem, Me.ErrorGen10EltaTorOSToolStripMenuItem, Me.TheLabyrinthToolStripMenuItem, Me.JDVDToolStripMenuItem, Me.SndRecToolStripMenuItem, Me.EltaTorAntiVirusVbToolStripMenuItem, Me.UpSideDownTextToolStripMenuItem})
        Me.AppsToolStripMenuItem.ForeColor = System.Drawing.Color.GhostWhite
        Me.AppsToolStripMenuItem.Image = CType(resources.GetObject("AppsToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AppsToolStripMenuItem.Name = "AppsToolStripMenuItem"
        Me.AppsToolStripMenuItem.Size = New System.Drawing.Size(133, 20)
        Me.AppsToolStripMenuItem.Text = "EltaTor Apps Menu"
        '
        'NotePadToolStripMenuItem
        '
        Me.NotePadToolStripMenuItem.Name = "NotePadToolStripMenuItem"
        Me.NotePadToolStripMenuItem.Size = New System.Drawing.Size(211, 22)
        Me.NotePadToolStripMenuItem.Text = "Note Pad"
        '
        'InternetToolStripMenuItem
        '
        Me.InternetToolStripMenuItem.Name = "InternetToolStripMenuItem"
        Me.InternetToolStripMenuItem.Size = New System.Drawing.Size(211, 22)
        Me.InternetToolStripMenuItem.Text = "Internet"
        '
        'CalculatorToolStripMenuItem
        '
        Me.CalculatorToolStripMenuItem.Name = "CalculatorToolStripMenuItem"
        Me.CalculatorToolStripMenuItem.Size = New System.Drawing.Size(211, 22)
        Me.CalculatorToolStripMenuItem.Text = "Calculator"
        '
        'MediaPlayerToolStripMenuItem
        '
        Me.MediaPlayerToolStripMenuItem.Name = "MediaPlayerToolStripMenuItem"
        Me.MediaPlayerToolStripMenuItem.Size = New System.Drawing.Size(211, 22)
        Me.MediaPlayerToolStripMenuItem.Text = "Media Player"
        '
        'PicViewerToolStripMenuItem
        '
        Me.PicViewerToolStripMenuItem.Name = "PicViewerToolStripMenuItem"
        Me.PicViewerToolStripMenuItem.Size = New System.Drawing.Size(211, 22)
        Me.PicViewerToolStripMenuItem.Text = "Pic Viewer"
        '
        'ExplorerToolStripMenuItem
        '
        Me.ExplorerToolStripMenuItem.Name = "ExplorerToolStripMenuItem"
        Me.ExplorerToolStripMenuItem.Size = New System.Drawing.Size(211, 22)
        Me.ExplorerToolStripMenuItem.Text = "Explorer"
        '
        'BlackJackToolStripMenuItem
        '
        Me.BlackJackToolStripMenuItem.Name = "BlackJackToolStripMenuItem"
        Me.BlackJackToolStripMenuItem.Size = New System.Drawing.Size(211, 22)
        Me.BlackJackToolStripMenuItem.Text = "Black Jack"
        '
        'ButtonGameToolStripMenuItem
        '
        Me.ButtonGameToolStripMenuItem.Name = "ButtonGameToolStripMenuItem"
        Me.ButtonGameToolStripMenuItem.Size = New System.Drawing.Size(211, 22)
        Me.ButtonGameToolStripMenuItem.Text = "Button Game"
        '
        'HangmanToolStripMenuItem
        '
        Me.HangmanToolStripMenuItem.Name = "HangmanToolStripMenuItem"
        Me.HangmanToolStripMenuItem.Size = New System.Drawing.Size(211, 22)
        Me.HangmanToolStripMenuItem.Text = "Hangman"
        '
        'PaintToolStripMenuItem
        '
        Me.PaintToolStripMenuItem.Name = "PaintToolStripMenuItem"
        Me.PaintToolStripMenuItem.Size = New System.Drawing.Size(211, 22)
        Me.PaintToolStripMenuItem.Text = "Paint"
        '
        'TaskManagerToolStripMenuItem
        '
        Me.TaskManagerToolStripMenuItem.Name = "TaskManagerToolStripMenuItem"
        Me.TaskManagerToolStripMenuItem.Size = New System.Drawing.Size(211, 22)
        Me.TaskManagerToolStripMenuItem.Text = "Task Manager"
        '
        'ErrorGen10EltaTorOSToolStripMenuItem
        '
        Me.ErrorGen10EltaTorOSToolStripMenuItem.Name = "ErrorGen10EltaTorOSToolStripMenuItem"
        Me.ErrorGen10EltaTorOSToolStripMenuItem.Size = New System.Drawing.Size(211, 22)
        Me.ErrorGen10EltaTorOSToolStripMenuItem.Text = "Error Gen 1.0 (EltaTor OS)"
        '
        'TheLabyrinthToolStripMenuItem
        '
        Me.TheLabyrinthToolStripMenuItem.Name = "TheLabyrinthToolStripMenuItem"
        Me.TheLabyrinthToolStripMenuItem.Size = New System.Drawing.Size(211, 22)
        Me.TheLabyrinthToolStripMenuItem.Text = "The Labyrinth"
        '
        'JDVDToolStripMenuItem
        '
        Me.JDVDToolStripMenuItem.Name = "JDVDToolStripMenuItem"
        Me.JDVDToolStripMenuItem.Size = New System.Drawing.Size(211, 22)
        Me.JDVDToolStripMenuItem.Text = "J-FlashPlayer"
        '
        'SndRecToolStripMenuItem
        '
        Me.SndRecToolStripMenuItem.Name = "SndRecToolStripMenuItem"
        Me.SndRecToolStripMenuItem.Size = New System.Drawing.Size(211, 22)
        Me.SndRecToolStripMenuItem.Text = "Snd Rec (Sound Recorder)"
        '
        'EltaTorAntiVirusVbToolStripMenuItem
        '
        Me.EltaTorAntiVirusVbToolStripMenuItem.Name = "EltaTorAntiVirusVbToolStripMenuItem"
        Me.EltaTorAntiVirusVbToolStripMenuItem.Size = New System.Drawing.Size(211, 22)
        Me.EltaTorAntiVirusVbToolStripMenuItem.Text = "EltaTor Anti Virus Vb"
        '
        'UpSideDownTextToolStripMenuItem
        '
        Me.UpSideDownTextToolStripMenuItem.Name = "UpSideDownTextToolStripMenuItem"
        Me.UpSideDownTextToolStripMenuItem.Size = New System.Drawing.Size(211, 22)
        Me.UpSideDownTextToolStripMenuItem.Text = "Up Side Down Text"
        '
        'ToolsToolStripMenuItem
        '
        Me.ToolsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ShowTaskbarToolStripMenuItem, Me.HideTaskbarToolStripMenuItem, Me.ThemesToolStripMenuItem, Me.ChangeDesktopBackgroundToolStripMenuItem1, Me.SidebarToolStripMenuItem, Me.TextToSpeechToolStripMenuItem, Me.FullScreenToolStripMenuItem})
        Me.ToolsToolStripMenuItem.ForeColor = System.Drawing.Color.GhostWhite
        Me.ToolsToolStripMenuItem.Name = "ToolsToolStripMenuItem"
        Me.ToolsToolStripMenuItem.Size = New System.Drawing.Size(48, 20)
        Me.ToolsToolStripMenuItem.Text = "Tools"
        '
        'ShowTaskbarToolStripMenuItem
        '
        Me.ShowTaskbarToolStripMenuItem.Name = "ShowTaskbarToolStripMenuItem"
        Me.ShowTaskbarToolStripMenuItem.Size = New System.Drawing.Size(228, 22)
        Me.ShowTaskbarToolStripMenuItem.Text = "Show Taskbar"
        '
        'HideTaskbarToolStripMenuItem
        '
        Me.HideTaskbarToolStripMenuItem.Name = "HideTaskbarToolStripMenuItem"
        Me.HideTaskbarToolStripMenuItem.Size = New System.Drawing.Size(228, 22)
        Me.HideTaskbarToolStripMenuItem.Text = "Hide Taskbar"
        '
        'ThemesToolStripMenuItem
        '
        Me.ThemesToolStripMenuItem.Name = "ThemesToolStripMenuItem"
        Me.ThemesToolStripMenuItem.Size = New System.Drawing.Size(228, 22)
        Me.ThemesToolStripMenuItem.Text = "Themes"
        '
        'ChangeDesktopBackgroundToolStripMenuItem1
        '
        Me.ChangeDesktopBackgroundToolStripMenuItem1.Name = "ChangeDesktopBackgroundToolStripMenuItem1"
        Me.ChangeDesktopBackgroundToolStripMenuItem1.Size = New System.Drawing.Size(228, 22)
        Me.ChangeDesktopBackgroundToolStripMenuItem1.Text = "Change Desktop Background"
        '
        'SidebarToolStripMenuItem
        '
        Me.SidebarToolStripMenuItem.Name = "SidebarToolStripMenuItem"
        Me.SidebarToolStripMenuItem.Size = New System.Drawing.Size(228, 22)
        Me.SidebarToolStripMenuItem.Text = "Sidebar"
        '
        'TextToSpeechToolStripMenuItem
        '
        Me.TextToSpeechToolStripMenuItem.Name = "TextToSpeechToolStripMenuItem"
        Me.TextToSpeechToolStripMenuItem.Size = New System.Drawing.Size(228, 22)
        Me.TextToSpeechToolStripMenuItem.Text = "Text To Speech"
        '
        'FullScreenToolStripMenuItem
        '
        Me.FullScreenToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.WindowToolStripMenuItem, Me.ToolStripMenuItem2})
        Me.FullScreenToolStripMenuItem.Name = "FullScreenToolStripMenuItem"
        Me.FullScreenToolStripMenuItem.Size = New System.Drawing.Size(228, 22)
        Me.FullScreenToolStripMenuItem.Text = "Size"
        '
        'WindowToolStripMenuItem
        '
        Me.WindowToolStripMenuItem.Name = "WindowToolStripMenuItem"
        Me.WindowToolStripMenuItem.Size = New System.Drawing.Size(119, 22)
        Me.WindowToolStripMenuItem.Text = "Window"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(119, 22)
        Me.ToolStripMenuItem2.Text = "1440,900"
        '
        'Button20
        '
        Me.Button20.BackColor = System.Drawing.Color.DodgerBlue
        Me.Button20.Font = New System.Drawing.Font("Segoe Print", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button20.Image = CType(resources.GetObject("Button20.Image"), System.Drawing.Image)
        Me.Button20.Location = New System.Drawing.Point(0, -3)
        Me.Button20.Name = "Button20"
        Me.Button20.Size = New System.Drawing.Size(188, 40)
        Me.Button20.TabIndex = 0
        Me.Button20.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe Print", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(3, 42)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(163, 23)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "EltaTor Wizard OS 1.0 "
        '
        'Button13
        '
        Me.Button13.BackColor = System.Drawing.Color.DodgerBlue
        Me.Button13.Location = New System.Drawing.Point(2, 317)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(176, 22)
        Me.Button13.TabIndex = 17
        Me.Button13.Text = "Hangman"
        Me.Button13.UseVisualStyleBackColor = False
        '
        'Button12
        '
        Me.Button12.BackColor = System.Drawing.Color.DodgerBlue
        Me.Button12.Location = New System.Drawing.Point(3, 95)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(169, 22)
        Me.Button12.TabIndex = 16
        Me.Button12.Text = "Button Game"
        Me.Button12.UseVisualStyleBackColor = False
        '
        'Button11
        '
        Me.Button11.BackColor = System.Drawing.Color.DodgerBlue
        Me.Button11.ForeColor = System.Drawing.Color.Black
        Me.Button11.Location = New System.Drawing.Point(3, 434)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(171, 22)
        Me.Button11.TabIndex = 6
        Me.Button11.Text = "Rock Paper Scissors"
        Me.Button11.UseVisualStyleBackColor = False
        '
        'Button10
        '
        Me.Button10.BackColor = System.Drawing.Color.DodgerBlue
        Me.Button10.Location = New System.Drawing.Point(5, 68)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(172, 21)
        Me.Button10.TabIndex = 21
        Me.Button10.Text = "Black Jack"
        Me.Button10.UseVisualStyleBackColor = False
        '
        'Button9
        '
        Me.Button9.BackColor = System.Drawing.Color.DodgerBlue
        Me.Button9.Location = New System.Drawing.Point(-2, 487)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(173, 23)
        Me.Button9.TabIndex = 20
        Me.Button9.Text = "Shut Down EltaTor OS"
        Me.Button9.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.DodgerBlue
        Me.Button1.Location = New System.Drawing.Point(9, 374)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(171, 23)
        Me.Button1.TabIndex = 19
        Me.Button1.Text = "Explorer"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Button7
        '
        Me.Button7.BackColor = System.Drawing.Color.DodgerBlue
        Me.Button7.Location = New System.Drawing.Point(1, 403)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(182, 23)
        Me.Button7.TabIndex = 17
        Me.Button7.Text = "Paint"
        Me.Button7.UseVisualStyleBackColor = False
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.Color.DodgerBlue
        Me.Button6.Location = New System.Drawing.Point(4, 201)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(182, 23)
        Me.Button6.TabIndex = 16
        Me.Button6.Text = "Pic Viewer"
        Me.Button6.UseVisualStyleBackColor = False
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.DodgerBlue
        Me.Button5.Location = New System.Drawing.Point(3, 230)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(182, 23)
        Me.Button5.TabIndex = 15
        Me.Button5.Text = "Media Player"
        Me.Button5.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.DodgerBlue
        Me.Button2.Location = New System.Drawing.Point(2, 259)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(179, 23)
        Me.Button2.TabIndex = 14
        Me.Button2.Text = "Calculator"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.DodgerBlue
        Me.Button3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.Location = New System.Drawing.Point(2, 345)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(179, 23)
        Me.Button3.TabIndex = 4
        Me.Button3.Text = "Note Pad"
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.DodgerBlue
        Me.Button4.Location = New System.Drawing.Point(2, 288)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(179, 23)
        Me.Button4.TabIndex = 4
        Me.Button4.Text = "Internet"
        Me.Button4.UseVisualStyleBackColor = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.DodgerBlue
        Me.Panel2.BackgroundImage = CType(resources.GetObject("Panel2.BackgroundImage"), System.Drawing.Image)
        Me.Panel2.Controls.Add(Me.Button42)
        Me.Panel2.Controls.Add(Me.Button20)
        Me.Panel2.Controls.Add(Me.ShapeContainer2)
        Me.Panel2.Location = New System.Drawing.Point(2, 847)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1437, 37)
        Me.Panel2.TabIndex = 4
        '
        'Button42
        '
        Me.Button42.Location = New System.Drawing.Point(203, 3)
        Me.Button42.Name = "Button42"
        Me.Button42.Size = New System.Drawing.Size(139, 19)
        Me.Button42.TabIndex = 25
        Me.Button42.Text = "Hide Taskbar"
        Me.Button42.UseVisualStyleBackColor = True
        '
        'ShapeContainer2
        '
        Me.ShapeContainer2.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer2.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer2.Name = "ShapeContainer2"
        Me.ShapeContainer2.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape3})
        Me.ShapeContainer2.Size = New System.Drawing.Size(1437, 37)
        Me.ShapeContainer2.TabIndex = 6
        Me.ShapeContainer2.TabStop = False
        '
        'LineShape3
        '
        Me.LineShape3.Name = "LineShape3"
        Me.LineShape3.X1 = 0
        Me.LineShape3.X2 = 116
        Me.LineShape3.Y1 = 0
        Me.LineShape3.Y2 = -2
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.GhostWhite
        Me.Label7.Location = New System.Drawing.Point(997, 8)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(41, 15)
        Me.Label7.TabIndex = 23
        Me.Label7.Text = "Label7"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Comic Sans MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.GhostWhite
        Me.Label6.Location = New System.Drawing.Point(1123, 7)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(41, 15)
        Me.Label6.TabIndex = 22
        Me.Label6.Text = "Label6"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.ForeColor = System.Drawing.Color.GhostWhite
        Me.Label5.Location = New System.Drawing.Point(961, 11)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(30, 13)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Date"
        '
        'LineShape5
        '
        Me.LineShape5.Name = "LineShape5"
        Me.LineShape5.X1 = 1256
        Me.LineShape5.X2 = 1257
        Me.LineShape5.Y1 = 2
        Me.LineShape5.Y2 = 23
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'PrintForm1
        '
        Me.PrintForm1.DocumentName = "document"
        Me.PrintForm1.Form = Me
        Me.PrintForm1.PrintAction = System.Drawing.Printing.PrintAction.PrintToPrinter
        Me.PrintForm1.PrinterSettings = CType(resources.GetObject("PrintForm1.PrinterSettings"), System.Drawing.Printing.PrinterSettings)
        Me.PrintForm1.PrintFileName = Nothing
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'Button14
        '
        Me.Button14.BackColor = System.Drawing.Color.DodgerBlue
        Me.Button14.Location = New System.Drawing.Point(7, 146)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(173, 23)
        Me.Button14.TabIndex = 6
        Me.Button14.Text = "Sidebar"
        Me.Button14.UseVisualStyleBackColor = False
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.DodgerBlue
        Me.Panel3.Controls.Add(Me.DateTimePicker1)
        Me.Panel3.Controls.Add(Me.Button22)
        Me.Panel3.Controls.Add(Me.Button19)
        Me.Panel3.Controls.Add(Me.Label12)
        Me.Panel3.Controls.Add(Me.Label11)
        Me.Panel3.Controls.Add(Me.AxWindowsMediaPlayer1)
        Me.Panel3.Controls.Add(Me.PictureBox1)
        Me.Panel3.Controls.Add(Me.TextBox1)
        Me.Panel3.Controls.Add(Me.Label10)
        Me.Panel3.Controls.Add(Me.Label9)
        Me.Panel3.Controls.Add(Me.Label8)
        Me.Panel3.Controls.Add(Me.Button17)
        Me.Panel3.Controls.Add(Me.Button16)
        Me.Panel3.Controls.Add(Me.Button15)
        Me.Panel3.Location = New System.Drawing.Point(1144, 24)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(292, 786)
        Me.Panel3.TabIndex = 7
        Me.Panel3.Visible = False
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.Location = New System.Drawing.Point(23, 733)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(213, 20)
        Me.DateTimePicker1.TabIndex = 14
        '
        'Button22
        '
        Me.Button22.BackColor = System.Drawing.Color.DodgerBlue
        Me.Button22.Location = New System.Drawing.Point(12, 759)
        Me.Button22.Name = "Button22"
        Me.Button22.Size = New System.Drawing.Size(263, 23)
        Me.Button22.TabIndex = 13
        Me.Button22.Text = "Change Background Color of Sidebar"
        Me.Button22.UseVisualStyleBackColor = False
        '
        'Button19
        '
        Me.Button19.BackColor = System.Drawing.Color.DodgerBlue
        Me.Button19.Location = New System.Drawing.Point(228, 353)
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(61, 23)
        Me.Button19.TabIndex = 12
        Me.Button19.Text = "Browse"
        Me.Button19.UseVisualStyleBackColor = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Segoe Print", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Red
        Me.Label12.Location = New System.Drawing.Point(18, 694)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(50, 28)
        Me.Label12.TabIndex = 10
        Me.Label12.Text = "Date"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Segoe Print", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Red
        Me.Label11.Location = New System.Drawing.Point(18, 668)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(52, 28)
        Me.Label11.TabIndex = 9
        Me.Label11.Text = "Time"
        '
        'AxWindowsMediaPlayer1
        '
        Me.AxWindowsMediaPlayer1.Enabled = True
        Me.AxWindowsMediaPlayer1.Location = New System.Drawing.Point(0, 382)
        Me.AxWindowsMediaPlayer1.Name = "AxWindowsMediaPlayer1"
        Me.AxWindowsMediaPlayer1.OcxState = CType(resources.GetObject("AxWindowsMediaPlayer1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxWindowsMediaPlayer1.Size = New System.Drawing.Size(300, 283)
        Me.AxWindowsMediaPlayer1.TabIndex = 8
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox1.Location = New System.Drawing.Point(3, 85)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(286, 185)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 7
        Me.PictureBox1.TabStop = False
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(4, 36)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(173, 20)
        Me.TextBox1.TabIndex = 6
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.Color.Red
        Me.Label10.Location = New System.Drawing.Point(2, 353)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(68, 13)
        Me.Label10.TabIndex = 5
        Me.Label10.Text = "Media Player"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.Color.Red
        Me.Label9.Location = New System.Drawing.Point(19, 62)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(88, 13)
        Me.Label9.TabIndex = 4
        Me.Label9.Text = "Quick Pic Viewer"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Segoe Print", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Red
        Me.Label8.Location = New System.Drawing.Point(18, 7)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(102, 28)
        Me.Label8.TabIndex = 3
        Me.Label8.Text = "My Sidebar"
        '
        'Button17
        '
        Me.Button17.BackColor = System.Drawing.Color.DodgerBlue
        Me.Button17.Location = New System.Drawing.Point(135, 57)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(57, 23)
        Me.Button17.TabIndex = 2
        Me.Button17.Text = "Browse"
        Me.Button17.UseVisualStyleBackColor = False
        '
        'Button16
        '
        Me.Button16.BackColor = System.Drawing.Color.DodgerBlue
        Me.Button16.Location = New System.Drawing.Point(183, 36)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(97, 23)
        Me.Button16.TabIndex = 1
        Me.Button16.Text = "Change Name"
        Me.Button16.UseVisualStyleBackColor = False
        '
        'Button15
        '
        Me.Button15.Image = CType(resources.GetObject("Button15.Image"), System.Drawing.Image)
        Me.Button15.Location = New System.Drawing.Point(235, 5)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(44, 30)
        Me.Button15.TabIndex = 0
        Me.Button15.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(0, 12)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(66, 13)
        Me.Label2.TabIndex = 24
        Me.Label2.Text = "Super Surfer"
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(143, 28)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(894, 20)
        Me.TextBox2.TabIndex = 21
        '
        'Button26
        '
        Me.Button26.Location = New System.Drawing.Point(1040, 33)
        Me.Button26.Name = "Button26"
        Me.Button26.Size = New System.Drawing.Size(32, 23)
        Me.Button26.TabIndex = 20
        Me.Button26.Text = "Go"
        Me.Button26.UseVisualStyleBackColor = True
        '
        'Button25
        '
        Me.Button25.Location = New System.Drawing.Point(56, 28)
        Me.Button25.Name = "Button25"
        Me.Button25.Size = New System.Drawing.Size(52, 23)
        Me.Button25.TabIndex = 19
        Me.Button25.Text = "Reload"
        Me.Button25.UseVisualStyleBackColor = True
        '
        'Button23
        '
        Me.Button23.Location = New System.Drawing.Point(114, 28)
        Me.Button23.Name = "Button23"
        Me.Button23.Size = New System.Drawing.Size(23, 23)
        Me.Button23.TabIndex = 18
        Me.Button23.Text = "X"
        Me.Button23.UseVisualStyleBackColor = True
        '
        'Button18
        '
        Me.Button18.Location = New System.Drawing.Point(30, 28)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(20, 23)
        Me.Button18.TabIndex = 17
        Me.Button18.Text = ">"
        Me.Button18.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(3, 28)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(21, 23)
        Me.Button8.TabIndex = 16
        Me.Button8.Text = "<"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.DodgerBlue
        Me.Panel4.Controls.Add(Me.Button41)
        Me.Panel4.Controls.Add(Me.Button39)
        Me.Panel4.Controls.Add(Me.Button29)
        Me.Panel4.Controls.Add(Me.Button28)
        Me.Panel4.Controls.Add(Me.Button27)
        Me.Panel4.Controls.Add(Me.Label1)
        Me.Panel4.Controls.Add(Me.Button24)
        Me.Panel4.Controls.Add(Me.Button11)
        Me.Panel4.Controls.Add(Me.Button12)
        Me.Panel4.Controls.Add(Me.Button1)
        Me.Panel4.Controls.Add(Me.Button9)
        Me.Panel4.Controls.Add(Me.Button21)
        Me.Panel4.Controls.Add(Me.Button3)
        Me.Panel4.Controls.Add(Me.Button10)
        Me.Panel4.Controls.Add(Me.Button14)
        Me.Panel4.Controls.Add(Me.Button13)
        Me.Panel4.Controls.Add(Me.Button4)
        Me.Panel4.Controls.Add(Me.Button2)
        Me.Panel4.Controls.Add(Me.Button5)
        Me.Panel4.Controls.Add(Me.Button7)
        Me.Panel4.Controls.Add(Me.Button6)
        Me.Panel4.Location = New System.Drawing.Point(1, 205)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(185, 606)
        Me.Panel4.TabIndex = 8
        Me.Panel4.Visible = False
        '
        'Button41
        '
        Me.Button41.Location = New System.Drawing.Point(5, 574)
        Me.Button41.Name = "Button41"
        Me.Button41.Size = New System.Drawing.Size(171, 23)
        Me.Button41.TabIndex = 26
        Me.Button41.Text = "Super Surfer"
        Me.Button41.UseVisualStyleBackColor = True
        '
        'Button39
        '
        Me.Button39.Location = New System.Drawing.Point(7, 545)
        Me.Button39.Name = "Button39"
        Me.Button39.Size = New System.Drawing.Size(164, 23)
        Me.Button39.TabIndex = 26
        Me.Button39.Text = "The Labyrinth"
        Me.Button39.UseVisualStyleBackColor = True
        '
        'Button29
        '
        Me.Button29.Location = New System.Drawing.Point(7, 518)
        Me.Button29.Name = "Button29"
        Me.Button29.Size = New System.Drawing.Size(164, 23)
        Me.Button29.TabIndex = 25
        Me.Button29.Text = "Change Theme"
        Me.Button29.UseVisualStyleBackColor = True
        '
        'Button28
        '
        Me.Button28.BackColor = System.Drawing.Color.DodgerBlue
        Me.Button28.Location = New System.Drawing.Point(7, 458)
        Me.Button28.Name = "Button28"
        Me.Button28.Size = New System.Drawing.Size(164, 23)
        Me.Button28.TabIndex = 24
        Me.Button28.Text = "Error Gen"
        Me.Button28.UseVisualStyleBackColor = False
        '
        'Button27
        '
        Me.Button27.BackColor = System.Drawing.Color.DodgerBlue
        Me.Button27.Location = New System.Drawing.Point(11, 172)
        Me.Button27.Name = "Button27"
        Me.Button27.Size = New System.Drawing.Size(161, 23)
        Me.Button27.TabIndex = 24
        Me.Button27.Text = "Task Manager"
        Me.Button27.UseVisualStyleBackColor = False
        '
        'Button24
        '
        Me.Button24.BackColor = System.Drawing.Color.DodgerBlue
        Me.Button24.Location = New System.Drawing.Point(5, 123)
        Me.Button24.Name = "Button24"
        Me.Button24.Size = New System.Drawing.Size(176, 20)
        Me.Button24.TabIndex = 23
        Me.Button24.Text = "Change Background Image"
        Me.Button24.UseVisualStyleBackColor = False
        '
        'Button21
        '
        Me.Button21.BackColor = System.Drawing.Color.DodgerBlue
        Me.Button21.Image = CType(resources.GetObject("Button21.Image"), System.Drawing.Image)
        Me.Button21.Location = New System.Drawing.Point(7, 7)
        Me.Button21.Name = "Button21"
        Me.Button21.Size = New System.Drawing.Size(169, 22)
        Me.Button21.TabIndex = 16
        Me.Button21.UseVisualStyleBackColor = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.GhostWhite
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(0, 24)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(1440, 876)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 23
        Me.PictureBox2.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Button38)
        Me.Panel1.Controls.Add(Me.Button37)
        Me.Panel1.Controls.Add(Me.Button36)
        Me.Panel1.Controls.Add(Me.Button35)
        Me.Panel1.Controls.Add(Me.Button34)
        Me.Panel1.Controls.Add(Me.Button33)
        Me.Panel1.Controls.Add(Me.Button32)
        Me.Panel1.Controls.Add(Me.Button31)
        Me.Panel1.Controls.Add(Me.Button30)
        Me.Panel1.Location = New System.Drawing.Point(1, 24)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1088, 51)
        Me.Panel1.TabIndex = 24
        Me.Panel1.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(3, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(318, 39)
        Me.Label3.TabIndex = 35
        Me.Label3.Text = "Please Select A Theme. " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Click on a button to preview a t" & _
            "heme if you want to go back to the" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "previous theme click on that t" & _
            "heme."
        '
        'Button38
        '
        Me.Button38.Location = New System.Drawing.Point(1039, 3)
        Me.Button38.Name = "Button38"
        Me.Button38.Size = New System.Drawing.Size(34, 23)
        Me.Button38.TabIndex = 34
        Me.Button38.Text = "X"
        Me.Button38.UseVisualStyleBackColor = True
        '
        'Button37
        '
        Me.Button37.Location = New System.Drawing.Point(327, 7)
        Me.Button37.Name = "Button37"
        Me.Button37.Size = New System.Drawing.Size(75, 23)
        Me.Button37.TabIndex = 33
        Me.Button37.Text = "Orange"
        Me.Button37.UseVisualStyleBackColor = True
        '
        'Button36
        '
        Me.Button36.Location = New System.Drawing.Point(489, 7)
        Me.Button36.Name = "Button36"
        Me.Button36.Size = New System.Drawing.Size(75, 23)
        Me.Button36.TabIndex = 32
        Me.Button36.Text = "Yellow"
        Me.Button36.UseVisualStyleBackColor = True
        '
        'Button35
        '
        Me.Button35.Location = New System.Drawing.Point(408, 7)
        Me.Button35.Name = "Button35"
        Me.Button35.Size = New System.Drawing.Size(75, 23)
        Me.Button35.TabIndex = 31
        Me.Button35.Text = "Black"
        Me.Button35.UseVisualStyleBackColor = True
        '
        'Button34
        '
        Me.Button34.Location = New System.Drawing.Point(662, 5)
        Me.Button34.Name = "Button34"
        Me.Button34.Size = New System.Drawing.Size(75, 23)
        Me.Button34.TabIndex = 30
        Me.Button34.Text = "Purple"
        Me.Button34.UseVisualStyleBackColor = True
        '
        'Button33
        '
        Me.Button33.Location = New System.Drawing.Point(743, 7)
        Me.Button33.Name = "Button33"
        Me.Button33.Size = New System.Drawing.Size(75, 23)
        Me.Button33.TabIndex = 29
        Me.Button33.Text = "Pink"
        Me.Button33.UseVisualStyleBackColor = True
        '
        'Button32
        '
        Me.Button32.Location = New System.Drawing.Point(824, 7)
        Me.Button32.Name = "Button32"
        Me.Button32.Size = New System.Drawing.Size(75, 23)
        Me.Button32.TabIndex = 28
        Me.Button32.Text = "Red"
        Me.Button32.UseVisualStyleBackColor = True
        '
        'Button31
        '
        Me.Button31.Location = New System.Drawing.Point(581, 5)
        Me.Button31.Name = "Button31"
        Me.Button31.Size = New System.Drawing.Size(75, 23)
        Me.Button31.TabIndex = 27
        Me.Button31.Text = "Green"
        Me.Button31.UseVisualStyleBackColor = True
        '
        'Button30
        '
        Me.Button30.Location = New System.Drawing.Point(905, 5)
        Me.Button30.Name = "Button30"
        Me.Button30.Size = New System.Drawing.Size(128, 23)
        Me.Button30.TabIndex = 26
        Me.Button30.Text = "Default (Dodger Blue)"
        Me.Button30.UseVisualStyleBackColor = True
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.WebBrowser1)
        Me.Panel5.Controls.Add(Me.Button40)
        Me.Panel5.Controls.Add(Me.Label2)
        Me.Panel5.Controls.Add(Me.Button26)
        Me.Panel5.Controls.Add(Me.TextBox2)
        Me.Panel5.Controls.Add(Me.Button8)
        Me.Panel5.Controls.Add(Me.Button18)
        Me.Panel5.Controls.Add(Me.Button23)
        Me.Panel5.Controls.Add(Me.Button25)
        Me.Panel5.Location = New System.Drawing.Point(0, 66)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(1089, 744)
        Me.Panel5.TabIndex = 25
        Me.Panel5.Visible = False
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Location = New System.Drawing.Point(1, 62)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.Size = New System.Drawing.Size(1073, 723)
        Me.WebBrowser1.TabIndex = 26
        Me.WebBrowser1.Url = New System.Uri("http://www.google.com", System.UriKind.Absolute)
        '
        'Button40
        '
        Me.Button40.Location = New System.Drawing.Point(1043, 10)
        Me.Button40.Name = "Button40"
        Me.Button40.Size = New System.Drawing.Size(25, 23)
        Me.Button40.TabIndex = 25
        Me.Button40.Text = "X"
        Me.Button40.UseVisualStyleBackColor = True
        '
        'ShapeContainer3
        '
        Me.ShapeContainer3.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer3.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer3.Name = "ShapeContainer3"
        Me.ShapeContainer3.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape5})
        Me.ShapeContainer3.Size = New System.Drawing.Size(1440, 900)
        Me.ShapeContainer3.TabIndex = 26
        Me.ShapeContainer3.TabStop = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.ForeColor = System.Drawing.Color.GhostWhite
        Me.Label4.Location = New System.Drawing.Point(1087, 8)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(30, 13)
        Me.Label4.TabIndex = 15
        Me.Label4.Text = "Time"
        '
        'EltaTor_OS
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DodgerBlue
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1440, 900)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.ShapeContainer3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "EltaTor_OS"
        Me.Text = "EltaTor OS"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.AxWindowsMediaPlayer1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents FontDialog1 As System.Windows.Forms.FontDialog
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents PrintForm1 As Microsoft.VisualBasic.PowerPacks.Printing.PrintForm
    Friend WithEvents ShutDownToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutEltaTorOSToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ShapeContainer2 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape3 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents LineShape5 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents AppsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NotePadToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InternetToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CalculatorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MediaPlayerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PicViewerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExplorerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BlackJackToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents ButtonGameToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HangmanToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Button17 As System.Windows.Forms.Button
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents AxWindowsMediaPlayer1 As AxWMPLib.AxWindowsMediaPlayer
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Button19 As System.Windows.Forms.Button
    Friend WithEvents Button20 As System.Windows.Forms.Button
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Button24 As System.Windows.Forms.Button
    Friend WithEvents Button21 As System.Windows.Forms.Button
    Friend WithEvents PaintToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Button22 As System.Windows.Forms.Button
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Button26 As System.Windows.Forms.Button
    Friend WithEvents Button25 As System.Windows.Forms.Button
    Friend WithEvents Button23 As System.Windows.Forms.Button
    Friend WithEvents Button18 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button27 As System.Windows.Forms.Button
    Friend WithEvents TaskManagerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ErrorGen10EltaTorOSToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button28 As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Button29 As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Button38 As System.Windows.Forms.Button
    Friend WithEvents Button37 As System.Windows.Forms.Button
    Friend WithEvents Button36 As System.Windows.Forms.Button
    Friend WithEvents Button35 As System.Windows.Forms.Button
    Friend WithEvents Button34 As System.Windows.Forms.Button
    Friend WithEvents Button33 As System.Windows.Forms.Button
    Friend WithEvents Button32 As System.Windows.Forms.Button
    Friend WithEvents Button31 As System.Windows.Forms.Button
    Friend WithEvents Button30 As System.Windows.Forms.Button
    Friend WithEvents TheLabyrinthToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button39 As System.Windows.Forms.Button
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Button40 As System.Windows.Forms.Button
    Friend WithEvents Button41 As System.Windows.Forms.Button
    Friend WithEvents Button42 As System.Windows.Forms.Button
    Friend WithEvents ToolsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShowTaskbarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HideTaskbarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ThemesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChangeDesktopBackgroundToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SidebarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TextToSpeechToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents WebBrowser1 As System.Windows.Forms.WebBrowser
    Friend WithEvents ShapeContainer3 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents JDVDToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SndRecToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EltaTorAntiVirusVbToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UpSideDownTextToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FullScreenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WindowToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RebootToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
