Partial Class frmMessenger
    Inherits DevComponents.DotNetBar.OfficeForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim FlatScrollBarRenderer1 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
        Dim NamedStyle13 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color1007636246560238731937", "DataAreaDefault")
        Dim NamedStyle14 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text1097636246560238731937", "DataAreaDefault")
        Dim TextCellType16 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle15 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static1201636246560238731937")
        Dim TextCellType17 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle16 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color1657636246560239823939", "DataAreaDefault")
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim FlatScrollBarRenderer2 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType7 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType8 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType9 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType10 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Me.CmsChatlist = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.TsmOpenChat = New System.Windows.Forms.ToolStripMenuItem()
        Me.TsmChatAlrim = New System.Windows.Forms.ToolStripMenuItem()
        Me.TsmChatRead = New System.Windows.Forms.ToolStripMenuItem()
        Me.TsmChatExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.TabControlClass1 = New renmeNo.TabControlClass()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.sTabUser2 = New DevComponents.DotNetBar.TabControl()
        Me.TabControlPanel1 = New DevComponents.DotNetBar.TabControlPanel()
        Me.sprUserList1 = New FarPoint.Win.Spread.FpSpread()
        Me.sprUserList1_현재사용중 = New FarPoint.Win.Spread.SheetView()
        Me.sprUserList1_중지 = New FarPoint.Win.Spread.SheetView()
        Me.TabItem1 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabControlPanel2 = New DevComponents.DotNetBar.TabControlPanel()
        Me.sprUserList2 = New FarPoint.Win.Spread.FpSpread()
        Me.sprUserList2_현재사용중 = New FarPoint.Win.Spread.SheetView()
        Me.sprUserList2_중지 = New FarPoint.Win.Spread.SheetView()
        Me.TabItem2 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TxtUserSearch = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.SprChatlist = New FarPoint.Win.Spread.FpSpread()
        Me.SprChatlist_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.BtnAllAlrim = New DevComponents.DotNetBar.ButtonX()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.BtnInviteChat = New DevComponents.DotNetBar.ButtonX()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TxtChatSearch = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.TabControl1 = New DevComponents.DotNetBar.TabControl()
        Me.TabControlPanel3 = New DevComponents.DotNetBar.TabControlPanel()
        Me.SprComList = New FarPoint.Win.Spread.FpSpread()
        Me.SheetView1 = New FarPoint.Win.Spread.SheetView()
        Me.SheetView2 = New FarPoint.Win.Spread.SheetView()
        Me.TabItem3 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabControlPanel4 = New DevComponents.DotNetBar.TabControlPanel()
        Me.SprComBuseo = New FarPoint.Win.Spread.FpSpread()
        Me.SprComBuseo_현재사용중 = New FarPoint.Win.Spread.SheetView()
        Me.SprComBuseo_중지 = New FarPoint.Win.Spread.SheetView()
        Me.FpSpread2 = New FarPoint.Win.Spread.FpSpread()
        Me.SheetView5 = New FarPoint.Win.Spread.SheetView()
        Me.SheetView6 = New FarPoint.Win.Spread.SheetView()
        Me.TabItem4 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Panel16 = New System.Windows.Forms.Panel()
        Me.BtnExit = New DevComponents.DotNetBar.ButtonX()
        Me.btnLocationSave = New DevComponents.DotNetBar.ButtonItem()
        Me.btnLocationClear = New DevComponents.DotNetBar.ButtonItem()
        Me.BtnComputer = New DevComponents.DotNetBar.ButtonX()
        Me.LblSearchimage = New DevComponents.DotNetBar.LabelX()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TxtComSearch = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.SprComChatlist = New FarPoint.Win.Spread.FpSpread()
        Me.SprComChatlist_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.BtnComAllAlrim = New DevComponents.DotNetBar.ButtonX()
        Me.BtnComInviteChat = New DevComponents.DotNetBar.ButtonX()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TxtComChatSearch = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.PnlMemoList = New System.Windows.Forms.Panel()
        Me.SprGongtongMemo = New FarPoint.Win.Spread.FpSpread()
        Me.SprGongtongMemo_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.BtnMemoGongtongAlrim = New DevComponents.DotNetBar.ButtonX()
        Me.btnGongtongWrite = New DevComponents.DotNetBar.ButtonX()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.SprBuseoMemo = New FarPoint.Win.Spread.FpSpread()
        Me.SprBuseoMemo_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel15 = New System.Windows.Forms.Panel()
        Me.BtnMemoBuseoAlrim = New DevComponents.DotNetBar.ButtonX()
        Me.btnBuseoWrite = New DevComponents.DotNetBar.ButtonX()
        Me.LblBuseoMyung = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ImageListTab_PNG = New System.Windows.Forms.ImageList(Me.components)
        Me.Label8 = New System.Windows.Forms.Label()
        Me.LblLockMent = New System.Windows.Forms.Label()
        Me.BtnUnLock = New System.Windows.Forms.Button()
        Me.TxtPassword = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.CmsMemo = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.TsmMemoModify = New System.Windows.Forms.ToolStripMenuItem()
        Me.TsmMemoDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.CmsComlist = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.TsmComChat = New System.Windows.Forms.ToolStripMenuItem()
        Me.TsmAllChoice = New System.Windows.Forms.ToolStripMenuItem()
        Me.TsmAllUnchioce = New System.Windows.Forms.ToolStripMenuItem()
        Me.ComboItem4 = New DevComponents.Editors.ComboItem()
        Me.ComboItem3 = New DevComponents.Editors.ComboItem()
        Me.ComboItem2 = New DevComponents.Editors.ComboItem()
        Me.ComboItem1 = New DevComponents.Editors.ComboItem()
        Me.NotifyIcon = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.CmsTrayIcon = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.TsmTrayOpen = New System.Windows.Forms.ToolStripMenuItem()
        Me.TsmLock = New System.Windows.Forms.ToolStripMenuItem()
        Me.TsmLogout = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmSetting = New System.Windows.Forms.ToolStripMenuItem()
        Me.TsmExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.TimerMessenger = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.StyleManager1 = New DevComponents.DotNetBar.StyleManager(Me.components)
        Me.TimerOnline = New System.Windows.Forms.Timer(Me.components)
        Me.Timer1minute = New System.Windows.Forms.Timer(Me.components)
        Me.CmsChatlist.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.TabControlClass1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.sTabUser2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.sTabUser2.SuspendLayout()
        Me.TabControlPanel1.SuspendLayout()
        CType(Me.sprUserList1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprUserList1_현재사용중, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprUserList1_중지, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControlPanel2.SuspendLayout()
        CType(Me.sprUserList2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprUserList2_현재사용중, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprUserList2_중지, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel6.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.Panel10.SuspendLayout()
        CType(Me.SprChatlist, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SprChatlist_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel8.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.Panel9.SuspendLayout()
        CType(Me.TabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabControlPanel3.SuspendLayout()
        CType(Me.SprComList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SheetView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SheetView2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControlPanel4.SuspendLayout()
        CType(Me.SprComBuseo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SprComBuseo_현재사용중, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SprComBuseo_중지, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FpSpread2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SheetView5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SheetView6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel5.SuspendLayout()
        Me.Panel16.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        CType(Me.SprComChatlist, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SprComChatlist_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel11.SuspendLayout()
        Me.Panel12.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.PnlMemoList.SuspendLayout()
        CType(Me.SprGongtongMemo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SprGongtongMemo_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel7.SuspendLayout()
        Me.Panel14.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.Panel13.SuspendLayout()
        CType(Me.SprBuseoMemo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SprBuseoMemo_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.Panel15.SuspendLayout()
        Me.CmsMemo.SuspendLayout()
        Me.CmsComlist.SuspendLayout()
        Me.CmsTrayIcon.SuspendLayout()
        Me.SuspendLayout()
        '
        'CmsChatlist
        '
        Me.CmsChatlist.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TsmOpenChat, Me.TsmChatAlrim, Me.TsmChatRead, Me.TsmChatExit})
        Me.CmsChatlist.Name = "ContextMenuStrip1"
        Me.CmsChatlist.Size = New System.Drawing.Size(156, 92)
        '
        'TsmOpenChat
        '
        Me.TsmOpenChat.Name = "TsmOpenChat"
        Me.TsmOpenChat.Size = New System.Drawing.Size(155, 22)
        Me.TsmOpenChat.Text = "채팅방 열기"
        '
        'TsmChatAlrim
        '
        Me.TsmChatAlrim.Name = "TsmChatAlrim"
        Me.TsmChatAlrim.Size = New System.Drawing.Size(155, 22)
        Me.TsmChatAlrim.Text = "알림 켜기/끄기"
        '
        'TsmChatRead
        '
        Me.TsmChatRead.Name = "TsmChatRead"
        Me.TsmChatRead.Size = New System.Drawing.Size(155, 22)
        Me.TsmChatRead.Text = "읽음 처리"
        '
        'TsmChatExit
        '
        Me.TsmChatExit.Name = "TsmChatExit"
        Me.TsmChatExit.Size = New System.Drawing.Size(155, 22)
        Me.TsmChatExit.Text = "채팅방 나가기"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.White
        Me.Panel3.Controls.Add(Me.TabControlClass1)
        Me.Panel3.Controls.Add(Me.Label8)
        Me.Panel3.Controls.Add(Me.LblLockMent)
        Me.Panel3.Controls.Add(Me.BtnUnLock)
        Me.Panel3.Controls.Add(Me.TxtPassword)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(584, 661)
        Me.Panel3.TabIndex = 38
        '
        'TabControlClass1
        '
        Me.TabControlClass1.Alignment = System.Windows.Forms.TabAlignment.Left
        Me.TabControlClass1.Controls.Add(Me.TabPage1)
        Me.TabControlClass1.Controls.Add(Me.TabPage2)
        Me.TabControlClass1.Controls.Add(Me.TabPage5)
        Me.TabControlClass1.Controls.Add(Me.TabPage6)
        Me.TabControlClass1.Controls.Add(Me.TabPage3)
        Me.TabControlClass1.Controls.Add(Me.TabPage4)
        Me.TabControlClass1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlClass1.ImageList = Me.ImageListTab_PNG
        Me.TabControlClass1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.TabControlClass1.ItemSize = New System.Drawing.Size(60, 60)
        Me.TabControlClass1.Location = New System.Drawing.Point(0, 0)
        Me.TabControlClass1.Multiline = True
        Me.TabControlClass1.Name = "TabControlClass1"
        Me.TabControlClass1.Padding = New System.Drawing.Point(2, 0)
        Me.TabControlClass1.SelectedIndex = 0
        Me.TabControlClass1.ShowToolTips = True
        Me.TabControlClass1.Size = New System.Drawing.Size(584, 661)
        Me.TabControlClass1.TabIndex = 35
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.White
        Me.TabPage1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.TabPage1.Controls.Add(Me.Panel1)
        Me.TabPage1.Controls.Add(Me.Panel6)
        Me.TabPage1.Location = New System.Drawing.Point(64, 4)
        Me.TabPage1.Margin = New System.Windows.Forms.Padding(0)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(519, 656)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.ToolTipText = "친구"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.sTabUser2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 76)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(519, 580)
        Me.Panel1.TabIndex = 10
        '
        'sTabUser2
        '
        Me.sTabUser2.BackColor = System.Drawing.Color.White
        Me.sTabUser2.CanReorderTabs = True
        Me.sTabUser2.ColorScheme.TabBackground = System.Drawing.Color.White
        Me.sTabUser2.ColorScheme.TabBackground2 = System.Drawing.Color.Empty
        Me.sTabUser2.ColorScheme.TabItemBackground = System.Drawing.Color.White
        Me.sTabUser2.Controls.Add(Me.TabControlPanel1)
        Me.sTabUser2.Controls.Add(Me.TabControlPanel2)
        Me.sTabUser2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sTabUser2.FixedTabSize = New System.Drawing.Size(0, 27)
        Me.sTabUser2.ForeColor = System.Drawing.Color.Black
        Me.sTabUser2.Location = New System.Drawing.Point(0, 0)
        Me.sTabUser2.Name = "sTabUser2"
        Me.sTabUser2.SelectedTabFont = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sTabUser2.SelectedTabIndex = 0
        Me.sTabUser2.Size = New System.Drawing.Size(519, 580)
        Me.sTabUser2.Style = DevComponents.DotNetBar.eTabStripStyle.Office2010
        Me.sTabUser2.TabIndex = 0
        Me.sTabUser2.TabLayoutType = DevComponents.DotNetBar.eTabLayoutType.FixedWithNavigationBox
        Me.sTabUser2.Tabs.Add(Me.TabItem1)
        Me.sTabUser2.Tabs.Add(Me.TabItem2)
        Me.sTabUser2.Text = "TabControl1"
        '
        'TabControlPanel1
        '
        Me.TabControlPanel1.CanvasColor = System.Drawing.Color.Transparent
        Me.TabControlPanel1.Controls.Add(Me.sprUserList1)
        Me.TabControlPanel1.DisabledBackColor = System.Drawing.Color.Empty
        Me.TabControlPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel1.Location = New System.Drawing.Point(0, 32)
        Me.TabControlPanel1.Name = "TabControlPanel1"
        Me.TabControlPanel1.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel1.Size = New System.Drawing.Size(519, 548)
        Me.TabControlPanel1.Style.BackColor1.Color = System.Drawing.Color.White
        Me.TabControlPanel1.Style.BackColor2.Color = System.Drawing.Color.White
        Me.TabControlPanel1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel1.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(172, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.TabControlPanel1.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
            Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel1.Style.GradientAngle = -90
        Me.TabControlPanel1.TabIndex = 1
        Me.TabControlPanel1.TabItem = Me.TabItem1
        '
        'sprUserList1
        '
        Me.sprUserList1.AccessibleDescription = "sprUserList1, 현재사용중, Row 0, Column 0, "
        Me.sprUserList1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprUserList1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprUserList1.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprUserList1.HorizontalScrollBar.Name = ""
        FlatScrollBarRenderer1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprUserList1.HorizontalScrollBar.Renderer = FlatScrollBarRenderer1
        Me.sprUserList1.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Always
        Me.sprUserList1.Location = New System.Drawing.Point(1, 1)
        Me.sprUserList1.Name = "sprUserList1"
        NamedStyle13.BackColor = System.Drawing.Color.Empty
        NamedStyle13.Font = New System.Drawing.Font("돋움", 9.0!)
        NamedStyle13.ForeColor = System.Drawing.Color.Empty
        NamedStyle13.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        NamedStyle13.Parent = "DataAreaDefault"
        NamedStyle13.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        NamedStyle14.BackColor = System.Drawing.Color.Empty
        TextCellType16.MaxLength = 32000
        NamedStyle14.CellType = TextCellType16
        NamedStyle14.Font = New System.Drawing.Font("돋움", 9.0!)
        NamedStyle14.ForeColor = System.Drawing.Color.Empty
        NamedStyle14.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        NamedStyle14.Parent = "DataAreaDefault"
        NamedStyle14.Renderer = TextCellType16
        NamedStyle14.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        NamedStyle15.BackColor = System.Drawing.Color.Empty
        TextCellType17.Static = True
        NamedStyle15.CellType = TextCellType17
        NamedStyle15.ForeColor = System.Drawing.Color.Empty
        NamedStyle15.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle15.Renderer = TextCellType17
        NamedStyle15.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle16.BackColor = System.Drawing.Color.Empty
        NamedStyle16.ForeColor = System.Drawing.Color.Empty
        NamedStyle16.Parent = "DataAreaDefault"
        Me.sprUserList1.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprUserList1_현재사용중, Me.sprUserList1_중지})
        Me.sprUserList1.Size = New System.Drawing.Size(517, 546)
        Me.sprUserList1.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2016White
        Me.sprUserList1.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {NamedStyle13, NamedStyle14, NamedStyle15, NamedStyle16})
        Me.sprUserList1.TabIndex = 1
        Me.sprUserList1.TabStrip.ButtonPolicy = FarPoint.Win.Spread.TabStripButtonPolicy.AsNeeded
        Me.sprUserList1.TabStrip.DefaultSheetTab.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.sprUserList1.TabStripInsertTab = False
        Me.sprUserList1.TabStripPolicy = FarPoint.Win.Spread.TabStripPolicy.Never
        Me.sprUserList1.TabStripRatio = 0.6R
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprUserList1.TextTipAppearance = TipAppearance1
        Me.sprUserList1.VerticalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprUserList1.VerticalScrollBar.Name = ""
        FlatScrollBarRenderer2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprUserList1.VerticalScrollBar.Renderer = FlatScrollBarRenderer2
        Me.sprUserList1.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprUserList1.ActiveSheetIndex = 0
        Me.sprUserList1.SetActiveViewport(0, -1, -1)
        Me.sprUserList1.SetActiveViewport(1, 1, 0)
        '
        'sprUserList1_현재사용중
        '
        Me.sprUserList1_현재사용중.Reset()
        Me.sprUserList1_현재사용중.SheetName = "현재사용중"
        Me.sprUserList1_현재사용중.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprUserList1_현재사용중.ColumnCount = 15
        Me.sprUserList1_현재사용중.RowCount = 0
        Me.sprUserList1_현재사용중.ActiveColumnIndex = -1
        Me.sprUserList1_현재사용중.ActiveRowIndex = -1
        Me.sprUserList1_현재사용중.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Default
        Me.sprUserList1_현재사용중.ColumnFooter.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.sprUserList1_현재사용중.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprUserList1_현재사용중.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprUserList1_현재사용중.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprUserList1_현재사용중.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprUserList1_현재사용중.ColumnFooter.DefaultStyle.Locked = False
        Me.sprUserList1_현재사용중.ColumnFooter.DefaultStyle.Parent = "ColumnFooterFlatOffice2016White"
        Me.sprUserList1_현재사용중.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprUserList1_현재사용중.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprUserList1_현재사용중.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprUserList1_현재사용중.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprUserList1_현재사용중.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprUserList1_현재사용중.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprUserList1_현재사용중.ColumnFooterSheetCornerStyle.Locked = False
        Me.sprUserList1_현재사용중.ColumnFooterSheetCornerStyle.Parent = "CornerFooterFlatOffice2016White"
        Me.sprUserList1_현재사용중.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprUserList1_현재사용중.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprUserList1_현재사용중.ColumnHeader.Cells.Get(0, 0).Value = " "
        Me.sprUserList1_현재사용중.ColumnHeader.Cells.Get(0, 1).Value = "사용자ID"
        Me.sprUserList1_현재사용중.ColumnHeader.Cells.Get(0, 2).Value = "사용자이름"
        Me.sprUserList1_현재사용중.ColumnHeader.Cells.Get(0, 3).Value = "부서"
        Me.sprUserList1_현재사용중.ColumnHeader.Cells.Get(0, 4).Value = "세부부서"
        Me.sprUserList1_현재사용중.ColumnHeader.Cells.Get(0, 5).Value = "표시"
        Me.sprUserList1_현재사용중.ColumnHeader.Cells.Get(0, 6).Value = " "
        Me.sprUserList1_현재사용중.ColumnHeader.Cells.Get(0, 7).Value = "소속"
        Me.sprUserList1_현재사용중.ColumnHeader.Cells.Get(0, 8).Value = "등록일자"
        Me.sprUserList1_현재사용중.ColumnHeader.Cells.Get(0, 9).Value = "중지일자"
        Me.sprUserList1_현재사용중.ColumnHeader.Cells.Get(0, 10).Value = "최초등록일시"
        Me.sprUserList1_현재사용중.ColumnHeader.Cells.Get(0, 11).Value = "등록담당자"
        Me.sprUserList1_현재사용중.ColumnHeader.Cells.Get(0, 12).Value = "최종수정일시"
        Me.sprUserList1_현재사용중.ColumnHeader.Cells.Get(0, 13).Value = "수정담당자"
        Me.sprUserList1_현재사용중.ColumnHeader.Cells.Get(0, 14).Value = "비밀번호변경일자"
        Me.sprUserList1_현재사용중.ColumnHeader.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.sprUserList1_현재사용중.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprUserList1_현재사용중.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprUserList1_현재사용중.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprUserList1_현재사용중.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprUserList1_현재사용중.ColumnHeader.DefaultStyle.Locked = False
        Me.sprUserList1_현재사용중.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderFlatOffice2016White"
        Me.sprUserList1_현재사용중.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprUserList1_현재사용중.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprUserList1_현재사용중.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprUserList1_현재사용중.ColumnHeader.Rows.Get(0).Height = 23.0!
        Me.sprUserList1_현재사용중.ColumnHeader.Visible = False
        Me.sprUserList1_현재사용중.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.sprUserList1_현재사용중.Columns.Get(0).Label = " "
        Me.sprUserList1_현재사용중.Columns.Get(0).Width = 20.0!
        TextCellType1.Static = True
        Me.sprUserList1_현재사용중.Columns.Get(1).CellType = TextCellType1
        Me.sprUserList1_현재사용중.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprUserList1_현재사용중.Columns.Get(1).Label = "사용자ID"
        Me.sprUserList1_현재사용중.Columns.Get(1).Locked = True
        Me.sprUserList1_현재사용중.Columns.Get(1).Tag = "사용자ID"
        Me.sprUserList1_현재사용중.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprUserList1_현재사용중.Columns.Get(1).Visible = False
        Me.sprUserList1_현재사용중.Columns.Get(1).Width = 90.0!
        TextCellType2.Static = True
        Me.sprUserList1_현재사용중.Columns.Get(2).CellType = TextCellType2
        Me.sprUserList1_현재사용중.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprUserList1_현재사용중.Columns.Get(2).Label = "사용자이름"
        Me.sprUserList1_현재사용중.Columns.Get(2).Locked = True
        Me.sprUserList1_현재사용중.Columns.Get(2).Tag = "사용자이름"
        Me.sprUserList1_현재사용중.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprUserList1_현재사용중.Columns.Get(2).Width = 140.0!
        TextCellType3.Static = True
        Me.sprUserList1_현재사용중.Columns.Get(3).CellType = TextCellType3
        Me.sprUserList1_현재사용중.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprUserList1_현재사용중.Columns.Get(3).Label = "부서"
        Me.sprUserList1_현재사용중.Columns.Get(3).Locked = True
        Me.sprUserList1_현재사용중.Columns.Get(3).Tag = "부서"
        Me.sprUserList1_현재사용중.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprUserList1_현재사용중.Columns.Get(3).Width = 120.0!
        TextCellType4.Static = True
        Me.sprUserList1_현재사용중.Columns.Get(4).CellType = TextCellType4
        Me.sprUserList1_현재사용중.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprUserList1_현재사용중.Columns.Get(4).Label = "세부부서"
        Me.sprUserList1_현재사용중.Columns.Get(4).Locked = True
        Me.sprUserList1_현재사용중.Columns.Get(4).Tag = "세부부서"
        Me.sprUserList1_현재사용중.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprUserList1_현재사용중.Columns.Get(4).Width = 120.0!
        Me.sprUserList1_현재사용중.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprUserList1_현재사용중.Columns.Get(5).Label = "표시"
        Me.sprUserList1_현재사용중.Columns.Get(5).Tag = "표시"
        Me.sprUserList1_현재사용중.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprUserList1_현재사용중.Columns.Get(5).Width = 30.0!
        Me.sprUserList1_현재사용중.Columns.Get(6).Label = " "
        Me.sprUserList1_현재사용중.Columns.Get(6).Width = 20.0!
        TextCellType5.Static = True
        Me.sprUserList1_현재사용중.Columns.Get(7).CellType = TextCellType5
        Me.sprUserList1_현재사용중.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprUserList1_현재사용중.Columns.Get(7).Label = "소속"
        Me.sprUserList1_현재사용중.Columns.Get(7).Locked = True
        Me.sprUserList1_현재사용중.Columns.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprUserList1_현재사용중.Columns.Get(7).Visible = False
        Me.sprUserList1_현재사용중.Columns.Get(7).Width = 100.0!
        Me.sprUserList1_현재사용중.Columns.Get(8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprUserList1_현재사용중.Columns.Get(8).Label = "등록일자"
        Me.sprUserList1_현재사용중.Columns.Get(8).Locked = True
        Me.sprUserList1_현재사용중.Columns.Get(8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprUserList1_현재사용중.Columns.Get(8).Visible = False
        Me.sprUserList1_현재사용중.Columns.Get(8).Width = 80.0!
        Me.sprUserList1_현재사용중.Columns.Get(9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprUserList1_현재사용중.Columns.Get(9).Label = "중지일자"
        Me.sprUserList1_현재사용중.Columns.Get(9).Locked = True
        Me.sprUserList1_현재사용중.Columns.Get(9).Tag = "중지일자"
        Me.sprUserList1_현재사용중.Columns.Get(9).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprUserList1_현재사용중.Columns.Get(9).Visible = False
        Me.sprUserList1_현재사용중.Columns.Get(9).Width = 80.0!
        Me.sprUserList1_현재사용중.Columns.Get(10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprUserList1_현재사용중.Columns.Get(10).Label = "최초등록일시"
        Me.sprUserList1_현재사용중.Columns.Get(10).Tag = "최초등록일시"
        Me.sprUserList1_현재사용중.Columns.Get(10).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprUserList1_현재사용중.Columns.Get(10).Visible = False
        Me.sprUserList1_현재사용중.Columns.Get(10).Width = 125.0!
        Me.sprUserList1_현재사용중.Columns.Get(11).Label = "등록담당자"
        Me.sprUserList1_현재사용중.Columns.Get(11).Tag = "등록담당자"
        Me.sprUserList1_현재사용중.Columns.Get(11).Visible = False
        Me.sprUserList1_현재사용중.Columns.Get(11).Width = 80.0!
        Me.sprUserList1_현재사용중.Columns.Get(12).Label = "최종수정일시"
        Me.sprUserList1_현재사용중.Columns.Get(12).Tag = "최종수정일시"
        Me.sprUserList1_현재사용중.Columns.Get(12).Visible = False
        Me.sprUserList1_현재사용중.Columns.Get(12).Width = 125.0!
        Me.sprUserList1_현재사용중.Columns.Get(13).Label = "수정담당자"
        Me.sprUserList1_현재사용중.Columns.Get(13).Tag = "수정담당자"
        Me.sprUserList1_현재사용중.Columns.Get(13).Visible = False
        Me.sprUserList1_현재사용중.Columns.Get(13).Width = 80.0!
        Me.sprUserList1_현재사용중.Columns.Get(14).Label = "비밀번호변경일자"
        Me.sprUserList1_현재사용중.Columns.Get(14).Locked = True
        Me.sprUserList1_현재사용중.Columns.Get(14).SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.Descending
        Me.sprUserList1_현재사용중.Columns.Get(14).Visible = False
        Me.sprUserList1_현재사용중.Columns.Get(14).Width = 125.0!
        Me.sprUserList1_현재사용중.DataAutoSizeColumns = False
        Me.sprUserList1_현재사용중.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprUserList1_현재사용중.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprUserList1_현재사용중.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprUserList1_현재사용중.DefaultStyle.Locked = False
        Me.sprUserList1_현재사용중.DefaultStyle.Parent = "DataAreaDefault"
        Me.sprUserList1_현재사용중.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprUserList1_현재사용중.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprUserList1_현재사용중.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprUserList1_현재사용중.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprUserList1_현재사용중.FilterBar.DefaultStyle.Locked = False
        Me.sprUserList1_현재사용중.FilterBar.DefaultStyle.Parent = "FilterBarFlatOffice2016White"
        Me.sprUserList1_현재사용중.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprUserList1_현재사용중.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprUserList1_현재사용중.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.sprUserList1_현재사용중.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprUserList1_현재사용중.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprUserList1_현재사용중.FilterBarHeaderStyle.Locked = False
        Me.sprUserList1_현재사용중.FilterBarHeaderStyle.Parent = "FilterBarHeaderFlatOffice2016White"
        Me.sprUserList1_현재사용중.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprUserList1_현재사용중.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprUserList1_현재사용중.HorizontalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.None)
        Me.sprUserList1_현재사용중.OperationMode = FarPoint.Win.Spread.OperationMode.RowMode
        Me.sprUserList1_현재사용중.RowHeader.Columns.Default.Resizable = False
        Me.sprUserList1_현재사용중.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprUserList1_현재사용중.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprUserList1_현재사용중.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprUserList1_현재사용중.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprUserList1_현재사용중.RowHeader.DefaultStyle.Locked = False
        Me.sprUserList1_현재사용중.RowHeader.DefaultStyle.Parent = "RowHeaderFlatOffice2016White"
        Me.sprUserList1_현재사용중.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprUserList1_현재사용중.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprUserList1_현재사용중.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprUserList1_현재사용중.RowHeader.Visible = False
        Me.sprUserList1_현재사용중.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprUserList1_현재사용중.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprUserList1_현재사용중.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprUserList1_현재사용중.SheetCornerStyle.Locked = False
        Me.sprUserList1_현재사용중.SheetCornerStyle.Parent = "CornerHeaderFlatOffice2016White"
        Me.sprUserList1_현재사용중.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprUserList1_현재사용중.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprUserList1_현재사용중.VerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.None)
        Me.sprUserList1_현재사용중.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'sprUserList1_중지
        '
        Me.sprUserList1_중지.Reset()
        Me.sprUserList1_중지.SheetName = "중지"
        Me.sprUserList1_중지.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprUserList1_중지.ColumnCount = 12
        Me.sprUserList1_중지.RowCount = 0
        Me.sprUserList1_중지.ActiveColumnIndex = -1
        Me.sprUserList1_중지.ActiveRowIndex = -1
        Me.sprUserList1_중지.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Classic
        Me.sprUserList1_중지.ColumnFooter.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.sprUserList1_중지.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprUserList1_중지.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprUserList1_중지.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprUserList1_중지.ColumnFooter.DefaultStyle.Locked = False
        Me.sprUserList1_중지.ColumnFooter.DefaultStyle.Parent = "HeaderDefault"
        Me.sprUserList1_중지.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprUserList1_중지.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprUserList1_중지.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprUserList1_중지.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprUserList1_중지.ColumnFooterSheetCornerStyle.Locked = False
        Me.sprUserList1_중지.ColumnFooterSheetCornerStyle.Parent = "HeaderDefault"
        Me.sprUserList1_중지.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprUserList1_중지.ColumnHeader.Cells.Get(0, 0).Value = "사용자ID"
        Me.sprUserList1_중지.ColumnHeader.Cells.Get(0, 1).Value = "사용자이름"
        Me.sprUserList1_중지.ColumnHeader.Cells.Get(0, 2).Value = "부서"
        Me.sprUserList1_중지.ColumnHeader.Cells.Get(0, 3).Value = "세부부서"
        Me.sprUserList1_중지.ColumnHeader.Cells.Get(0, 4).Value = "소속"
        Me.sprUserList1_중지.ColumnHeader.Cells.Get(0, 5).Value = "등록일자"
        Me.sprUserList1_중지.ColumnHeader.Cells.Get(0, 6).Value = "중지일자"
        Me.sprUserList1_중지.ColumnHeader.Cells.Get(0, 7).Value = "최초등록일시"
        Me.sprUserList1_중지.ColumnHeader.Cells.Get(0, 8).Value = "등록담당자"
        Me.sprUserList1_중지.ColumnHeader.Cells.Get(0, 9).Value = "최종수정일시"
        Me.sprUserList1_중지.ColumnHeader.Cells.Get(0, 10).Value = "수정담당자"
        Me.sprUserList1_중지.ColumnHeader.Cells.Get(0, 11).Value = "비밀번호변경일자"
        Me.sprUserList1_중지.ColumnHeader.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.sprUserList1_중지.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprUserList1_중지.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprUserList1_중지.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprUserList1_중지.ColumnHeader.DefaultStyle.Locked = False
        Me.sprUserList1_중지.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprUserList1_중지.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprUserList1_중지.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprUserList1_중지.ColumnHeader.Rows.Get(0).Height = 23.0!
        Me.sprUserList1_중지.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        TextCellType6.Static = True
        Me.sprUserList1_중지.Columns.Get(0).CellType = TextCellType6
        Me.sprUserList1_중지.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprUserList1_중지.Columns.Get(0).Label = "사용자ID"
        Me.sprUserList1_중지.Columns.Get(0).Locked = True
        Me.sprUserList1_중지.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprUserList1_중지.Columns.Get(0).Width = 80.0!
        TextCellType7.Static = True
        Me.sprUserList1_중지.Columns.Get(1).CellType = TextCellType7
        Me.sprUserList1_중지.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprUserList1_중지.Columns.Get(1).Label = "사용자이름"
        Me.sprUserList1_중지.Columns.Get(1).Locked = True
        Me.sprUserList1_중지.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprUserList1_중지.Columns.Get(1).Width = 90.0!
        TextCellType8.Static = True
        Me.sprUserList1_중지.Columns.Get(2).CellType = TextCellType8
        Me.sprUserList1_중지.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprUserList1_중지.Columns.Get(2).Label = "부서"
        Me.sprUserList1_중지.Columns.Get(2).Locked = True
        Me.sprUserList1_중지.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        TextCellType9.Static = True
        Me.sprUserList1_중지.Columns.Get(3).CellType = TextCellType9
        Me.sprUserList1_중지.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprUserList1_중지.Columns.Get(3).Label = "세부부서"
        Me.sprUserList1_중지.Columns.Get(3).Locked = True
        Me.sprUserList1_중지.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        TextCellType10.Static = True
        Me.sprUserList1_중지.Columns.Get(4).CellType = TextCellType10
        Me.sprUserList1_중지.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprUserList1_중지.Columns.Get(4).Label = "소속"
        Me.sprUserList1_중지.Columns.Get(4).Locked = True
        Me.sprUserList1_중지.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprUserList1_중지.Columns.Get(4).Width = 98.0!
        Me.sprUserList1_중지.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprUserList1_중지.Columns.Get(5).Label = "등록일자"
        Me.sprUserList1_중지.Columns.Get(5).Locked = True
        Me.sprUserList1_중지.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprUserList1_중지.Columns.Get(5).Width = 80.0!
        Me.sprUserList1_중지.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprUserList1_중지.Columns.Get(6).Label = "중지일자"
        Me.sprUserList1_중지.Columns.Get(6).Locked = True
        Me.sprUserList1_중지.Columns.Get(6).Tag = "중지일자"
        Me.sprUserList1_중지.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprUserList1_중지.Columns.Get(6).Width = 80.0!
        Me.sprUserList1_중지.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprUserList1_중지.Columns.Get(7).Label = "최초등록일시"
        Me.sprUserList1_중지.Columns.Get(7).Tag = "최초등록일시"
        Me.sprUserList1_중지.Columns.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprUserList1_중지.Columns.Get(7).Width = 125.0!
        Me.sprUserList1_중지.Columns.Get(8).Label = "등록담당자"
        Me.sprUserList1_중지.Columns.Get(8).Tag = "등록담당자"
        Me.sprUserList1_중지.Columns.Get(8).Width = 80.0!
        Me.sprUserList1_중지.Columns.Get(9).Label = "최종수정일시"
        Me.sprUserList1_중지.Columns.Get(9).Tag = "최종수정일시"
        Me.sprUserList1_중지.Columns.Get(9).Width = 125.0!
        Me.sprUserList1_중지.Columns.Get(10).Label = "수정담당자"
        Me.sprUserList1_중지.Columns.Get(10).Tag = "수정담당자"
        Me.sprUserList1_중지.Columns.Get(10).Width = 80.0!
        Me.sprUserList1_중지.Columns.Get(11).Label = "비밀번호변경일자"
        Me.sprUserList1_중지.Columns.Get(11).Locked = True
        Me.sprUserList1_중지.Columns.Get(11).SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.Descending
        Me.sprUserList1_중지.Columns.Get(11).Width = 125.0!
        Me.sprUserList1_중지.DataAutoSizeColumns = False
        Me.sprUserList1_중지.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprUserList1_중지.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprUserList1_중지.DefaultStyle.Locked = False
        Me.sprUserList1_중지.DefaultStyle.Parent = "DataAreaDefault"
        Me.sprUserList1_중지.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprUserList1_중지.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprUserList1_중지.FilterBar.DefaultStyle.Locked = False
        Me.sprUserList1_중지.FilterBar.DefaultStyle.Parent = "FilterBarDefault"
        Me.sprUserList1_중지.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprUserList1_중지.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.sprUserList1_중지.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprUserList1_중지.FilterBarHeaderStyle.Locked = False
        Me.sprUserList1_중지.FilterBarHeaderStyle.Parent = "RowHeaderDefault"
        Me.sprUserList1_중지.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprUserList1_중지.OperationMode = FarPoint.Win.Spread.OperationMode.ReadOnly
        Me.sprUserList1_중지.RowHeader.Columns.Default.Resizable = False
        Me.sprUserList1_중지.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprUserList1_중지.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprUserList1_중지.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprUserList1_중지.RowHeader.DefaultStyle.Locked = False
        Me.sprUserList1_중지.RowHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprUserList1_중지.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprUserList1_중지.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprUserList1_중지.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprUserList1_중지.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprUserList1_중지.SheetCornerStyle.Locked = False
        Me.sprUserList1_중지.SheetCornerStyle.Parent = "HeaderDefault"
        Me.sprUserList1_중지.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprUserList1_중지.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprUserList1_중지.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'TabItem1
        '
        Me.TabItem1.AttachedControl = Me.TabControlPanel1
        Me.TabItem1.BackColor = System.Drawing.Color.White
        Me.TabItem1.BackColor2 = System.Drawing.Color.White
        Me.TabItem1.BorderColor = System.Drawing.Color.White
        Me.TabItem1.Name = "TabItem1"
        Me.TabItem1.Text = "아이디별"
        InitializeUserAndChatTabs()
        InitializeChatAndComputerTabs()
        InitializeComputerBuseoList()
        InitializeComputerChatAndMemoTabs()
        InitializeMemoLockAndMenus()
    End Sub

End Class
