<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmmain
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmmain))
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.chkhumanemulation = New System.Windows.Forms.CheckBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtmaxseachtime = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtminsearchtime = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.btnremoveduplicates = New System.Windows.Forms.Button()
        Me.btnsave = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtscrapresults = New System.Windows.Forms.TextBox()
        Me.btnstartscrap = New System.Windows.Forms.Button()
        Me.btnimportkeywords = New System.Windows.Forms.Button()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.chkfiltering = New System.Windows.Forms.CheckBox()
        Me.cbtime = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.cbnoresults = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtfootprint = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cblocal = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cblanguage = New System.Windows.Forms.ComboBox()
        Me.txtkeywords = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtmax = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtmin = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btnsavepr = New System.Windows.Forms.Button()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.Website = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PR = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnstartprcheck = New System.Windows.Forms.Button()
        Me.btnimportwebsites = New System.Windows.Forms.Button()
        Me.txtwebsites = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txttimeout = New System.Windows.Forms.TextBox()
        Me.btnloadproxyfile = New System.Windows.Forms.Button()
        Me.txtproxyfile = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.StatusStrip2 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripProgressBar1 = New System.Windows.Forms.ToolStripProgressBar()
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser()
        Me.opnfldlg = New System.Windows.Forms.OpenFileDialog()
        Me.svfldlg = New System.Windows.Forms.SaveFileDialog()
        Me.tmrsearches = New System.Windows.Forms.Timer(Me.components)
        Me.tmrprcheck = New System.Windows.Forms.Timer(Me.components)
        Me.svdlgcsv = New System.Windows.Forms.SaveFileDialog()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.timerclicker = New System.Windows.Forms.Timer(Me.components)
        Me.tmrupdate = New System.Windows.Forms.Timer(Me.components)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.StatusStrip2.SuspendLayout()
        Me.SuspendLayout()
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.TabControl1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.StatusStrip2)
        Me.SplitContainer1.Panel2.Controls.Add(Me.WebBrowser1)
        Me.SplitContainer1.Panel2MinSize = 1
        Me.SplitContainer1.Size = New System.Drawing.Size(868, 664)
        Me.SplitContainer1.SplitterDistance = 389
        Me.SplitContainer1.SplitterWidth = 1
        Me.SplitContainer1.TabIndex = 0
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(389, 664)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Button1)
        Me.TabPage1.Controls.Add(Me.StatusStrip1)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Controls.Add(Me.btnremoveduplicates)
        Me.TabPage1.Controls.Add(Me.btnsave)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.txtscrapresults)
        Me.TabPage1.Controls.Add(Me.btnstartscrap)
        Me.TabPage1.Controls.Add(Me.btnimportkeywords)
        Me.TabPage1.Controls.Add(Me.GroupBox5)
        Me.TabPage1.Controls.Add(Me.txtkeywords)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(381, 638)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Scraper Options"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(284, 367)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 27
        Me.Button1.Text = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.StatusStrip1.Location = New System.Drawing.Point(3, 613)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(375, 22)
        Me.StatusStrip1.TabIndex = 26
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(0, 17)
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chkhumanemulation)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.txtmaxseachtime)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.txtminsearchtime)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 132)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(351, 77)
        Me.GroupBox1.TabIndex = 25
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Search speed and captcha solving"
        '
        'chkhumanemulation
        '
        Me.chkhumanemulation.AutoSize = True
        Me.chkhumanemulation.Checked = True
        Me.chkhumanemulation.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkhumanemulation.Location = New System.Drawing.Point(21, 27)
        Me.chkhumanemulation.Name = "chkhumanemulation"
        Me.chkhumanemulation.Size = New System.Drawing.Size(145, 17)
        Me.chkhumanemulation.TabIndex = 37
        Me.chkhumanemulation.Text = "Use human emulation bot"
        Me.chkhumanemulation.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(283, 51)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(50, 13)
        Me.Label11.TabIndex = 36
        Me.Label11.Text = "Seconds"
        '
        'txtmaxseachtime
        '
        Me.txtmaxseachtime.Location = New System.Drawing.Point(246, 48)
        Me.txtmaxseachtime.Name = "txtmaxseachtime"
        Me.txtmaxseachtime.Size = New System.Drawing.Size(24, 20)
        Me.txtmaxseachtime.TabIndex = 35
        Me.txtmaxseachtime.Text = "60"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(121, 51)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(119, 13)
        Me.Label14.TabIndex = 34
        Me.Label14.Text = "search for a keyword."
        '
        'txtminsearchtime
        '
        Me.txtminsearchtime.Location = New System.Drawing.Point(94, 48)
        Me.txtminsearchtime.Name = "txtminsearchtime"
        Me.txtminsearchtime.Size = New System.Drawing.Size(21, 20)
        Me.txtminsearchtime.TabIndex = 33
        Me.txtminsearchtime.Text = "30"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(18, 51)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(70, 13)
        Me.Label16.TabIndex = 32
        Me.Label16.Text = "Wait beetwen"
        '
        'btnremoveduplicates
        '
        Me.btnremoveduplicates.Location = New System.Drawing.Point(288, 547)
        Me.btnremoveduplicates.Name = "btnremoveduplicates"
        Me.btnremoveduplicates.Size = New System.Drawing.Size(75, 41)
        Me.btnremoveduplicates.TabIndex = 24
        Me.btnremoveduplicates.Text = "Remove duplicates"
        Me.btnremoveduplicates.UseVisualStyleBackColor = True
        '
        'btnsave
        '
        Me.btnsave.Location = New System.Drawing.Point(288, 498)
        Me.btnsave.Name = "btnsave"
        Me.btnsave.Size = New System.Drawing.Size(75, 41)
        Me.btnsave.TabIndex = 18
        Me.btnsave.Text = "Save results"
        Me.btnsave.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(18, 479)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(150, 13)
        Me.Label2.TabIndex = 23
        Me.Label2.Text = "Search results (ScraperBox):"
        '
        'txtscrapresults
        '
        Me.txtscrapresults.Location = New System.Drawing.Point(14, 498)
        Me.txtscrapresults.Multiline = True
        Me.txtscrapresults.Name = "txtscrapresults"
        Me.txtscrapresults.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtscrapresults.Size = New System.Drawing.Size(256, 90)
        Me.txtscrapresults.TabIndex = 22
        '
        'btnstartscrap
        '
        Me.btnstartscrap.Location = New System.Drawing.Point(287, 278)
        Me.btnstartscrap.Name = "btnstartscrap"
        Me.btnstartscrap.Size = New System.Drawing.Size(75, 39)
        Me.btnstartscrap.TabIndex = 21
        Me.btnstartscrap.Text = "Start scraping"
        Me.btnstartscrap.UseVisualStyleBackColor = True
        '
        'btnimportkeywords
        '
        Me.btnimportkeywords.Location = New System.Drawing.Point(287, 45)
        Me.btnimportkeywords.Name = "btnimportkeywords"
        Me.btnimportkeywords.Size = New System.Drawing.Size(75, 39)
        Me.btnimportkeywords.TabIndex = 20
        Me.btnimportkeywords.Text = "Import keywords"
        Me.btnimportkeywords.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.chkfiltering)
        Me.GroupBox5.Controls.Add(Me.cbtime)
        Me.GroupBox5.Controls.Add(Me.Label10)
        Me.GroupBox5.Controls.Add(Me.cbnoresults)
        Me.GroupBox5.Controls.Add(Me.Label9)
        Me.GroupBox5.Controls.Add(Me.txtfootprint)
        Me.GroupBox5.Controls.Add(Me.Label15)
        Me.GroupBox5.Controls.Add(Me.Label6)
        Me.GroupBox5.Controls.Add(Me.cblocal)
        Me.GroupBox5.Controls.Add(Me.Label7)
        Me.GroupBox5.Controls.Add(Me.cblanguage)
        Me.GroupBox5.Location = New System.Drawing.Point(6, 215)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(256, 261)
        Me.GroupBox5.TabIndex = 19
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Scraper options"
        '
        'chkfiltering
        '
        Me.chkfiltering.AutoSize = True
        Me.chkfiltering.Location = New System.Drawing.Point(14, 181)
        Me.chkfiltering.Name = "chkfiltering"
        Me.chkfiltering.Size = New System.Drawing.Size(134, 17)
        Me.chkfiltering.TabIndex = 18
        Me.chkfiltering.Text = "Disable google filtering"
        Me.chkfiltering.UseVisualStyleBackColor = True
        '
        'cbtime
        '
        Me.cbtime.FormattingEnabled = True
        Me.cbtime.Items.AddRange(New Object() {"Default Language", "USA", "Canada", "United Kingdom", "Australia", "Ireland"})
        Me.cbtime.Location = New System.Drawing.Point(97, 144)
        Me.cbtime.Name = "cbtime"
        Me.cbtime.Size = New System.Drawing.Size(119, 21)
        Me.cbtime.TabIndex = 17
        Me.cbtime.Text = "Default Language"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(12, 145)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(78, 13)
        Me.Label10.TabIndex = 16
        Me.Label10.Text = "Number of hits"
        '
        'cbnoresults
        '
        Me.cbnoresults.FormattingEnabled = True
        Me.cbnoresults.Items.AddRange(New Object() {"All", "100", "200", "300", "400", "500", "600", "700", "800", "900", "1000"})
        Me.cbnoresults.Location = New System.Drawing.Point(96, 98)
        Me.cbnoresults.Name = "cbnoresults"
        Me.cbnoresults.Size = New System.Drawing.Size(121, 21)
        Me.cbnoresults.TabIndex = 15
        Me.cbnoresults.Text = "All"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(11, 106)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(69, 13)
        Me.Label9.TabIndex = 14
        Me.Label9.Text = "Result/Local:"
        '
        'txtfootprint
        '
        Me.txtfootprint.Location = New System.Drawing.Point(14, 235)
        Me.txtfootprint.Name = "txtfootprint"
        Me.txtfootprint.Size = New System.Drawing.Size(231, 20)
        Me.txtfootprint.TabIndex = 13
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(11, 210)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(121, 13)
        Me.Label15.TabIndex = 12
        Me.Label15.Text = "Add a footprint (optional)"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(11, 19)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(79, 13)
        Me.Label6.TabIndex = 8
        Me.Label6.Text = "Search engine:"
        '
        'cblocal
        '
        Me.cblocal.FormattingEnabled = True
        Me.cblocal.Items.AddRange(New Object() {"Yahoo.com", "Bing.com", "Google.com", "Google.no", "Google.dk", "Google.de", "Google.se", "Google.co.uk", "Google.com.au", "Google.co UK", "Google.ca", "Google.com.hk", "Google.fr", "Google.pl", "Google.nz", "Google.nl", "Google.es"})
        Me.cblocal.Location = New System.Drawing.Point(96, 19)
        Me.cblocal.Name = "cblocal"
        Me.cblocal.Size = New System.Drawing.Size(121, 21)
        Me.cblocal.TabIndex = 9
        Me.cblocal.Text = "Google.com"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(11, 61)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(58, 13)
        Me.Label7.TabIndex = 10
        Me.Label7.Text = "Scraperbox"
        '
        'cblanguage
        '
        Me.cblanguage.FormattingEnabled = True
        Me.cblanguage.Items.AddRange(New Object() {"Default Language", "USA", "Canada", "United Kingdom", "Spain", "Italy", "Germany", "Sweden", "Norway", "Finland", "Denmark", "Netherlands", "Poland", "Portugal", "France"})
        Me.cblanguage.Location = New System.Drawing.Point(96, 58)
        Me.cblanguage.Name = "cblanguage"
        Me.cblanguage.Size = New System.Drawing.Size(121, 21)
        Me.cblanguage.TabIndex = 11
        Me.cblanguage.Text = "Default Language"
        '
        'txtkeywords
        '
        Me.txtkeywords.Location = New System.Drawing.Point(6, 21)
        Me.txtkeywords.Multiline = True
        Me.txtkeywords.Name = "txtkeywords"
        Me.txtkeywords.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtkeywords.Size = New System.Drawing.Size(256, 90)
        Me.txtkeywords.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(3, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Keywords"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Label8)
        Me.TabPage3.Controls.Add(Me.txtmax)
        Me.TabPage3.Controls.Add(Me.Label5)
        Me.TabPage3.Controls.Add(Me.txtmin)
        Me.TabPage3.Controls.Add(Me.Label4)
        Me.TabPage3.Controls.Add(Me.btnsavepr)
        Me.TabPage3.Controls.Add(Me.DataGridView1)
        Me.TabPage3.Controls.Add(Me.btnstartprcheck)
        Me.TabPage3.Controls.Add(Me.btnimportwebsites)
        Me.TabPage3.Controls.Add(Me.txtwebsites)
        Me.TabPage3.Controls.Add(Me.Label3)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(381, 638)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Page Rank Check"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(284, 144)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(50, 13)
        Me.Label8.TabIndex = 31
        Me.Label8.Text = "Seconds"
        '
        'txtmax
        '
        Me.txtmax.Location = New System.Drawing.Point(247, 141)
        Me.txtmax.Name = "txtmax"
        Me.txtmax.Size = New System.Drawing.Size(24, 20)
        Me.txtmax.TabIndex = 30
        Me.txtmax.Text = "60"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(122, 144)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(119, 13)
        Me.Label5.TabIndex = 29
        Me.Label5.Text = "search for a keyword."
        '
        'txtmin
        '
        Me.txtmin.Location = New System.Drawing.Point(95, 141)
        Me.txtmin.Name = "txtmin"
        Me.txtmin.Size = New System.Drawing.Size(21, 20)
        Me.txtmin.TabIndex = 28
        Me.txtmin.Text = "30"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(19, 144)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(70, 13)
        Me.Label4.TabIndex = 27
        Me.Label4.Text = "Wait beetwen"
        '
        'btnsavepr
        '
        Me.btnsavepr.Location = New System.Drawing.Point(287, 260)
        Me.btnsavepr.Name = "btnsavepr"
        Me.btnsavepr.Size = New System.Drawing.Size(75, 39)
        Me.btnsavepr.TabIndex = 25
        Me.btnsavepr.Text = "Save results"
        Me.btnsavepr.UseVisualStyleBackColor = True
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToOrderColumns = True
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Website, Me.PR})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView1.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridView1.Location = New System.Drawing.Point(15, 179)
        Me.DataGridView1.Name = "DataGridView1"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridView1.Size = New System.Drawing.Size(256, 224)
        Me.DataGridView1.TabIndex = 23
        '
        'Website
        '
        Me.Website.HeaderText = "Website"
        Me.Website.Name = "Website"
        Me.Website.ReadOnly = True
        Me.Website.Width = 164
        '
        'PR
        '
        Me.PR.HeaderText = "PR"
        Me.PR.Name = "PR"
        Me.PR.ReadOnly = True
        Me.PR.Width = 50
        '
        'btnstartprcheck
        '
        Me.btnstartprcheck.Location = New System.Drawing.Point(287, 91)
        Me.btnstartprcheck.Name = "btnstartprcheck"
        Me.btnstartprcheck.Size = New System.Drawing.Size(75, 39)
        Me.btnstartprcheck.TabIndex = 22
        Me.btnstartprcheck.Text = "Start Pagerank check"
        Me.btnstartprcheck.UseVisualStyleBackColor = True
        '
        'btnimportwebsites
        '
        Me.btnimportwebsites.Location = New System.Drawing.Point(287, 40)
        Me.btnimportwebsites.Name = "btnimportwebsites"
        Me.btnimportwebsites.Size = New System.Drawing.Size(75, 39)
        Me.btnimportwebsites.TabIndex = 21
        Me.btnimportwebsites.Text = "Import websites"
        Me.btnimportwebsites.UseVisualStyleBackColor = True
        '
        'txtwebsites
        '
        Me.txtwebsites.Location = New System.Drawing.Point(15, 40)
        Me.txtwebsites.Multiline = True
        Me.txtwebsites.Name = "txtwebsites"
        Me.txtwebsites.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtwebsites.Size = New System.Drawing.Size(256, 90)
        Me.txtwebsites.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 15)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(86, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Add Websites():"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Label12)
        Me.TabPage2.Controls.Add(Me.txttimeout)
        Me.TabPage2.Controls.Add(Me.btnloadproxyfile)
        Me.TabPage2.Controls.Add(Me.txtproxyfile)
        Me.TabPage2.Controls.Add(Me.Label13)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(381, 638)
        Me.TabPage2.TabIndex = 3
        Me.TabPage2.Text = "Proxy Options"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(18, 230)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(85, 13)
        Me.Label12.TabIndex = 25
        Me.Label12.Text = "Set timout in ms:"
        '
        'txttimeout
        '
        Me.txttimeout.Location = New System.Drawing.Point(127, 223)
        Me.txttimeout.Name = "txttimeout"
        Me.txttimeout.Size = New System.Drawing.Size(75, 20)
        Me.txttimeout.TabIndex = 24
        Me.txttimeout.Text = "10000"
        '
        'btnloadproxyfile
        '
        Me.btnloadproxyfile.Location = New System.Drawing.Point(274, 178)
        Me.btnloadproxyfile.Name = "btnloadproxyfile"
        Me.btnloadproxyfile.Size = New System.Drawing.Size(76, 26)
        Me.btnloadproxyfile.TabIndex = 23
        Me.btnloadproxyfile.Text = "Browse"
        Me.btnloadproxyfile.UseVisualStyleBackColor = True
        '
        'txtproxyfile
        '
        Me.txtproxyfile.Enabled = False
        Me.txtproxyfile.Location = New System.Drawing.Point(76, 178)
        Me.txtproxyfile.Name = "txtproxyfile"
        Me.txtproxyfile.Size = New System.Drawing.Size(181, 20)
        Me.txtproxyfile.TabIndex = 22
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(18, 178)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(52, 13)
        Me.Label13.TabIndex = 21
        Me.Label13.Text = "Proxy format:"
        '
        'StatusStrip2
        '
        Me.StatusStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripProgressBar1})
        Me.StatusStrip2.Location = New System.Drawing.Point(0, 642)
        Me.StatusStrip2.Name = "StatusStrip2"
        Me.StatusStrip2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StatusStrip2.Size = New System.Drawing.Size(478, 22)
        Me.StatusStrip2.TabIndex = 1
        Me.StatusStrip2.Text = "StatusStrip2"
        '
        'ToolStripProgressBar1
        '
        Me.ToolStripProgressBar1.Name = "ToolStripProgressBar1"
        Me.ToolStripProgressBar1.Size = New System.Drawing.Size(100, 16)
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WebBrowser1.Location = New System.Drawing.Point(0, 0)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.ScriptErrorsSuppressed = True
        Me.WebBrowser1.Size = New System.Drawing.Size(478, 664)
        Me.WebBrowser1.TabIndex = 0
        '
        'opnfldlg
        '
        Me.opnfldlg.FileName = "OpenFileDialog1"
        '
        'tmrsearches
        '
        Me.tmrsearches.Interval = 200
        '
        'Timer1
        '
        Me.Timer1.Interval = 500
        '
        'timerclicker
        '
        Me.timerclicker.Interval = 10000
        '
        'tmrupdate
        '
        Me.tmrupdate.Interval = 1000
        '
        'frmmain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(868, 664)
        Me.Controls.Add(Me.SplitContainer1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmmain"
        Me.Text = "Scraper"
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.StatusStrip2.ResumeLayout(False)
        Me.StatusStrip2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents btnsave As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtscrapresults As System.Windows.Forms.TextBox
    Friend WithEvents btnstartscrap As System.Windows.Forms.Button
    Friend WithEvents btnimportkeywords As System.Windows.Forms.Button
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents txtfootprint As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cblocal As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cblanguage As System.Windows.Forms.ComboBox
    Friend WithEvents txtkeywords As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents opnfldlg As System.Windows.Forms.OpenFileDialog
    Friend WithEvents svfldlg As System.Windows.Forms.SaveFileDialog
    Friend WithEvents tmrsearches As System.Windows.Forms.Timer
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents txtwebsites As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnimportwebsites As System.Windows.Forms.Button
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents btnstartprcheck As System.Windows.Forms.Button
    Friend WithEvents btnsavepr As System.Windows.Forms.Button
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txttimeout As System.Windows.Forms.TextBox
    Friend WithEvents btnloadproxyfile As System.Windows.Forms.Button
    Friend WithEvents txtproxyfile As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents btnremoveduplicates As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtmax As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtmin As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents tmrprcheck As System.Windows.Forms.Timer
    Friend WithEvents Website As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PR As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents svdlgcsv As System.Windows.Forms.SaveFileDialog
    Friend WithEvents cbnoresults As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cbtime As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents chkhumanemulation As System.Windows.Forms.CheckBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtmaxseachtime As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtminsearchtime As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents StatusStrip2 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripProgressBar1 As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents timerclicker As System.Windows.Forms.Timer
    Friend WithEvents tmrupdate As System.Windows.Forms.Timer
    Friend WithEvents chkfiltering As System.Windows.Forms.CheckBox
    Friend WithEvents WebBrowser1 As System.Windows.Forms.WebBrowser

End Class
