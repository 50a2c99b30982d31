Partial Class VIKImain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(VIKImain))
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.GroupBox15 = New System.Windows.Forms.GroupBox
        Me.ListView2 = New System.Windows.Forms.ListView
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Lchinese = New System.Windows.Forms.Label
        Me.Lwords = New System.Windows.Forms.Label
        Me.GroupBox12 = New System.Windows.Forms.GroupBox
        Me.AdBrowser1 = New System.Windows.Forms.WebBrowser
        Me.ListBox2 = New System.Windows.Forms.ListBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Button20 = New System.Windows.Forms.Button
        Me.Button8 = New System.Windows.Forms.Button
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.Link1 = New System.Windows.Forms.LinkLabel
        Me.Button12 = New System.Windows.Forms.Button
        Me.Button13 = New System.Windows.Forms.Button
        Me.Buwordnext = New System.Windows.Forms.Button
        Me.Buwordpre = New System.Windows.Forms.Button
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.GroupBox14 = New System.Windows.Forms.GroupBox
        Me.ListView1 = New System.Windows.Forms.ListView
        Me.Textcomm = New System.Windows.Forms.TextBox
        Me.Labcommch = New System.Windows.Forms.Label
        Me.Labcommen = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.AdBrowser2 = New System.Windows.Forms.WebBrowser
        Me.ListBox4 = New System.Windows.Forms.ListBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.comsoursli = New System.Windows.Forms.LinkLabel
        Me.Button3 = New System.Windows.Forms.Button
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.Button10 = New System.Windows.Forms.Button
        Me.Button6 = New System.Windows.Forms.Button
        Me.Button7 = New System.Windows.Forms.Button
        Me.Buttnext = New System.Windows.Forms.Button
        Me.Buttpre = New System.Windows.Forms.Button
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.GroupBox11 = New System.Windows.Forms.GroupBox
        Me.Listbox3 = New System.Windows.Forms.ListBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.AdBrowser3 = New System.Windows.Forms.WebBrowser
        Me.Button21 = New System.Windows.Forms.Button
        Me.Button15 = New System.Windows.Forms.Button
        Me.Button11 = New System.Windows.Forms.Button
        Me.Richtrain = New System.Windows.Forms.RichTextBox
        Me.Texttitle = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.AdBrowser4 = New System.Windows.Forms.WebBrowser
        Me.answers = New System.Windows.Forms.Label
        Me.GroupBox16 = New System.Windows.Forms.GroupBox
        Me.Button24 = New System.Windows.Forms.Button
        Me.Button18 = New System.Windows.Forms.Button
        Me.Bmovnext = New System.Windows.Forms.Button
        Me.Bmovpre = New System.Windows.Forms.Button
        Me.Listmove = New System.Windows.Forms.ListBox
        Me.wmp = New AxWMPLib.AxWindowsMediaPlayer
        Me.AxWindowsMediaPlayer1 = New AxWMPLib.AxWindowsMediaPlayer
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.GroupBox13 = New System.Windows.Forms.GroupBox
        Me.Link4 = New System.Windows.Forms.LinkLabel
        Me.Button5 = New System.Windows.Forms.Button
        Me.Button22 = New System.Windows.Forms.Button
        Me.speechnext = New System.Windows.Forms.Button
        Me.Button25 = New System.Windows.Forms.Button
        Me.GroupBox17 = New System.Windows.Forms.GroupBox
        Me.Labspeechinese = New System.Windows.Forms.Label
        Me.Labspeech = New System.Windows.Forms.Label
        Me.GroupBox18 = New System.Windows.Forms.GroupBox
        Me.AdBrowser5 = New System.Windows.Forms.WebBrowser
        Me.ListBox5 = New System.Windows.Forms.ListBox
        Me.TabPage10 = New System.Windows.Forms.TabPage
        Me.GroupBox21 = New System.Windows.Forms.GroupBox
        Me.Link7 = New System.Windows.Forms.LinkLabel
        Me.Button9 = New System.Windows.Forms.Button
        Me.Button14 = New System.Windows.Forms.Button
        Me.Button16 = New System.Windows.Forms.Button
        Me.GroupBox19 = New System.Windows.Forms.GroupBox
        Me.ListView5 = New System.Windows.Forms.ListView
        Me.Labconverhuman = New System.Windows.Forms.Label
        Me.Labconversaviki = New System.Windows.Forms.Label
        Me.GroupBox20 = New System.Windows.Forms.GroupBox
        Me.AdBrowser6 = New System.Windows.Forms.WebBrowser
        Me.ListBox6 = New System.Windows.Forms.ListBox
        Me.TabPage8 = New System.Windows.Forms.TabPage
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.reguser = New System.Windows.Forms.LinkLabel
        Me.OK = New System.Windows.Forms.Button
        Me.UsernameTextBox = New System.Windows.Forms.TextBox
        Me.PasswordTextBox = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Textqq = New System.Windows.Forms.TextBox
        Me.LinkLabel3 = New System.Windows.Forms.LinkLabel
        Me.LinkLabel4 = New System.Windows.Forms.LinkLabel
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Textpassword = New System.Windows.Forms.TextBox
        Me.Textusername = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.adlist = New System.Windows.Forms.ListBox
        Me.AudioOutputCB = New System.Windows.Forms.ComboBox
        Me.VolumeSldr = New System.Windows.Forms.TrackBar
        Me.test = New System.Windows.Forms.Button
        Me.Testtxt = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.RateSldr = New System.Windows.Forms.TrackBar
        Me.Label8 = New System.Windows.Forms.Label
        Me.VoiceCB = New System.Windows.Forms.ComboBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.RadioButton2 = New System.Windows.Forms.RadioButton
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.modifywords = New System.Windows.Forms.TextBox
        Me.Command13 = New System.Windows.Forms.Button
        Me.addwords = New System.Windows.Forms.Button
        Me.SREngines = New System.Windows.Forms.ListBox
        Me.TabPage9 = New System.Windows.Forms.TabPage
        Me.Button26 = New System.Windows.Forms.Button
        Me.Web2 = New System.Windows.Forms.WebBrowser
        Me.Button17 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.Textopin = New System.Windows.Forms.TextBox
        Me.Button2 = New System.Windows.Forms.Button
        Me.L2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel
        Me.Label10 = New System.Windows.Forms.Label
        Me.Labuserexp = New System.Windows.Forms.Label
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.Button19 = New System.Windows.Forms.Button
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Listgrous = New System.Windows.Forms.ListBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Labexpre = New System.Windows.Forms.Label
        Me.TabControl1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox15.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.GroupBox16.SuspendLayout()
        CType(Me.wmp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxWindowsMediaPlayer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        Me.GroupBox17.SuspendLayout()
        Me.GroupBox18.SuspendLayout()
        Me.TabPage10.SuspendLayout()
        Me.GroupBox21.SuspendLayout()
        Me.GroupBox19.SuspendLayout()
        Me.GroupBox20.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        CType(Me.VolumeSldr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RateSldr, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox7.SuspendLayout()
        Me.TabPage9.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage10)
        Me.TabControl1.Controls.Add(Me.TabPage8)
        Me.TabControl1.Controls.Add(Me.TabPage9)
        Me.TabControl1.Location = New System.Drawing.Point(6, 91)
        Me.TabControl1.Multiline = True
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(873, 429)
        Me.TabControl1.TabIndex = 34
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GroupBox15)
        Me.TabPage2.Controls.Add(Me.GroupBox12)
        Me.TabPage2.Controls.Add(Me.GroupBox1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 25)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(865, 400)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "单词记忆"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'GroupBox15
        '
        Me.GroupBox15.Controls.Add(Me.ListView2)
        Me.GroupBox15.Controls.Add(Me.Lchinese)
        Me.GroupBox15.Controls.Add(Me.Lwords)
        Me.GroupBox15.Location = New System.Drawing.Point(173, 6)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(686, 328)
        Me.GroupBox15.TabIndex = 15
        Me.GroupBox15.TabStop = False
        '
        'ListView2
        '
        Me.ListView2.LargeImageList = Me.ImageList1
        Me.ListView2.Location = New System.Drawing.Point(6, 20)
        Me.ListView2.Name = "ListView2"
        Me.ListView2.Size = New System.Drawing.Size(674, 292)
        Me.ListView2.TabIndex = 0
        Me.ListView2.UseCompatibleStateImageBehavior = False
        Me.ListView2.View = System.Windows.Forms.View.Tile
        Me.ListView2.Visible = False
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "2.ico")
        '
        'Lchinese
        '
        Me.Lchinese.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Lchinese.Font = New System.Drawing.Font("Times New Roman", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lchinese.Location = New System.Drawing.Point(194, 145)
        Me.Lchinese.Name = "Lchinese"
        Me.Lchinese.Size = New System.Drawing.Size(322, 114)
        Me.Lchinese.TabIndex = 2
        Me.Lchinese.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Lwords
        '
        Me.Lwords.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Lwords.Font = New System.Drawing.Font("Times New Roman", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lwords.Location = New System.Drawing.Point(194, 20)
        Me.Lwords.Name = "Lwords"
        Me.Lwords.Size = New System.Drawing.Size(322, 110)
        Me.Lwords.TabIndex = 1
        Me.Lwords.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.AdBrowser1)
        Me.GroupBox12.Controls.Add(Me.ListBox2)
        Me.GroupBox12.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(161, 328)
        Me.GroupBox12.TabIndex = 14
        Me.GroupBox12.TabStop = False
        '
        'AdBrowser1
        '
        Me.AdBrowser1.Location = New System.Drawing.Point(7, 20)
        Me.AdBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.AdBrowser1.Name = "AdBrowser1"
        Me.AdBrowser1.ScrollBarsEnabled = False
        Me.AdBrowser1.Size = New System.Drawing.Size(147, 292)
        Me.AdBrowser1.TabIndex = 1
        '
        'ListBox2
        '
        Me.ListBox2.FormattingEnabled = True
        Me.ListBox2.ItemHeight = 12
        Me.ListBox2.Location = New System.Drawing.Point(7, 20)
        Me.ListBox2.Name = "ListBox2"
        Me.ListBox2.Size = New System.Drawing.Size(148, 292)
        Me.ListBox2.TabIndex = 0
        Me.ListBox2.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Button20)
        Me.GroupBox1.Controls.Add(Me.Button8)
        Me.GroupBox1.Controls.Add(Me.CheckBox2)
        Me.GroupBox1.Controls.Add(Me.Link1)
        Me.GroupBox1.Controls.Add(Me.Button12)
        Me.GroupBox1.Controls.Add(Me.Button13)
        Me.GroupBox1.Controls.Add(Me.Buwordnext)
        Me.GroupBox1.Controls.Add(Me.Buwordpre)
        Me.GroupBox1.Location = New System.Drawing.Point(4, 331)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(853, 63)
        Me.GroupBox1.TabIndex = 8
        Me.GroupBox1.TabStop = False
        '
        'Button20
        '
        Me.Button20.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button20.Enabled = False
        Me.Button20.Location = New System.Drawing.Point(170, 21)
        Me.Button20.Name = "Button20"
        Me.Button20.Size = New System.Drawing.Size(80, 28)
        Me.Button20.TabIndex = 23
        Me.Button20.Text = "开始"
        Me.Button20.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button8.Enabled = False
        Me.Button8.Location = New System.Drawing.Point(417, 21)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(80, 28)
        Me.Button8.TabIndex = 22
        Me.Button8.Text = "全部显示"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CheckBox2.Location = New System.Drawing.Point(501, 21)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(72, 16)
        Me.CheckBox2.TabIndex = 21
        Me.CheckBox2.Text = "显示中文"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'Link1
        '
        Me.Link1.AutoSize = True
        Me.Link1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Link1.Location = New System.Drawing.Point(503, 36)
        Me.Link1.Name = "Link1"
        Me.Link1.Size = New System.Drawing.Size(11, 12)
        Me.Link1.TabIndex = 20
        Me.Link1.TabStop = True
        Me.Link1.Text = "s"
        '
        'Button12
        '
        Me.Button12.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button12.Location = New System.Drawing.Point(89, 21)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(80, 28)
        Me.Button12.TabIndex = 18
        Me.Button12.Text = "选课"
        Me.Button12.UseVisualStyleBackColor = True
        '
        'Button13
        '
        Me.Button13.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button13.Location = New System.Drawing.Point(9, 21)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(80, 28)
        Me.Button13.TabIndex = 17
        Me.Button13.Text = "选书"
        Me.Button13.UseVisualStyleBackColor = True
        '
        'Buwordnext
        '
        Me.Buwordnext.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Buwordnext.Enabled = False
        Me.Buwordnext.Location = New System.Drawing.Point(335, 21)
        Me.Buwordnext.Name = "Buwordnext"
        Me.Buwordnext.Size = New System.Drawing.Size(80, 28)
        Me.Buwordnext.TabIndex = 8
        Me.Buwordnext.Text = "下一个"
        Me.Buwordnext.UseVisualStyleBackColor = True
        '
        'Buwordpre
        '
        Me.Buwordpre.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Buwordpre.Enabled = False
        Me.Buwordpre.Location = New System.Drawing.Point(252, 21)
        Me.Buwordpre.Name = "Buwordpre"
        Me.Buwordpre.Size = New System.Drawing.Size(80, 28)
        Me.Buwordpre.TabIndex = 7
        Me.Buwordpre.Text = "前一个"
        Me.Buwordpre.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.GroupBox14)
        Me.TabPage3.Controls.Add(Me.GroupBox4)
        Me.TabPage3.Controls.Add(Me.GroupBox2)
        Me.TabPage3.Location = New System.Drawing.Point(4, 25)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(865, 400)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "综合课程"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.ListView1)
        Me.GroupBox14.Controls.Add(Me.Textcomm)
        Me.GroupBox14.Controls.Add(Me.Labcommch)
        Me.GroupBox14.Controls.Add(Me.Labcommen)
        Me.GroupBox14.Location = New System.Drawing.Point(173, 6)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(686, 328)
        Me.GroupBox14.TabIndex = 14
        Me.GroupBox14.TabStop = False
        '
        'ListView1
        '
        Me.ListView1.LargeImageList = Me.ImageList1
        Me.ListView1.Location = New System.Drawing.Point(11, 20)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(666, 292)
        Me.ListView1.TabIndex = 0
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.Visible = False
        '
        'Textcomm
        '
        Me.Textcomm.Location = New System.Drawing.Point(11, 191)
        Me.Textcomm.Multiline = True
        Me.Textcomm.Name = "Textcomm"
        Me.Textcomm.ReadOnly = True
        Me.Textcomm.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Textcomm.Size = New System.Drawing.Size(661, 121)
        Me.Textcomm.TabIndex = 3
        Me.Textcomm.Visible = False
        '
        'Labcommch
        '
        Me.Labcommch.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Labcommch.Location = New System.Drawing.Point(10, 115)
        Me.Labcommch.Name = "Labcommch"
        Me.Labcommch.Size = New System.Drawing.Size(662, 60)
        Me.Labcommch.TabIndex = 2
        Me.Labcommch.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Labcommen
        '
        Me.Labcommen.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Labcommen.Location = New System.Drawing.Point(14, 34)
        Me.Labcommen.Name = "Labcommen"
        Me.Labcommen.Size = New System.Drawing.Size(658, 68)
        Me.Labcommen.TabIndex = 1
        Me.Labcommen.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.AdBrowser2)
        Me.GroupBox4.Controls.Add(Me.ListBox4)
        Me.GroupBox4.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(161, 328)
        Me.GroupBox4.TabIndex = 13
        Me.GroupBox4.TabStop = False
        '
        'AdBrowser2
        '
        Me.AdBrowser2.Location = New System.Drawing.Point(7, 20)
        Me.AdBrowser2.MinimumSize = New System.Drawing.Size(20, 20)
        Me.AdBrowser2.Name = "AdBrowser2"
        Me.AdBrowser2.ScrollBarsEnabled = False
        Me.AdBrowser2.Size = New System.Drawing.Size(147, 290)
        Me.AdBrowser2.TabIndex = 2
        '
        'ListBox4
        '
        Me.ListBox4.FormattingEnabled = True
        Me.ListBox4.ItemHeight = 12
        Me.ListBox4.Location = New System.Drawing.Point(7, 20)
        Me.ListBox4.Name = "ListBox4"
        Me.ListBox4.Size = New System.Drawing.Size(148, 292)
        Me.ListBox4.TabIndex = 0
        Me.ListBox4.Visible = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.comsoursli)
        Me.GroupBox2.Controls.Add(Me.Button3)
        Me.GroupBox2.Controls.Add(Me.CheckBox1)
        Me.GroupBox2.Controls.Add(Me.Button10)
        Me.GroupBox2.Controls.Add(Me.Button6)
        Me.GroupBox2.Controls.Add(Me.Button7)
        Me.GroupBox2.Controls.Add(Me.Buttnext)
        Me.GroupBox2.Controls.Add(Me.Buttpre)
        Me.GroupBox2.Location = New System.Drawing.Point(4, 331)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(853, 63)
        Me.GroupBox2.TabIndex = 12
        Me.GroupBox2.TabStop = False
        '
        'comsoursli
        '
        Me.comsoursli.AutoSize = True
        Me.comsoursli.Cursor = System.Windows.Forms.Cursors.Hand
        Me.comsoursli.Location = New System.Drawing.Point(503, 36)
        Me.comsoursli.Name = "comsoursli"
        Me.comsoursli.Size = New System.Drawing.Size(11, 12)
        Me.comsoursli.TabIndex = 19
        Me.comsoursli.TabStop = True
        Me.comsoursli.Text = "s"
        '
        'Button3
        '
        Me.Button3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button3.Enabled = False
        Me.Button3.Location = New System.Drawing.Point(417, 21)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(80, 28)
        Me.Button3.TabIndex = 18
        Me.Button3.Text = "全部显示"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CheckBox1.Location = New System.Drawing.Point(501, 21)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(72, 16)
        Me.CheckBox1.TabIndex = 17
        Me.CheckBox1.Text = "显示中文"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Button10
        '
        Me.Button10.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button10.Location = New System.Drawing.Point(89, 21)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(80, 28)
        Me.Button10.TabIndex = 16
        Me.Button10.Text = "选课"
        Me.Button10.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button6.Location = New System.Drawing.Point(9, 21)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(80, 28)
        Me.Button6.TabIndex = 15
        Me.Button6.Text = "选书"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button7.Enabled = False
        Me.Button7.Location = New System.Drawing.Point(170, 21)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(80, 28)
        Me.Button7.TabIndex = 9
        Me.Button7.Text = "开始"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Buttnext
        '
        Me.Buttnext.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Buttnext.Enabled = False
        Me.Buttnext.Location = New System.Drawing.Point(335, 21)
        Me.Buttnext.Name = "Buttnext"
        Me.Buttnext.Size = New System.Drawing.Size(80, 28)
        Me.Buttnext.TabIndex = 8
        Me.Buttnext.Text = "下一句"
        Me.Buttnext.UseVisualStyleBackColor = True
        '
        'Buttpre
        '
        Me.Buttpre.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Buttpre.Enabled = False
        Me.Buttpre.Location = New System.Drawing.Point(252, 21)
        Me.Buttpre.Name = "Buttpre"
        Me.Buttpre.Size = New System.Drawing.Size(80, 28)
        Me.Buttpre.TabIndex = 7
        Me.Buttpre.Text = "前一句"
        Me.Buttpre.UseVisualStyleBackColor = True
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.GroupBox11)
        Me.TabPage4.Controls.Add(Me.GroupBox3)
        Me.TabPage4.Location = New System.Drawing.Point(4, 25)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(865, 400)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "短文阅读"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.Listbox3)
        Me.GroupBox11.Location = New System.Drawing.Point(680, 6)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(179, 388)
        Me.GroupBox11.TabIndex = 69
        Me.GroupBox11.TabStop = False
        '
        'Listbox3
        '
        Me.Listbox3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Listbox3.FormattingEnabled = True
        Me.Listbox3.ItemHeight = 12
        Me.Listbox3.Location = New System.Drawing.Point(10, 12)
        Me.Listbox3.Name = "Listbox3"
        Me.Listbox3.Size = New System.Drawing.Size(163, 364)
        Me.Listbox3.TabIndex = 0
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.AdBrowser3)
        Me.GroupBox3.Controls.Add(Me.Button21)
        Me.GroupBox3.Controls.Add(Me.Button15)
        Me.GroupBox3.Controls.Add(Me.Button11)
        Me.GroupBox3.Controls.Add(Me.Richtrain)
        Me.GroupBox3.Controls.Add(Me.Texttitle)
        Me.GroupBox3.Controls.Add(Me.Label12)
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(668, 388)
        Me.GroupBox3.TabIndex = 13
        Me.GroupBox3.TabStop = False
        '
        'AdBrowser3
        '
        Me.AdBrowser3.Location = New System.Drawing.Point(6, 12)
        Me.AdBrowser3.MinimumSize = New System.Drawing.Size(20, 20)
        Me.AdBrowser3.Name = "AdBrowser3"
        Me.AdBrowser3.ScrollBarsEnabled = False
        Me.AdBrowser3.Size = New System.Drawing.Size(656, 318)
        Me.AdBrowser3.TabIndex = 70
        Me.AdBrowser3.WebBrowserShortcutsEnabled = False
        '
        'Button21
        '
        Me.Button21.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button21.Location = New System.Drawing.Point(535, 353)
        Me.Button21.Name = "Button21"
        Me.Button21.Size = New System.Drawing.Size(79, 23)
        Me.Button21.TabIndex = 72
        Me.Button21.Text = "选择文章"
        Me.Button21.UseVisualStyleBackColor = True
        '
        'Button15
        '
        Me.Button15.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button15.Location = New System.Drawing.Point(294, 353)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(78, 23)
        Me.Button15.TabIndex = 1
        Me.Button15.Text = "添加文章"
        Me.Button15.UseVisualStyleBackColor = True
        '
        'Button11
        '
        Me.Button11.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button11.Location = New System.Drawing.Point(77, 353)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(78, 23)
        Me.Button11.TabIndex = 8
        Me.Button11.Text = "开始练习"
        Me.Button11.UseVisualStyleBackColor = True
        '
        'Richtrain
        '
        Me.Richtrain.Location = New System.Drawing.Point(10, 84)
        Me.Richtrain.Name = "Richtrain"
        Me.Richtrain.Size = New System.Drawing.Size(587, 246)
        Me.Richtrain.TabIndex = 7
        Me.Richtrain.Text = "Excuse me!" & Global.Microsoft.VisualBasic.ChrW(10) & "Yes?" & Global.Microsoft.VisualBasic.ChrW(10) & "Is this your handbag?" & Global.Microsoft.VisualBasic.ChrW(10) & "Pardon?" & Global.Microsoft.VisualBasic.ChrW(10) & "Is this your handbag? " & Global.Microsoft.VisualBasic.ChrW(10) & "Yes, it is." & Global.Microsoft.VisualBasic.ChrW(10) & "Thank" & _
            " you very much." & Global.Microsoft.VisualBasic.ChrW(10)
        Me.Richtrain.Visible = False
        '
        'Texttitle
        '
        Me.Texttitle.Location = New System.Drawing.Point(63, 20)
        Me.Texttitle.Multiline = True
        Me.Texttitle.Name = "Texttitle"
        Me.Texttitle.Size = New System.Drawing.Size(534, 27)
        Me.Texttitle.TabIndex = 9
        Me.Texttitle.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Texttitle.Visible = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(9, 55)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(53, 12)
        Me.Label12.TabIndex = 11
        Me.Label12.Text = "文章内容"
        Me.Label12.Visible = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(6, 24)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(53, 12)
        Me.Label11.TabIndex = 10
        Me.Label11.Text = "文章标题"
        Me.Label11.Visible = False
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.AdBrowser4)
        Me.TabPage5.Controls.Add(Me.answers)
        Me.TabPage5.Controls.Add(Me.GroupBox16)
        Me.TabPage5.Controls.Add(Me.wmp)
        Me.TabPage5.Controls.Add(Me.AxWindowsMediaPlayer1)
        Me.TabPage5.Location = New System.Drawing.Point(4, 25)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(865, 400)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "电影英语"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'AdBrowser4
        '
        Me.AdBrowser4.Location = New System.Drawing.Point(4, 15)
        Me.AdBrowser4.MinimumSize = New System.Drawing.Size(20, 20)
        Me.AdBrowser4.Name = "AdBrowser4"
        Me.AdBrowser4.ScrollBarsEnabled = False
        Me.AdBrowser4.Size = New System.Drawing.Size(669, 327)
        Me.AdBrowser4.TabIndex = 6
        Me.AdBrowser4.WebBrowserShortcutsEnabled = False
        '
        'answers
        '
        Me.answers.BackColor = System.Drawing.SystemColors.Control
        Me.answers.Location = New System.Drawing.Point(4, 333)
        Me.answers.Name = "answers"
        Me.answers.Size = New System.Drawing.Size(670, 64)
        Me.answers.TabIndex = 3
        Me.answers.Text = "lorvorio"
        Me.answers.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox16
        '
        Me.GroupBox16.Controls.Add(Me.Button24)
        Me.GroupBox16.Controls.Add(Me.Button18)
        Me.GroupBox16.Controls.Add(Me.Bmovnext)
        Me.GroupBox16.Controls.Add(Me.Bmovpre)
        Me.GroupBox16.Controls.Add(Me.Listmove)
        Me.GroupBox16.Location = New System.Drawing.Point(680, 6)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Size = New System.Drawing.Size(179, 388)
        Me.GroupBox16.TabIndex = 2
        Me.GroupBox16.TabStop = False
        '
        'Button24
        '
        Me.Button24.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button24.Location = New System.Drawing.Point(100, 322)
        Me.Button24.Name = "Button24"
        Me.Button24.Size = New System.Drawing.Size(65, 29)
        Me.Button24.TabIndex = 4
        Me.Button24.Text = "停止"
        Me.Button24.UseVisualStyleBackColor = True
        '
        'Button18
        '
        Me.Button18.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button18.Location = New System.Drawing.Point(10, 322)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(69, 29)
        Me.Button18.TabIndex = 3
        Me.Button18.Text = "重复"
        Me.Button18.UseVisualStyleBackColor = True
        '
        'Bmovnext
        '
        Me.Bmovnext.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Bmovnext.Location = New System.Drawing.Point(100, 357)
        Me.Bmovnext.Name = "Bmovnext"
        Me.Bmovnext.Size = New System.Drawing.Size(65, 25)
        Me.Bmovnext.TabIndex = 2
        Me.Bmovnext.Text = "下一句"
        Me.Bmovnext.UseVisualStyleBackColor = True
        '
        'Bmovpre
        '
        Me.Bmovpre.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Bmovpre.Location = New System.Drawing.Point(10, 357)
        Me.Bmovpre.Name = "Bmovpre"
        Me.Bmovpre.Size = New System.Drawing.Size(69, 25)
        Me.Bmovpre.TabIndex = 1
        Me.Bmovpre.Text = "上一句"
        Me.Bmovpre.UseVisualStyleBackColor = True
        '
        'Listmove
        '
        Me.Listmove.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Listmove.FormattingEnabled = True
        Me.Listmove.ItemHeight = 12
        Me.Listmove.Location = New System.Drawing.Point(10, 12)
        Me.Listmove.Name = "Listmove"
        Me.Listmove.Size = New System.Drawing.Size(163, 304)
        Me.Listmove.TabIndex = 0
        '
        'wmp
        '
        Me.wmp.Enabled = True
        Me.wmp.Location = New System.Drawing.Point(4, 15)
        Me.wmp.Name = "wmp"
        Me.wmp.OcxState = CType(resources.GetObject("wmp.OcxState"), System.Windows.Forms.AxHost.State)
        Me.wmp.Size = New System.Drawing.Size(669, 379)
        Me.wmp.TabIndex = 4
        '
        'AxWindowsMediaPlayer1
        '
        Me.AxWindowsMediaPlayer1.Enabled = True
        Me.AxWindowsMediaPlayer1.Location = New System.Drawing.Point(28, 18)
        Me.AxWindowsMediaPlayer1.Name = "AxWindowsMediaPlayer1"
        Me.AxWindowsMediaPlayer1.OcxState = CType(resources.GetObject("AxWindowsMediaPlayer1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxWindowsMediaPlayer1.Size = New System.Drawing.Size(269, 168)
        Me.AxWindowsMediaPlayer1.TabIndex = 2
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox13)
        Me.TabPage1.Controls.Add(Me.GroupBox17)
        Me.TabPage1.Controls.Add(Me.GroupBox18)
        Me.TabPage1.Location = New System.Drawing.Point(4, 25)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(865, 400)
        Me.TabPage1.TabIndex = 9
        Me.TabPage1.Text = "听说强化"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.Link4)
        Me.GroupBox13.Controls.Add(Me.Button5)
        Me.GroupBox13.Controls.Add(Me.Button22)
        Me.GroupBox13.Controls.Add(Me.speechnext)
        Me.GroupBox13.Controls.Add(Me.Button25)
        Me.GroupBox13.Location = New System.Drawing.Point(6, 334)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(853, 63)
        Me.GroupBox13.TabIndex = 75
        Me.GroupBox13.TabStop = False
        '
        'Link4
        '
        Me.Link4.AutoSize = True
        Me.Link4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Link4.Location = New System.Drawing.Point(348, 28)
        Me.Link4.Name = "Link4"
        Me.Link4.Size = New System.Drawing.Size(11, 12)
        Me.Link4.TabIndex = 19
        Me.Link4.TabStop = True
        Me.Link4.Text = "s"
        '
        'Button5
        '
        Me.Button5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button5.Location = New System.Drawing.Point(7, 20)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(80, 28)
        Me.Button5.TabIndex = 16
        Me.Button5.Text = "选课"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button22
        '
        Me.Button22.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button22.Enabled = False
        Me.Button22.Location = New System.Drawing.Point(88, 20)
        Me.Button22.Name = "Button22"
        Me.Button22.Size = New System.Drawing.Size(80, 28)
        Me.Button22.TabIndex = 9
        Me.Button22.Text = "开始"
        Me.Button22.UseVisualStyleBackColor = True
        '
        'speechnext
        '
        Me.speechnext.Cursor = System.Windows.Forms.Cursors.Hand
        Me.speechnext.Enabled = False
        Me.speechnext.Location = New System.Drawing.Point(253, 20)
        Me.speechnext.Name = "speechnext"
        Me.speechnext.Size = New System.Drawing.Size(80, 28)
        Me.speechnext.TabIndex = 8
        Me.speechnext.Text = "继续"
        Me.speechnext.UseVisualStyleBackColor = True
        '
        'Button25
        '
        Me.Button25.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button25.Enabled = False
        Me.Button25.Location = New System.Drawing.Point(170, 20)
        Me.Button25.Name = "Button25"
        Me.Button25.Size = New System.Drawing.Size(80, 28)
        Me.Button25.TabIndex = 7
        Me.Button25.Text = "音频"
        Me.Button25.UseVisualStyleBackColor = True
        '
        'GroupBox17
        '
        Me.GroupBox17.Controls.Add(Me.Labspeechinese)
        Me.GroupBox17.Controls.Add(Me.Labspeech)
        Me.GroupBox17.Location = New System.Drawing.Point(173, 6)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Size = New System.Drawing.Size(686, 328)
        Me.GroupBox17.TabIndex = 74
        Me.GroupBox17.TabStop = False
        '
        'Labspeechinese
        '
        Me.Labspeechinese.Location = New System.Drawing.Point(6, 79)
        Me.Labspeechinese.Name = "Labspeechinese"
        Me.Labspeechinese.Size = New System.Drawing.Size(674, 240)
        Me.Labspeechinese.TabIndex = 1
        '
        'Labspeech
        '
        Me.Labspeech.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Labspeech.Location = New System.Drawing.Point(6, 20)
        Me.Labspeech.Name = "Labspeech"
        Me.Labspeech.Size = New System.Drawing.Size(674, 59)
        Me.Labspeech.TabIndex = 0
        Me.Labspeech.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'GroupBox18
        '
        Me.GroupBox18.Controls.Add(Me.AdBrowser5)
        Me.GroupBox18.Controls.Add(Me.ListBox5)
        Me.GroupBox18.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.Size = New System.Drawing.Size(161, 328)
        Me.GroupBox18.TabIndex = 73
        Me.GroupBox18.TabStop = False
        '
        'AdBrowser5
        '
        Me.AdBrowser5.Location = New System.Drawing.Point(7, 20)
        Me.AdBrowser5.MinimumSize = New System.Drawing.Size(20, 20)
        Me.AdBrowser5.Name = "AdBrowser5"
        Me.AdBrowser5.ScrollBarsEnabled = False
        Me.AdBrowser5.Size = New System.Drawing.Size(148, 292)
        Me.AdBrowser5.TabIndex = 6
        Me.AdBrowser5.WebBrowserShortcutsEnabled = False
        '
        'ListBox5
        '
        Me.ListBox5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ListBox5.FormattingEnabled = True
        Me.ListBox5.ItemHeight = 12
        Me.ListBox5.Location = New System.Drawing.Point(7, 20)
        Me.ListBox5.Name = "ListBox5"
        Me.ListBox5.Size = New System.Drawing.Size(148, 292)
        Me.ListBox5.TabIndex = 0
        '
        'TabPage10
        '
        Me.TabPage10.Controls.Add(Me.GroupBox21)
        Me.TabPage10.Controls.Add(Me.GroupBox19)
        Me.TabPage10.Controls.Add(Me.GroupBox20)
        Me.TabPage10.Location = New System.Drawing.Point(4, 25)
        Me.TabPage10.Name = "TabPage10"
        Me.TabPage10.Size = New System.Drawing.Size(865, 400)
        Me.TabPage10.TabIndex = 10
        Me.TabPage10.Text = "情境会话"
        Me.TabPage10.UseVisualStyleBackColor = True
        '
        'GroupBox21
        '
        Me.GroupBox21.Controls.Add(Me.Link7)
        Me.GroupBox21.Controls.Add(Me.Button9)
        Me.GroupBox21.Controls.Add(Me.Button14)
        Me.GroupBox21.Controls.Add(Me.Button16)
        Me.GroupBox21.Location = New System.Drawing.Point(6, 334)
        Me.GroupBox21.Name = "GroupBox21"
        Me.GroupBox21.Size = New System.Drawing.Size(853, 63)
        Me.GroupBox21.TabIndex = 18
        Me.GroupBox21.TabStop = False
        '
        'Link7
        '
        Me.Link7.AutoSize = True
        Me.Link7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Link7.Location = New System.Drawing.Point(264, 28)
        Me.Link7.Name = "Link7"
        Me.Link7.Size = New System.Drawing.Size(11, 12)
        Me.Link7.TabIndex = 20
        Me.Link7.TabStop = True
        Me.Link7.Text = "s"
        '
        'Button9
        '
        Me.Button9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button9.Location = New System.Drawing.Point(87, 20)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(70, 28)
        Me.Button9.TabIndex = 16
        Me.Button9.Text = "选课"
        Me.Button9.UseVisualStyleBackColor = True
        '
        'Button14
        '
        Me.Button14.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button14.Location = New System.Drawing.Point(7, 20)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(70, 28)
        Me.Button14.TabIndex = 15
        Me.Button14.Text = "选书"
        Me.Button14.UseVisualStyleBackColor = True
        '
        'Button16
        '
        Me.Button16.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button16.Enabled = False
        Me.Button16.Location = New System.Drawing.Point(167, 20)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(70, 28)
        Me.Button16.TabIndex = 9
        Me.Button16.Text = "开始"
        Me.Button16.UseVisualStyleBackColor = True
        '
        'GroupBox19
        '
        Me.GroupBox19.Controls.Add(Me.ListView5)
        Me.GroupBox19.Controls.Add(Me.Labconverhuman)
        Me.GroupBox19.Controls.Add(Me.Labconversaviki)
        Me.GroupBox19.Location = New System.Drawing.Point(176, 3)
        Me.GroupBox19.Name = "GroupBox19"
        Me.GroupBox19.Size = New System.Drawing.Size(686, 328)
        Me.GroupBox19.TabIndex = 17
        Me.GroupBox19.TabStop = False
        '
        'ListView5
        '
        Me.ListView5.Alignment = System.Windows.Forms.ListViewAlignment.SnapToGrid
        Me.ListView5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ListView5.LargeImageList = Me.ImageList1
        Me.ListView5.Location = New System.Drawing.Point(6, 20)
        Me.ListView5.MultiSelect = False
        Me.ListView5.Name = "ListView5"
        Me.ListView5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ListView5.Size = New System.Drawing.Size(674, 292)
        Me.ListView5.SmallImageList = Me.ImageList1
        Me.ListView5.StateImageList = Me.ImageList1
        Me.ListView5.TabIndex = 0
        Me.ListView5.UseCompatibleStateImageBehavior = False
        Me.ListView5.Visible = False
        '
        'Labconverhuman
        '
        Me.Labconverhuman.Location = New System.Drawing.Point(17, 147)
        Me.Labconverhuman.Name = "Labconverhuman"
        Me.Labconverhuman.Size = New System.Drawing.Size(652, 66)
        Me.Labconverhuman.TabIndex = 2
        Me.Labconverhuman.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Labconversaviki
        '
        Me.Labconversaviki.Location = New System.Drawing.Point(17, 39)
        Me.Labconversaviki.Name = "Labconversaviki"
        Me.Labconversaviki.Size = New System.Drawing.Size(652, 66)
        Me.Labconversaviki.TabIndex = 1
        Me.Labconversaviki.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox20
        '
        Me.GroupBox20.Controls.Add(Me.AdBrowser6)
        Me.GroupBox20.Controls.Add(Me.ListBox6)
        Me.GroupBox20.Location = New System.Drawing.Point(6, 3)
        Me.GroupBox20.Name = "GroupBox20"
        Me.GroupBox20.Size = New System.Drawing.Size(161, 328)
        Me.GroupBox20.TabIndex = 16
        Me.GroupBox20.TabStop = False
        '
        'AdBrowser6
        '
        Me.AdBrowser6.Location = New System.Drawing.Point(7, 20)
        Me.AdBrowser6.MinimumSize = New System.Drawing.Size(20, 20)
        Me.AdBrowser6.Name = "AdBrowser6"
        Me.AdBrowser6.ScrollBarsEnabled = False
        Me.AdBrowser6.Size = New System.Drawing.Size(148, 292)
        Me.AdBrowser6.TabIndex = 6
        Me.AdBrowser6.WebBrowserShortcutsEnabled = False
        '
        'ListBox6
        '
        Me.ListBox6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ListBox6.FormattingEnabled = True
        Me.ListBox6.ItemHeight = 12
        Me.ListBox6.Location = New System.Drawing.Point(7, 20)
        Me.ListBox6.Name = "ListBox6"
        Me.ListBox6.Size = New System.Drawing.Size(148, 292)
        Me.ListBox6.TabIndex = 0
        Me.ListBox6.Visible = False
        '
        'TabPage8
        '
        Me.TabPage8.Controls.Add(Me.GroupBox9)
        Me.TabPage8.Controls.Add(Me.GroupBox8)
        Me.TabPage8.Controls.Add(Me.GroupBox7)
        Me.TabPage8.Location = New System.Drawing.Point(4, 25)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Size = New System.Drawing.Size(865, 400)
        Me.TabPage8.TabIndex = 7
        Me.TabPage8.Text = "系统设置"
        Me.TabPage8.UseVisualStyleBackColor = True
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.Panel1)
        Me.GroupBox9.Controls.Add(Me.Panel3)
        Me.GroupBox9.Location = New System.Drawing.Point(522, 19)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(339, 367)
        Me.GroupBox9.TabIndex = 67
        Me.GroupBox9.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.reguser)
        Me.Panel1.Controls.Add(Me.OK)
        Me.Panel1.Controls.Add(Me.UsernameTextBox)
        Me.Panel1.Controls.Add(Me.PasswordTextBox)
        Me.Panel1.Controls.Add(Me.Label13)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Location = New System.Drawing.Point(14, 20)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(318, 103)
        Me.Panel1.TabIndex = 78
        '
        'reguser
        '
        Me.reguser.AutoSize = True
        Me.reguser.BackColor = System.Drawing.Color.Transparent
        Me.reguser.ForeColor = System.Drawing.Color.White
        Me.reguser.LinkColor = System.Drawing.Color.Black
        Me.reguser.Location = New System.Drawing.Point(90, 83)
        Me.reguser.Name = "reguser"
        Me.reguser.Size = New System.Drawing.Size(53, 12)
        Me.reguser.TabIndex = 76
        Me.reguser.TabStop = True
        Me.reguser.Text = "免费注册"
        '
        'OK
        '
        Me.OK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.OK.FlatAppearance.BorderSize = 0
        Me.OK.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.OK.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.OK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.OK.Location = New System.Drawing.Point(206, 78)
        Me.OK.Name = "OK"
        Me.OK.Size = New System.Drawing.Size(74, 23)
        Me.OK.TabIndex = 3
        Me.OK.Text = "登陆(&O)"
        '
        'UsernameTextBox
        '
        Me.UsernameTextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.UsernameTextBox.Location = New System.Drawing.Point(92, 10)
        Me.UsernameTextBox.Name = "UsernameTextBox"
        Me.UsernameTextBox.Size = New System.Drawing.Size(192, 21)
        Me.UsernameTextBox.TabIndex = 1
        '
        'PasswordTextBox
        '
        Me.PasswordTextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PasswordTextBox.Location = New System.Drawing.Point(92, 41)
        Me.PasswordTextBox.Name = "PasswordTextBox"
        Me.PasswordTextBox.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.PasswordTextBox.Size = New System.Drawing.Size(192, 21)
        Me.PasswordTextBox.TabIndex = 2
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Location = New System.Drawing.Point(19, 50)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(41, 12)
        Me.Label13.TabIndex = 72
        Me.Label13.Text = "密  码"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(19, 10)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(41, 12)
        Me.Label5.TabIndex = 71
        Me.Label5.Text = "用户名"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Transparent
        Me.Panel3.Controls.Add(Me.Label20)
        Me.Panel3.Controls.Add(Me.Label19)
        Me.Panel3.Controls.Add(Me.Textqq)
        Me.Panel3.Controls.Add(Me.LinkLabel3)
        Me.Panel3.Controls.Add(Me.LinkLabel4)
        Me.Panel3.Controls.Add(Me.Label15)
        Me.Panel3.Controls.Add(Me.Label14)
        Me.Panel3.Controls.Add(Me.Label16)
        Me.Panel3.Controls.Add(Me.Textpassword)
        Me.Panel3.Controls.Add(Me.Textusername)
        Me.Panel3.Controls.Add(Me.Label17)
        Me.Panel3.Controls.Add(Me.Label18)
        Me.Panel3.Location = New System.Drawing.Point(11, 134)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(322, 221)
        Me.Panel3.TabIndex = 77
        Me.Panel3.Visible = False
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Location = New System.Drawing.Point(78, 169)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(77, 12)
        Me.Label20.TabIndex = 15
        Me.Label20.Text = "用于找回密码"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Location = New System.Drawing.Point(18, 141)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(41, 12)
        Me.Label19.TabIndex = 14
        Me.Label19.Text = "联系QQ"
        '
        'Textqq
        '
        Me.Textqq.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Textqq.Location = New System.Drawing.Point(71, 139)
        Me.Textqq.Name = "Textqq"
        Me.Textqq.Size = New System.Drawing.Size(216, 21)
        Me.Textqq.TabIndex = 5
        Me.Textqq.UseSystemPasswordChar = True
        '
        'LinkLabel3
        '
        Me.LinkLabel3.AutoSize = True
        Me.LinkLabel3.Location = New System.Drawing.Point(195, 201)
        Me.LinkLabel3.Name = "LinkLabel3"
        Me.LinkLabel3.Size = New System.Drawing.Size(29, 12)
        Me.LinkLabel3.TabIndex = 12
        Me.LinkLabel3.TabStop = True
        Me.LinkLabel3.Text = "取消"
        '
        'LinkLabel4
        '
        Me.LinkLabel4.AutoSize = True
        Me.LinkLabel4.Location = New System.Drawing.Point(117, 201)
        Me.LinkLabel4.Name = "LinkLabel4"
        Me.LinkLabel4.Size = New System.Drawing.Size(29, 12)
        Me.LinkLabel4.TabIndex = 6
        Me.LinkLabel4.TabStop = True
        Me.LinkLabel4.Text = "确定"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Location = New System.Drawing.Point(74, 4)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(197, 12)
        Me.Label15.TabIndex = 8
        Me.Label15.Text = "用户注册后系统可统计用户学习状态"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Location = New System.Drawing.Point(69, 114)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(155, 12)
        Me.Label14.TabIndex = 7
        Me.Label14.Text = "密码(大于6位)以字母或数字"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Location = New System.Drawing.Point(69, 63)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(113, 12)
        Me.Label16.TabIndex = 6
        Me.Label16.Text = "用户名以字母或数字"
        '
        'Textpassword
        '
        Me.Textpassword.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Textpassword.Location = New System.Drawing.Point(71, 90)
        Me.Textpassword.Name = "Textpassword"
        Me.Textpassword.Size = New System.Drawing.Size(216, 21)
        Me.Textpassword.TabIndex = 4
        Me.Textpassword.UseSystemPasswordChar = True
        '
        'Textusername
        '
        Me.Textusername.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Textusername.Location = New System.Drawing.Point(71, 39)
        Me.Textusername.Name = "Textusername"
        Me.Textusername.Size = New System.Drawing.Size(216, 21)
        Me.Textusername.TabIndex = 3
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Location = New System.Drawing.Point(18, 92)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(41, 12)
        Me.Label17.TabIndex = 2
        Me.Label17.Text = "密  码"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Location = New System.Drawing.Point(18, 42)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(41, 12)
        Me.Label18.TabIndex = 1
        Me.Label18.Text = "用户名"
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.adlist)
        Me.GroupBox8.Controls.Add(Me.AudioOutputCB)
        Me.GroupBox8.Controls.Add(Me.VolumeSldr)
        Me.GroupBox8.Controls.Add(Me.test)
        Me.GroupBox8.Controls.Add(Me.Testtxt)
        Me.GroupBox8.Controls.Add(Me.Label7)
        Me.GroupBox8.Controls.Add(Me.Label6)
        Me.GroupBox8.Controls.Add(Me.RateSldr)
        Me.GroupBox8.Controls.Add(Me.Label8)
        Me.GroupBox8.Controls.Add(Me.VoiceCB)
        Me.GroupBox8.Controls.Add(Me.Label9)
        Me.GroupBox8.Location = New System.Drawing.Point(12, 174)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(504, 212)
        Me.GroupBox8.TabIndex = 65
        Me.GroupBox8.TabStop = False
        '
        'adlist
        '
        Me.adlist.FormattingEnabled = True
        Me.adlist.ItemHeight = 12
        Me.adlist.Location = New System.Drawing.Point(26, 166)
        Me.adlist.Name = "adlist"
        Me.adlist.Size = New System.Drawing.Size(463, 40)
        Me.adlist.TabIndex = 65
        Me.adlist.Visible = False
        '
        'AudioOutputCB
        '
        Me.AudioOutputCB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.AudioOutputCB.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.AudioOutputCB.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.AudioOutputCB.ForeColor = System.Drawing.Color.Black
        Me.AudioOutputCB.Location = New System.Drawing.Point(313, 27)
        Me.AudioOutputCB.Name = "AudioOutputCB"
        Me.AudioOutputCB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.AudioOutputCB.Size = New System.Drawing.Size(157, 20)
        Me.AudioOutputCB.TabIndex = 57
        '
        'VolumeSldr
        '
        Me.VolumeSldr.Cursor = System.Windows.Forms.Cursors.Hand
        Me.VolumeSldr.Location = New System.Drawing.Point(313, 69)
        Me.VolumeSldr.Maximum = 100
        Me.VolumeSldr.Name = "VolumeSldr"
        Me.VolumeSldr.Size = New System.Drawing.Size(157, 45)
        Me.VolumeSldr.TabIndex = 64
        Me.VolumeSldr.Value = 100
        '
        'test
        '
        Me.test.Cursor = System.Windows.Forms.Cursors.Hand
        Me.test.FlatAppearance.BorderSize = 0
        Me.test.FlatAppearance.CheckedBackColor = System.Drawing.Color.Transparent
        Me.test.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.test.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.test.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.test.ForeColor = System.Drawing.Color.Black
        Me.test.Location = New System.Drawing.Point(0, 120)
        Me.test.Name = "test"
        Me.test.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.test.Size = New System.Drawing.Size(73, 25)
        Me.test.TabIndex = 55
        Me.test.Text = "郎读测试"
        Me.test.UseVisualStyleBackColor = False
        '
        'Testtxt
        '
        Me.Testtxt.AcceptsReturn = True
        Me.Testtxt.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.Testtxt.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Testtxt.Location = New System.Drawing.Point(79, 120)
        Me.Testtxt.MaxLength = 0
        Me.Testtxt.Multiline = True
        Me.Testtxt.Name = "Testtxt"
        Me.Testtxt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Testtxt.Size = New System.Drawing.Size(391, 40)
        Me.Testtxt.TabIndex = 56
        Me.Testtxt.Text = "speak to viki"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(6, 27)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(53, 12)
        Me.Label7.TabIndex = 62
        Me.Label7.Text = "人声选择"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(6, 69)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(53, 12)
        Me.Label6.TabIndex = 61
        Me.Label6.Text = "语速调整"
        '
        'RateSldr
        '
        Me.RateSldr.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RateSldr.Location = New System.Drawing.Point(68, 69)
        Me.RateSldr.Minimum = -10
        Me.RateSldr.Name = "RateSldr"
        Me.RateSldr.Size = New System.Drawing.Size(154, 45)
        Me.RateSldr.TabIndex = 63
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(254, 69)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(53, 12)
        Me.Label8.TabIndex = 60
        Me.Label8.Text = "音量调整"
        '
        'VoiceCB
        '
        Me.VoiceCB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.VoiceCB.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.VoiceCB.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.VoiceCB.ForeColor = System.Drawing.Color.Black
        Me.VoiceCB.Location = New System.Drawing.Point(65, 27)
        Me.VoiceCB.Name = "VoiceCB"
        Me.VoiceCB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.VoiceCB.Size = New System.Drawing.Size(157, 20)
        Me.VoiceCB.TabIndex = 58
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(254, 27)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(53, 12)
        Me.Label9.TabIndex = 59
        Me.Label9.Text = "音频输出"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.RadioButton2)
        Me.GroupBox7.Controls.Add(Me.RadioButton1)
        Me.GroupBox7.Controls.Add(Me.modifywords)
        Me.GroupBox7.Controls.Add(Me.Command13)
        Me.GroupBox7.Controls.Add(Me.addwords)
        Me.GroupBox7.Controls.Add(Me.SREngines)
        Me.GroupBox7.Location = New System.Drawing.Point(12, 19)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(504, 150)
        Me.GroupBox7.TabIndex = 39
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "语音识别设置"
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RadioButton2.Location = New System.Drawing.Point(26, 119)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(95, 16)
        Me.RadioButton2.TabIndex = 56
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "普通识别模式"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RadioButton1.Location = New System.Drawing.Point(26, 82)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(95, 16)
        Me.RadioButton1.TabIndex = 55
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "动态识别模式"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'modifywords
        '
        Me.modifywords.Location = New System.Drawing.Point(296, 81)
        Me.modifywords.Multiline = True
        Me.modifywords.Name = "modifywords"
        Me.modifywords.Size = New System.Drawing.Size(193, 30)
        Me.modifywords.TabIndex = 54
        '
        'Command13
        '
        Me.Command13.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Command13.FlatAppearance.BorderSize = 0
        Me.Command13.FlatAppearance.CheckedBackColor = System.Drawing.Color.Transparent
        Me.Command13.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.Command13.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.Command13.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Command13.ForeColor = System.Drawing.Color.Black
        Me.Command13.Location = New System.Drawing.Point(183, 115)
        Me.Command13.Name = "Command13"
        Me.Command13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command13.Size = New System.Drawing.Size(95, 25)
        Me.Command13.TabIndex = 53
        Me.Command13.Text = "语音训练"
        Me.Command13.UseVisualStyleBackColor = False
        '
        'addwords
        '
        Me.addwords.Cursor = System.Windows.Forms.Cursors.Hand
        Me.addwords.FlatAppearance.BorderSize = 0
        Me.addwords.FlatAppearance.CheckedBackColor = System.Drawing.Color.Transparent
        Me.addwords.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.addwords.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.addwords.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.addwords.ForeColor = System.Drawing.Color.Black
        Me.addwords.Location = New System.Drawing.Point(195, 78)
        Me.addwords.Name = "addwords"
        Me.addwords.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.addwords.Size = New System.Drawing.Size(95, 25)
        Me.addwords.TabIndex = 52
        Me.addwords.Text = "添加自定义词"
        Me.addwords.UseVisualStyleBackColor = False
        '
        'SREngines
        '
        Me.SREngines.Cursor = System.Windows.Forms.Cursors.Hand
        Me.SREngines.FormattingEnabled = True
        Me.SREngines.ItemHeight = 12
        Me.SREngines.Location = New System.Drawing.Point(22, 20)
        Me.SREngines.Name = "SREngines"
        Me.SREngines.Size = New System.Drawing.Size(467, 52)
        Me.SREngines.TabIndex = 38
        '
        'TabPage9
        '
        Me.TabPage9.Controls.Add(Me.Button26)
        Me.TabPage9.Controls.Add(Me.Web2)
        Me.TabPage9.Controls.Add(Me.Button17)
        Me.TabPage9.Controls.Add(Me.Button1)
        Me.TabPage9.Controls.Add(Me.Textopin)
        Me.TabPage9.Controls.Add(Me.Button2)
        Me.TabPage9.Location = New System.Drawing.Point(4, 25)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Size = New System.Drawing.Size(865, 400)
        Me.TabPage9.TabIndex = 8
        Me.TabPage9.Text = "退出软件"
        Me.TabPage9.UseVisualStyleBackColor = True
        '
        'Button26
        '
        Me.Button26.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button26.Location = New System.Drawing.Point(705, 350)
        Me.Button26.Name = "Button26"
        Me.Button26.Size = New System.Drawing.Size(67, 35)
        Me.Button26.TabIndex = 5
        Me.Button26.Text = "最小化"
        Me.Button26.UseVisualStyleBackColor = True
        '
        'Web2
        '
        Me.Web2.Location = New System.Drawing.Point(4, 5)
        Me.Web2.MinimumSize = New System.Drawing.Size(20, 20)
        Me.Web2.Name = "Web2"
        Me.Web2.Size = New System.Drawing.Size(857, 339)
        Me.Web2.TabIndex = 4
        '
        'Button17
        '
        Me.Button17.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button17.Location = New System.Drawing.Point(559, 350)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(103, 35)
        Me.Button17.TabIndex = 3
        Me.Button17.Text = "备份用户数据"
        Me.Button17.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.Location = New System.Drawing.Point(778, 350)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(67, 35)
        Me.Button1.TabIndex = 2
        Me.Button1.Text = "退出系统"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Textopin
        '
        Me.Textopin.Location = New System.Drawing.Point(13, 350)
        Me.Textopin.Multiline = True
        Me.Textopin.Name = "Textopin"
        Me.Textopin.Size = New System.Drawing.Size(448, 35)
        Me.Textopin.TabIndex = 1
        '
        'Button2
        '
        Me.Button2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button2.Location = New System.Drawing.Point(467, 350)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(86, 35)
        Me.Button2.TabIndex = 0
        Me.Button2.Text = "提交意见"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'L2
        '
        Me.L2.BackColor = System.Drawing.Color.Transparent
        Me.L2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.L2.ForeColor = System.Drawing.Color.Yellow
        Me.L2.Location = New System.Drawing.Point(0, 586)
        Me.L2.Name = "L2"
        Me.L2.Size = New System.Drawing.Size(884, 40)
        Me.L2.TabIndex = 37
        Me.L2.Text = "www.learnenglish.example"
        Me.L2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Times New Roman", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Yellow
        Me.Label1.Location = New System.Drawing.Point(6, 538)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(873, 36)
        Me.Label1.TabIndex = 40
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.BackColor = System.Drawing.Color.Transparent
        Me.LinkLabel1.Location = New System.Drawing.Point(1016, 23)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(17, 12)
        Me.LinkLabel1.TabIndex = 42
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Ⅹ"
        '
        'LinkLabel2
        '
        Me.LinkLabel2.AutoSize = True
        Me.LinkLabel2.BackColor = System.Drawing.Color.Transparent
        Me.LinkLabel2.Location = New System.Drawing.Point(993, 23)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(17, 12)
        Me.LinkLabel2.TabIndex = 43
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = "__"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Location = New System.Drawing.Point(12, 23)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(131, 12)
        Me.Label10.TabIndex = 44
        Me.Label10.Text = "lorvorio终身免费版"
        '
        'Labuserexp
        '
        Me.Labuserexp.AutoSize = True
        Me.Labuserexp.BackColor = System.Drawing.Color.Transparent
        Me.Labuserexp.Location = New System.Drawing.Point(74, 59)
        Me.Labuserexp.Name = "Labuserexp"
        Me.Labuserexp.Size = New System.Drawing.Size(23, 12)
        Me.Labuserexp.TabIndex = 46
        Me.Labuserexp.Text = "..."
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.BalloonTipText = Nothing
        Me.NotifyIcon1.BalloonTipTitle = Nothing
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Text = "lorvorio"
        Me.NotifyIcon1.Visible = True
        '
        'Button19
        '
        Me.Button19.AutoSize = True
        Me.Button19.BackColor = System.Drawing.Color.Transparent
        Me.Button19.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button19.FlatAppearance.BorderSize = 0
        Me.Button19.FlatAppearance.CheckedBackColor = System.Drawing.Color.Transparent
        Me.Button19.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.Button19.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.Button19.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button19.ForeColor = System.Drawing.Color.Black
        Me.Button19.Location = New System.Drawing.Point(848, 12)
        Me.Button19.Name = "Button19"
        Me.Button19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button19.Size = New System.Drawing.Size(21, 22)
        Me.Button19.TabIndex = 66
        Me.Button19.Text = "_"
        Me.Button19.UseVisualStyleBackColor = False
        '
        'Timer1
        '
        Me.Timer1.Interval = 10
        '
        'Listgrous
        '
        Me.Listgrous.FormattingEnabled = True
        Me.Listgrous.ItemHeight = 12
        Me.Listgrous.Location = New System.Drawing.Point(6, 519)
        Me.Listgrous.Name = "Listgrous"
        Me.Listgrous.Size = New System.Drawing.Size(873, 64)
        Me.Listgrous.TabIndex = 67
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(21, 59)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(47, 12)
        Me.Label2.TabIndex = 68
        Me.Label2.Text = "用户名:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(294, 59)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(47, 12)
        Me.Label3.TabIndex = 69
        Me.Label3.Text = "经验值:"
        '
        'Labexpre
        '
        Me.Labexpre.AutoSize = True
        Me.Labexpre.BackColor = System.Drawing.Color.Transparent
        Me.Labexpre.Location = New System.Drawing.Point(348, 59)
        Me.Labexpre.Name = "Labexpre"
        Me.Labexpre.Size = New System.Drawing.Size(23, 12)
        Me.Labexpre.TabIndex = 70
        Me.Labexpre.Text = "..."
        '
        'VIKImain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(884, 626)
        Me.Controls.Add(Me.Labexpre)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Listgrous)
        Me.Controls.Add(Me.Labuserexp)
        Me.Controls.Add(Me.Button19)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.LinkLabel2)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.L2)
        Me.Controls.Add(Me.TabControl1)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "VIKImain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.TransparencyKey = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox15.ResumeLayout(False)
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox14.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.GroupBox16.ResumeLayout(False)
        CType(Me.wmp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxWindowsMediaPlayer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox13.PerformLayout()
        Me.GroupBox17.ResumeLayout(False)
        Me.GroupBox18.ResumeLayout(False)
        Me.TabPage10.ResumeLayout(False)
        Me.GroupBox21.ResumeLayout(False)
        Me.GroupBox21.PerformLayout()
        Me.GroupBox19.ResumeLayout(False)
        Me.GroupBox20.ResumeLayout(False)
        Me.TabPage8.ResumeLayout(False)
        Me.GroupBox9.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        CType(Me.VolumeSldr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RateSldr, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.TabPage9.ResumeLayout(False)
        Me.TabPage9.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
