Partial Class frmChatting
    Inherits DevComponents.DotNetBar.OfficeForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim NamedStyle1 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("CornerFooterFlatOffice2016White")
        Dim FlatCornerFooterRenderer7 As FarPoint.Win.Spread.CellType.FlatCornerFooterRenderer = New FarPoint.Win.Spread.CellType.FlatCornerFooterRenderer()
        Dim NamedStyle2 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("ColumnHeaderFlatOffice2016White")
        Dim FlatColumnHeaderRenderer4 As FarPoint.Win.Spread.CellType.FlatColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.FlatColumnHeaderRenderer()
        Dim NamedStyle3 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("FilterBarFlatOffice2016White")
        Dim FilterBarCellType1 As FarPoint.Win.Spread.CellType.FilterBarCellType = New FarPoint.Win.Spread.CellType.FilterBarCellType()
        Dim NamedStyle4 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("FilterBarHeaderFlatOffice2016White")
        Dim FlatFilterBarHeaderRenderer1 As FarPoint.Win.Spread.CellType.FlatFilterBarHeaderRenderer = New FarPoint.Win.Spread.CellType.FlatFilterBarHeaderRenderer()
        Dim NamedStyle5 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("ColumnFooterFlatOffice2016White")
        Dim FlatColumnFooterRenderer7 As FarPoint.Win.Spread.CellType.FlatColumnFooterRenderer = New FarPoint.Win.Spread.CellType.FlatColumnFooterRenderer()
        Dim NamedStyle6 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("RowHeaderFlatOffice2016White")
        Dim FlatRowHeaderRenderer7 As FarPoint.Win.Spread.CellType.FlatRowHeaderRenderer = New FarPoint.Win.Spread.CellType.FlatRowHeaderRenderer()
        Dim NamedStyle7 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("CornerHeaderFlatOffice2016White")
        Dim FlatCornerHeaderRenderer7 As FarPoint.Win.Spread.CellType.FlatCornerHeaderRenderer = New FarPoint.Win.Spread.CellType.FlatCornerHeaderRenderer()
        Dim NamedStyle8 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("DataAreaDefault")
        Dim GeneralCellType1 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim SpreadSkin1 As FarPoint.Win.Spread.SpreadSkin = New FarPoint.Win.Spread.SpreadSkin()
        Dim NamedStyle9 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("ColumnFooterFlatOffice2016White")
        Dim FlatColumnFooterRenderer8 As FarPoint.Win.Spread.CellType.FlatColumnFooterRenderer = New FarPoint.Win.Spread.CellType.FlatColumnFooterRenderer()
        Dim NamedStyle10 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("ColumnHeaderFlatOffice2016White")
        Dim FlatColumnHeaderRenderer5 As FarPoint.Win.Spread.CellType.FlatColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.FlatColumnHeaderRenderer()
        Dim NamedStyle11 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("CornerHeaderFlatOffice2016White")
        Dim FlatCornerHeaderRenderer8 As FarPoint.Win.Spread.CellType.FlatCornerHeaderRenderer = New FarPoint.Win.Spread.CellType.FlatCornerHeaderRenderer()
        Dim NamedStyle12 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("DataAreaDefault")
        Dim GeneralCellType2 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim NamedStyle13 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("FilterBarFlatOffice2016White")
        Dim FilterBarCellType2 As FarPoint.Win.Spread.CellType.FilterBarCellType = New FarPoint.Win.Spread.CellType.FilterBarCellType()
        Dim NamedStyle14 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("FilterBarHeaderFlatOffice2016White")
        Dim FlatFilterBarHeaderRenderer2 As FarPoint.Win.Spread.CellType.FlatFilterBarHeaderRenderer = New FarPoint.Win.Spread.CellType.FlatFilterBarHeaderRenderer()
        Dim FlatFocusIndicatorRenderer2 As FarPoint.Win.Spread.FlatFocusIndicatorRenderer = New FarPoint.Win.Spread.FlatFocusIndicatorRenderer(2, System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.White)
        Dim FlatInterfaceRenderer2 As FarPoint.Win.Spread.FlatInterfaceRenderer = New FarPoint.Win.Spread.FlatInterfaceRenderer()
        Dim NamedStyle15 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("RowHeaderFlatOffice2016White")
        Dim FlatRowHeaderRenderer8 As FarPoint.Win.Spread.CellType.FlatRowHeaderRenderer = New FarPoint.Win.Spread.CellType.FlatRowHeaderRenderer()
        Dim FlatScrollBarRenderer2 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
        Dim StatusBarSkin1 As FarPoint.Win.Spread.StatusBarSkin = New FarPoint.Win.Spread.StatusBarSkin()
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmChatting))
        Me.PanelEx2 = New DevComponents.DotNetBar.PanelEx()
        Me.PanelEx3 = New DevComponents.DotNetBar.PanelEx()
        Me.TxtChat = New System.Windows.Forms.TextBox()
        Me.PanelEx5 = New DevComponents.DotNetBar.PanelEx()
        Me.BtnSend = New DevComponents.DotNetBar.ButtonX()
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx()
        Me.PnlSizeChange = New System.Windows.Forms.Panel()
        Me.RbtnFont4 = New System.Windows.Forms.RadioButton()
        Me.RbtnFont3 = New System.Windows.Forms.RadioButton()
        Me.RbtnFont2 = New System.Windows.Forms.RadioButton()
        Me.RbtnFont1 = New System.Windows.Forms.RadioButton()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.BtnOK2 = New DevComponents.DotNetBar.ButtonX()
        Me.CmsSetting = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.대화초대 = New System.Windows.Forms.ToolStripMenuItem()
        Me.채팅방글자크기ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.알림ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.채팅방이름변경ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.파일전송ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.채팅방나가기ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.창닫기ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BtnCancel2 = New DevComponents.DotNetBar.ButtonX()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.PnlNameChange = New System.Windows.Forms.Panel()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.TxtBangName = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.BtnOk = New DevComponents.DotNetBar.ButtonX()
        Me.BtnCancel = New DevComponents.DotNetBar.ButtonX()
        Me.PnlList = New System.Windows.Forms.Panel()
        Me.LbList = New DevComponents.DotNetBar.ListBoxAdv()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.BtnListExit = New DevComponents.DotNetBar.ButtonX()
        Me.SprChat = New FarPoint.Win.Spread.FpSpread()
        Me.SheetView1 = New FarPoint.Win.Spread.SheetView()
        Me.PnlTop = New DevComponents.DotNetBar.PanelEx()
        Me.lblUsername = New DevComponents.DotNetBar.LabelX()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.BtnList = New DevComponents.DotNetBar.ButtonX()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.BtnAlrim = New DevComponents.DotNetBar.ButtonX()
        Me.BtnMenu = New DevComponents.DotNetBar.ButtonX()
        Me.txtReply = New System.Windows.Forms.RichTextBox()
        Me.TimerChat = New System.Windows.Forms.Timer(Me.components)
        Me.CmsChatCopy = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmChatCopy = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmChatReply = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmFileDownload = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmFileDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListBoxItem1 = New DevComponents.DotNetBar.ListBoxItem()
        Me.CmsSo = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.TsmSoSearch = New System.Windows.Forms.ToolStripMenuItem()
        Me.TsmSoReg = New System.Windows.Forms.ToolStripMenuItem()
        Me.TsmCopy = New System.Windows.Forms.ToolStripMenuItem()
        Me.TsmPaste = New System.Windows.Forms.ToolStripMenuItem()
        Me.PanelEx2.SuspendLayout()
        Me.PanelEx3.SuspendLayout()
        Me.PanelEx5.SuspendLayout()
        Me.PanelEx1.SuspendLayout()
        Me.PnlSizeChange.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.CmsSetting.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.PnlNameChange.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.PnlList.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.SprChat, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SheetView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlTop.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.CmsChatCopy.SuspendLayout()
        Me.CmsSo.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelEx2
        '
        Me.PanelEx2.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx2.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx2.Controls.Add(Me.PanelEx3)
        Me.PanelEx2.Controls.Add(Me.PanelEx5)
        Me.PanelEx2.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelEx2.Location = New System.Drawing.Point(0, 453)
        Me.PanelEx2.Name = "PanelEx2"
        Me.PanelEx2.Size = New System.Drawing.Size(384, 75)
        Me.PanelEx2.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx2.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx2.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx2.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx2.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx2.Style.GradientAngle = 90
        Me.PanelEx2.TabIndex = 11
        '
        'PanelEx3
        '
        Me.PanelEx3.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx3.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx3.Controls.Add(Me.TxtChat)
        Me.PanelEx3.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx3.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx3.Name = "PanelEx3"
        Me.PanelEx3.Size = New System.Drawing.Size(307, 75)
        Me.PanelEx3.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx3.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx3.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx3.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx3.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx3.Style.GradientAngle = 90
        Me.PanelEx3.TabIndex = 15
        '
        'TxtChat
        '
        Me.TxtChat.ContextMenuStrip = Me.CmsSo
        Me.TxtChat.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TxtChat.Location = New System.Drawing.Point(0, 0)
        Me.TxtChat.Multiline = True
        Me.TxtChat.Name = "TxtChat"
        Me.TxtChat.Size = New System.Drawing.Size(307, 75)
        Me.TxtChat.TabIndex = 1
        '
        'PanelEx5
        '
        Me.PanelEx5.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx5.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx5.Controls.Add(Me.BtnSend)
        Me.PanelEx5.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx5.Dock = System.Windows.Forms.DockStyle.Right
        Me.PanelEx5.Location = New System.Drawing.Point(307, 0)
        Me.PanelEx5.Name = "PanelEx5"
        Me.PanelEx5.Size = New System.Drawing.Size(77, 75)
        Me.PanelEx5.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx5.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx5.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx5.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx5.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx5.Style.GradientAngle = 90
        Me.PanelEx5.TabIndex = 19
        '
        'BtnSend
        '
        Me.BtnSend.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnSend.BackColor = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.BtnSend.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueOrb
        Me.BtnSend.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnSend.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.BtnSend.Location = New System.Drawing.Point(0, 0)
        Me.BtnSend.Name = "BtnSend"
        Me.BtnSend.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.BtnSend.Size = New System.Drawing.Size(77, 75)
        Me.BtnSend.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.BtnSend.TabIndex = 0
        Me.BtnSend.Text = "전 송"
        Me.BtnSend.TextColor = System.Drawing.Color.White
        '
        'PanelEx1
        '
        Me.PanelEx1.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx1.Controls.Add(Me.PnlSizeChange)
        Me.PanelEx1.Controls.Add(Me.PnlNameChange)
        Me.PanelEx1.Controls.Add(Me.PnlList)
        Me.PanelEx1.Controls.Add(Me.SprChat)
        Me.PanelEx1.Controls.Add(Me.PnlTop)
        Me.PanelEx1.Controls.Add(Me.txtReply)
        Me.PanelEx1.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx1.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Size = New System.Drawing.Size(384, 453)
        Me.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx1.Style.GradientAngle = 90
        Me.PanelEx1.TabIndex = 15
        '
        'PnlSizeChange
        '
        Me.PnlSizeChange.Controls.Add(Me.RbtnFont4)
        Me.PnlSizeChange.Controls.Add(Me.RbtnFont3)
        Me.PnlSizeChange.Controls.Add(Me.RbtnFont2)
        Me.PnlSizeChange.Controls.Add(Me.RbtnFont1)
        Me.PnlSizeChange.Controls.Add(Me.Panel6)
        Me.PnlSizeChange.Controls.Add(Me.GroupBox1)
        Me.PnlSizeChange.Location = New System.Drawing.Point(28, 137)
        Me.PnlSizeChange.Name = "PnlSizeChange"
        Me.PnlSizeChange.Size = New System.Drawing.Size(322, 218)
        Me.PnlSizeChange.TabIndex = 31
        Me.PnlSizeChange.Visible = False
        '
        'RbtnFont4
        '
        Me.RbtnFont4.AutoSize = True
        Me.RbtnFont4.Font = New System.Drawing.Font("굴림", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.RbtnFont4.Location = New System.Drawing.Point(20, 147)
        Me.RbtnFont4.Name = "RbtnFont4"
        Me.RbtnFont4.Size = New System.Drawing.Size(124, 25)
        Me.RbtnFont4.TabIndex = 30
        Me.RbtnFont4.TabStop = True
        Me.RbtnFont4.Tag = "16"
        Me.RbtnFont4.Text = "아주 크게"
        Me.RbtnFont4.UseVisualStyleBackColor = True
        '
        'RbtnFont3
        '
        Me.RbtnFont3.AutoSize = True
        Me.RbtnFont3.Font = New System.Drawing.Font("굴림", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.RbtnFont3.Location = New System.Drawing.Point(20, 108)
        Me.RbtnFont3.Name = "RbtnFont3"
        Me.RbtnFont3.Size = New System.Drawing.Size(67, 23)
        Me.RbtnFont3.TabIndex = 29
        Me.RbtnFont3.TabStop = True
        Me.RbtnFont3.Tag = "14"
        Me.RbtnFont3.Text = "크게"
        Me.RbtnFont3.UseVisualStyleBackColor = True
        '
        'RbtnFont2
        '
        Me.RbtnFont2.AutoSize = True
        Me.RbtnFont2.Font = New System.Drawing.Font("굴림", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.RbtnFont2.Location = New System.Drawing.Point(20, 72)
        Me.RbtnFont2.Name = "RbtnFont2"
        Me.RbtnFont2.Size = New System.Drawing.Size(100, 20)
        Me.RbtnFont2.TabIndex = 28
        Me.RbtnFont2.TabStop = True
        Me.RbtnFont2.Tag = "12"
        Me.RbtnFont2.Text = "조금 크게"
        Me.RbtnFont2.UseVisualStyleBackColor = True
        '
        'RbtnFont1
        '
        Me.RbtnFont1.AutoSize = True
        Me.RbtnFont1.Location = New System.Drawing.Point(20, 40)
        Me.RbtnFont1.Name = "RbtnFont1"
        Me.RbtnFont1.Size = New System.Drawing.Size(127, 16)
        Me.RbtnFont1.TabIndex = 27
        Me.RbtnFont1.TabStop = True
        Me.RbtnFont1.Tag = "9"
        Me.RbtnFont1.Text = "보통                    "
        Me.RbtnFont1.UseVisualStyleBackColor = True
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.BtnOK2)
        Me.Panel6.Controls.Add(Me.BtnCancel2)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel6.Location = New System.Drawing.Point(0, 188)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(322, 30)
        Me.Panel6.TabIndex = 24
        '
        'BtnOK2
        '
        Me.BtnOK2.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnOK2.BackColor = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.BtnOK2.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueOrb
        Me.BtnOK2.ContextMenuStrip = Me.CmsSetting
        Me.BtnOK2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnOK2.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.BtnOK2.Location = New System.Drawing.Point(0, 0)
        Me.BtnOK2.Name = "BtnOK2"
        Me.BtnOK2.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.BtnOK2.Size = New System.Drawing.Size(161, 30)
        Me.BtnOK2.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.BtnOK2.SymbolColor = System.Drawing.Color.White
        Me.BtnOK2.SymbolSize = 12.0!
        Me.BtnOK2.TabIndex = 14
        Me.BtnOK2.Text = "확인"
        Me.BtnOK2.TextColor = System.Drawing.Color.White
        '
        'CmsSetting
        '
        Me.CmsSetting.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.대화초대, Me.채팅방글자크기ToolStripMenuItem, Me.알림ToolStripMenuItem, Me.채팅방이름변경ToolStripMenuItem, Me.파일전송ToolStripMenuItem, Me.채팅방나가기ToolStripMenuItem, Me.창닫기ToolStripMenuItem})
        Me.CmsSetting.Name = "CmsSetting"
        Me.CmsSetting.Size = New System.Drawing.Size(187, 158)
        '
        '대화초대
        '
        Me.대화초대.Name = "대화초대"
        Me.대화초대.Size = New System.Drawing.Size(186, 22)
        Me.대화초대.Text = "대화초대"
        '
        '채팅방글자크기ToolStripMenuItem
        '
        Me.채팅방글자크기ToolStripMenuItem.Name = "채팅방글자크기ToolStripMenuItem"
        Me.채팅방글자크기ToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.채팅방글자크기ToolStripMenuItem.Text = "채팅방 글자크기조정"
        '
        '알림ToolStripMenuItem
        '
        Me.알림ToolStripMenuItem.Name = "알림ToolStripMenuItem"
        Me.알림ToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.알림ToolStripMenuItem.Text = "알림끄기/켜기"
        '
        '채팅방이름변경ToolStripMenuItem
        '
        Me.채팅방이름변경ToolStripMenuItem.Name = "채팅방이름변경ToolStripMenuItem"
        Me.채팅방이름변경ToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.채팅방이름변경ToolStripMenuItem.Text = "채팅방이름변경"
        '
        '파일전송ToolStripMenuItem
        '
        Me.파일전송ToolStripMenuItem.Name = "파일전송ToolStripMenuItem"
        Me.파일전송ToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.파일전송ToolStripMenuItem.Text = "파일 전송"
        '
        '채팅방나가기ToolStripMenuItem
        '
        Me.채팅방나가기ToolStripMenuItem.Name = "채팅방나가기ToolStripMenuItem"
        Me.채팅방나가기ToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.채팅방나가기ToolStripMenuItem.Text = "채팅방나가기"
        '
        '창닫기ToolStripMenuItem
        '
        Me.창닫기ToolStripMenuItem.Name = "창닫기ToolStripMenuItem"
        Me.창닫기ToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.창닫기ToolStripMenuItem.Text = "창닫기"
        '
        'BtnCancel2
        '
        Me.BtnCancel2.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnCancel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.BtnCancel2.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueOrb
        Me.BtnCancel2.ContextMenuStrip = Me.CmsSetting
        Me.BtnCancel2.Dock = System.Windows.Forms.DockStyle.Right
        Me.BtnCancel2.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.BtnCancel2.Location = New System.Drawing.Point(161, 0)
        Me.BtnCancel2.Name = "BtnCancel2"
        Me.BtnCancel2.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.BtnCancel2.Size = New System.Drawing.Size(161, 30)
        Me.BtnCancel2.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.BtnCancel2.SymbolColor = System.Drawing.Color.White
        Me.BtnCancel2.SymbolSize = 12.0!
        Me.BtnCancel2.TabIndex = 15
        Me.BtnCancel2.Text = "취소"
        Me.BtnCancel2.TextColor = System.Drawing.Color.White
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.LabelX2)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(322, 218)
        Me.GroupBox1.TabIndex = 31
        Me.GroupBox1.TabStop = False
        '
        'LabelX2
        '
        '
        '
        '
        Me.LabelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX2.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelX2.Font = New System.Drawing.Font("굴림", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.LabelX2.ForeColor = System.Drawing.Color.Black
        Me.LabelX2.Location = New System.Drawing.Point(3, 17)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(316, 20)
        Me.LabelX2.TabIndex = 26
        Me.LabelX2.Text = "채팅방 글자 크기"
        Me.LabelX2.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'PnlNameChange
        '
        Me.PnlNameChange.Controls.Add(Me.LabelX1)
        Me.PnlNameChange.Controls.Add(Me.TxtBangName)
        Me.PnlNameChange.Controls.Add(Me.Panel3)
        Me.PnlNameChange.Location = New System.Drawing.Point(3, 52)
        Me.PnlNameChange.Name = "PnlNameChange"
        Me.PnlNameChange.Size = New System.Drawing.Size(377, 83)
        Me.PnlNameChange.TabIndex = 27
        Me.PnlNameChange.Visible = False
        '
        'LabelX1
        '
        '
        '
        '
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.ForeColor = System.Drawing.Color.Black
        Me.LabelX1.Location = New System.Drawing.Point(9, 3)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(240, 20)
        Me.LabelX1.TabIndex = 26
        Me.LabelX1.Text = "변경할 이름을 입력해주세요. (50자 이내)"
        '
        'TxtBangName
        '
        '
        '
        '
        Me.TxtBangName.Border.Class = "TextBoxBorder"
        Me.TxtBangName.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TxtBangName.Location = New System.Drawing.Point(9, 26)
        Me.TxtBangName.MaxLength = 50
        Me.TxtBangName.Name = "TxtBangName"
        Me.TxtBangName.PreventEnterBeep = True
        Me.TxtBangName.Size = New System.Drawing.Size(359, 21)
        Me.TxtBangName.TabIndex = 25
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.BtnOk)
        Me.Panel3.Controls.Add(Me.BtnCancel)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(0, 53)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(377, 30)
        Me.Panel3.TabIndex = 24
        '
        'BtnOk
        '
        Me.BtnOk.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnOk.BackColor = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.BtnOk.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueOrb
        Me.BtnOk.ContextMenuStrip = Me.CmsSetting
        Me.BtnOk.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnOk.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.BtnOk.Location = New System.Drawing.Point(0, 0)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.BtnOk.Size = New System.Drawing.Size(188, 30)
        Me.BtnOk.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.BtnOk.SymbolColor = System.Drawing.Color.White
        Me.BtnOk.SymbolSize = 12.0!
        Me.BtnOk.TabIndex = 14
        Me.BtnOk.Text = "확인"
        Me.BtnOk.TextColor = System.Drawing.Color.White
        '
        'BtnCancel
        '
        Me.BtnCancel.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnCancel.BackColor = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.BtnCancel.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueOrb
        Me.BtnCancel.ContextMenuStrip = Me.CmsSetting
        Me.BtnCancel.Dock = System.Windows.Forms.DockStyle.Right
        Me.BtnCancel.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.BtnCancel.Location = New System.Drawing.Point(188, 0)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.BtnCancel.Size = New System.Drawing.Size(189, 30)
        Me.BtnCancel.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.BtnCancel.SymbolColor = System.Drawing.Color.White
        Me.BtnCancel.SymbolSize = 12.0!
        Me.BtnCancel.TabIndex = 15
        Me.BtnCancel.Text = "취소"
        Me.BtnCancel.TextColor = System.Drawing.Color.White
        '
        'PnlList
        '
        Me.PnlList.Controls.Add(Me.LbList)
        Me.PnlList.Controls.Add(Me.Panel2)
        Me.PnlList.Location = New System.Drawing.Point(3, 52)
        Me.PnlList.Name = "PnlList"
        Me.PnlList.Size = New System.Drawing.Size(151, 270)
        Me.PnlList.TabIndex = 23
        Me.PnlList.Visible = False
        '
        'LbList
        '
        Me.LbList.AutoScroll = True
        '
        '
        '
        Me.LbList.BackgroundStyle.Class = "ListBoxAdv"
        Me.LbList.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LbList.ContainerControlProcessDialogKey = True
        Me.LbList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LbList.DragDropSupport = True
        Me.LbList.LicenseKey = "LICENSE-KEY-PLACEHOLDER"
        Me.LbList.Location = New System.Drawing.Point(0, 0)
        Me.LbList.Name = "LbList"
        Me.LbList.Size = New System.Drawing.Size(151, 240)
        Me.LbList.TabIndex = 15
        Me.LbList.Text = "ListBoxAdv1"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.BtnListExit)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 240)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(151, 30)
        Me.Panel2.TabIndex = 24
        '
        'BtnListExit
        '
        Me.BtnListExit.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnListExit.BackColor = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.BtnListExit.ColorTable = DevComponents.DotNetBar.eButtonColor.BlueOrb
        Me.BtnListExit.ContextMenuStrip = Me.CmsSetting
        Me.BtnListExit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnListExit.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.BtnListExit.Location = New System.Drawing.Point(0, 0)
        Me.BtnListExit.Name = "BtnListExit"
        Me.BtnListExit.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.BtnListExit.Size = New System.Drawing.Size(151, 30)
        Me.BtnListExit.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.BtnListExit.Symbol = ChrW(&HF00D)
        Me.BtnListExit.SymbolColor = System.Drawing.Color.White
        Me.BtnListExit.SymbolSize = 12.0!
        Me.BtnListExit.TabIndex = 14
        Me.BtnListExit.Text = "닫기"
        Me.BtnListExit.TextColor = System.Drawing.Color.White
        Me.BtnListExit.Tooltip = "목록 닫기"
        '
        'SprChat
        '
        Me.SprChat.AccessibleDescription = "SprChat, Sheet1, Row 0, Column 0, "
        Me.SprChat.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SprChat.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.SprChat.Location = New System.Drawing.Point(0, 49)
        Me.SprChat.Name = "SprChat"
        NamedStyle1.BackColor = System.Drawing.Color.White
        NamedStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle1.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle1.Renderer = FlatCornerFooterRenderer7
        NamedStyle1.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle2.BackColor = System.Drawing.Color.White
        NamedStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle2.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        FlatColumnHeaderRenderer4.ActiveFontStyle = System.Drawing.FontStyle.Regular
        FlatColumnHeaderRenderer4.BackColor = System.Drawing.Color.Empty
        FlatColumnHeaderRenderer4.BackColor2 = System.Drawing.Color.Empty
        FlatColumnHeaderRenderer4.DarkColor = System.Drawing.Color.Empty
        FlatColumnHeaderRenderer4.Font = Nothing
        FlatColumnHeaderRenderer4.ForeColor = System.Drawing.Color.Empty
        FlatColumnHeaderRenderer4.HorizontalAlignment = FarPoint.Win.HorizontalAlignment.Left
        FlatColumnHeaderRenderer4.LightColor = System.Drawing.Color.Empty
        FlatColumnHeaderRenderer4.Name = Nothing
        FlatColumnHeaderRenderer4.TextRotationAngle = 0.0R
        FlatColumnHeaderRenderer4.VerticalAlignment = FarPoint.Win.VerticalAlignment.Top
        NamedStyle2.Renderer = FlatColumnHeaderRenderer4
        NamedStyle2.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle3.BackColor = System.Drawing.Color.White
        FilterBarCellType1.FormatString = ""
        NamedStyle3.CellType = FilterBarCellType1
        NamedStyle3.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle3.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle3.Renderer = FilterBarCellType1
        NamedStyle3.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle4.BackColor = System.Drawing.Color.White
        NamedStyle4.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle4.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        FlatFilterBarHeaderRenderer1.BackColor = System.Drawing.Color.Empty
        FlatFilterBarHeaderRenderer1.BackColor2 = System.Drawing.Color.Empty
        FlatFilterBarHeaderRenderer1.DarkColor = System.Drawing.Color.Empty
        FlatFilterBarHeaderRenderer1.Font = Nothing
        FlatFilterBarHeaderRenderer1.ForeColor = System.Drawing.Color.Empty
        FlatFilterBarHeaderRenderer1.HorizontalAlignment = FarPoint.Win.HorizontalAlignment.Left
        FlatFilterBarHeaderRenderer1.LightColor = System.Drawing.Color.Empty
        FlatFilterBarHeaderRenderer1.Name = Nothing
        FlatFilterBarHeaderRenderer1.TextRotationAngle = 0.0R
        FlatFilterBarHeaderRenderer1.VerticalAlignment = FarPoint.Win.VerticalAlignment.Top
        NamedStyle4.Renderer = FlatFilterBarHeaderRenderer1
        NamedStyle4.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle5.BackColor = System.Drawing.Color.White
        NamedStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle5.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        FlatColumnFooterRenderer7.ActiveFontStyle = System.Drawing.FontStyle.Regular
        FlatColumnFooterRenderer7.BackColor = System.Drawing.Color.Empty
        FlatColumnFooterRenderer7.BackColor2 = System.Drawing.Color.Empty
        FlatColumnFooterRenderer7.DarkColor = System.Drawing.Color.Empty
        FlatColumnFooterRenderer7.Font = Nothing
        FlatColumnFooterRenderer7.ForeColor = System.Drawing.Color.Empty
        FlatColumnFooterRenderer7.HorizontalAlignment = FarPoint.Win.HorizontalAlignment.Left
        FlatColumnFooterRenderer7.LightColor = System.Drawing.Color.Empty
        FlatColumnFooterRenderer7.Name = Nothing
        FlatColumnFooterRenderer7.TextRotationAngle = 0.0R
        FlatColumnFooterRenderer7.VerticalAlignment = FarPoint.Win.VerticalAlignment.Top
        NamedStyle5.Renderer = FlatColumnFooterRenderer7
        NamedStyle5.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle6.BackColor = System.Drawing.Color.White
        NamedStyle6.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle6.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        FlatRowHeaderRenderer7.ActiveFontStyle = System.Drawing.FontStyle.Regular
        FlatRowHeaderRenderer7.BackColor = System.Drawing.Color.Empty
        FlatRowHeaderRenderer7.BackColor2 = System.Drawing.Color.Empty
        FlatRowHeaderRenderer7.DarkColor = System.Drawing.Color.Empty
        FlatRowHeaderRenderer7.Font = Nothing
        FlatRowHeaderRenderer7.ForeColor = System.Drawing.Color.Empty
        FlatRowHeaderRenderer7.HorizontalAlignment = FarPoint.Win.HorizontalAlignment.Left
        FlatRowHeaderRenderer7.LightColor = System.Drawing.Color.Empty
        FlatRowHeaderRenderer7.Name = Nothing
        FlatRowHeaderRenderer7.TextRotationAngle = 0.0R
        FlatRowHeaderRenderer7.VerticalAlignment = FarPoint.Win.VerticalAlignment.Top
        NamedStyle6.Renderer = FlatRowHeaderRenderer7
        NamedStyle6.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle7.BackColor = System.Drawing.Color.White
        NamedStyle7.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle7.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle7.Renderer = FlatCornerHeaderRenderer7
        NamedStyle7.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle8.BackColor = System.Drawing.SystemColors.Window
        NamedStyle8.CellType = GeneralCellType1
        NamedStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        NamedStyle8.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        NamedStyle8.Renderer = GeneralCellType1
        NamedStyle8.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SprChat.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.SheetView1})
        Me.SprChat.Size = New System.Drawing.Size(384, 370)
        NamedStyle9.BackColor = System.Drawing.Color.White
        NamedStyle9.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle9.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        FlatColumnFooterRenderer8.ActiveFontStyle = System.Drawing.FontStyle.Regular
        FlatColumnFooterRenderer8.BackColor = System.Drawing.Color.Empty
        FlatColumnFooterRenderer8.BackColor2 = System.Drawing.Color.Empty
        FlatColumnFooterRenderer8.DarkColor = System.Drawing.Color.Empty
        FlatColumnFooterRenderer8.Font = Nothing
        FlatColumnFooterRenderer8.ForeColor = System.Drawing.Color.Empty
        FlatColumnFooterRenderer8.HorizontalAlignment = FarPoint.Win.HorizontalAlignment.Left
        FlatColumnFooterRenderer8.LightColor = System.Drawing.Color.Empty
        FlatColumnFooterRenderer8.Name = Nothing
        FlatColumnFooterRenderer8.TextRotationAngle = 0.0R
        FlatColumnFooterRenderer8.VerticalAlignment = FarPoint.Win.VerticalAlignment.Top
        NamedStyle9.Renderer = FlatColumnFooterRenderer8
        NamedStyle9.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle9.VisualStyles = FarPoint.Win.VisualStyles.Auto
        SpreadSkin1.ColumnFooterDefaultStyle = NamedStyle9
        NamedStyle10.BackColor = System.Drawing.Color.White
        NamedStyle10.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle10.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        FlatColumnHeaderRenderer5.ActiveFontStyle = System.Drawing.FontStyle.Regular
        FlatColumnHeaderRenderer5.BackColor = System.Drawing.Color.Empty
        FlatColumnHeaderRenderer5.BackColor2 = System.Drawing.Color.Empty
        FlatColumnHeaderRenderer5.DarkColor = System.Drawing.Color.Empty
        FlatColumnHeaderRenderer5.Font = Nothing
        FlatColumnHeaderRenderer5.ForeColor = System.Drawing.Color.Empty
        FlatColumnHeaderRenderer5.HorizontalAlignment = FarPoint.Win.HorizontalAlignment.Left
        FlatColumnHeaderRenderer5.LightColor = System.Drawing.Color.Empty
        FlatColumnHeaderRenderer5.Name = Nothing
        FlatColumnHeaderRenderer5.TextRotationAngle = 0.0R
        FlatColumnHeaderRenderer5.VerticalAlignment = FarPoint.Win.VerticalAlignment.Top
        NamedStyle10.Renderer = FlatColumnHeaderRenderer5
        NamedStyle10.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle10.VisualStyles = FarPoint.Win.VisualStyles.Auto
        SpreadSkin1.ColumnHeaderDefaultStyle = NamedStyle10
        NamedStyle11.BackColor = System.Drawing.Color.White
        NamedStyle11.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle11.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle11.Renderer = FlatCornerHeaderRenderer8
        NamedStyle11.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle11.VisualStyles = FarPoint.Win.VisualStyles.Auto
        SpreadSkin1.CornerDefaultStyle = NamedStyle11
        NamedStyle12.BackColor = System.Drawing.SystemColors.Window
        NamedStyle12.CellType = GeneralCellType2
        NamedStyle12.ForeColor = System.Drawing.SystemColors.WindowText
        NamedStyle12.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        NamedStyle12.Renderer = GeneralCellType2
        NamedStyle12.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        NamedStyle12.VisualStyles = FarPoint.Win.VisualStyles.Auto
        SpreadSkin1.DefaultStyle = NamedStyle12
        NamedStyle13.BackColor = System.Drawing.Color.White
        FilterBarCellType2.FormatString = ""
        NamedStyle13.CellType = FilterBarCellType2
        NamedStyle13.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle13.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle13.Renderer = FilterBarCellType2
        NamedStyle13.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle13.VisualStyles = FarPoint.Win.VisualStyles.Auto
        SpreadSkin1.FilterBarDefaultStyle = NamedStyle13
        NamedStyle14.BackColor = System.Drawing.Color.White
        NamedStyle14.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle14.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        FlatFilterBarHeaderRenderer2.BackColor = System.Drawing.Color.Empty
        FlatFilterBarHeaderRenderer2.BackColor2 = System.Drawing.Color.Empty
        FlatFilterBarHeaderRenderer2.DarkColor = System.Drawing.Color.Empty
        FlatFilterBarHeaderRenderer2.Font = Nothing
        FlatFilterBarHeaderRenderer2.ForeColor = System.Drawing.Color.Empty
        FlatFilterBarHeaderRenderer2.HorizontalAlignment = FarPoint.Win.HorizontalAlignment.Left
        FlatFilterBarHeaderRenderer2.LightColor = System.Drawing.Color.Empty
        FlatFilterBarHeaderRenderer2.Name = Nothing
        FlatFilterBarHeaderRenderer2.TextRotationAngle = 0.0R
        FlatFilterBarHeaderRenderer2.VerticalAlignment = FarPoint.Win.VerticalAlignment.Top
        NamedStyle14.Renderer = FlatFilterBarHeaderRenderer2
        NamedStyle14.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle14.VisualStyles = FarPoint.Win.VisualStyles.Auto
        SpreadSkin1.FilterBarHeaderDefaultStyle = NamedStyle14
        FlatFocusIndicatorRenderer2.Color = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        SpreadSkin1.FocusRenderer = FlatFocusIndicatorRenderer2
        FlatInterfaceRenderer2.ArrowColorDisabled = System.Drawing.Color.FromArgb(CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer), CType(CType(87, Byte), Integer))
        FlatInterfaceRenderer2.ArrowColorEnabled = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer))
        FlatInterfaceRenderer2.SplitBarBackgroundColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer), CType(CType(211, Byte), Integer))
        SpreadSkin1.InterfaceRenderer = FlatInterfaceRenderer2
        SpreadSkin1.Name = "CustomSkin1"
        NamedStyle15.BackColor = System.Drawing.Color.White
        NamedStyle15.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle15.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        FlatRowHeaderRenderer8.ActiveFontStyle = System.Drawing.FontStyle.Regular
        FlatRowHeaderRenderer8.BackColor = System.Drawing.Color.Empty
        FlatRowHeaderRenderer8.BackColor2 = System.Drawing.Color.Empty
        FlatRowHeaderRenderer8.DarkColor = System.Drawing.Color.Empty
        FlatRowHeaderRenderer8.Font = Nothing
        FlatRowHeaderRenderer8.ForeColor = System.Drawing.Color.Empty
        FlatRowHeaderRenderer8.HorizontalAlignment = FarPoint.Win.HorizontalAlignment.Left
        FlatRowHeaderRenderer8.LightColor = System.Drawing.Color.Empty
        FlatRowHeaderRenderer8.Name = Nothing
        FlatRowHeaderRenderer8.TextRotationAngle = 0.0R
        FlatRowHeaderRenderer8.VerticalAlignment = FarPoint.Win.VerticalAlignment.Top
        NamedStyle15.Renderer = FlatRowHeaderRenderer8
        NamedStyle15.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle15.VisualStyles = FarPoint.Win.VisualStyles.Auto
        SpreadSkin1.RowHeaderDefaultStyle = NamedStyle15
        FlatScrollBarRenderer2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        SpreadSkin1.ScrollBarRenderer = FlatScrollBarRenderer2
        SpreadSkin1.SelectionRenderer = New FarPoint.Win.Spread.FlatSelectionRenderer()
        StatusBarSkin1.BackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(115, Byte), Integer), CType(CType(70, Byte), Integer))
        StatusBarSkin1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        StatusBarSkin1.ForeColor = System.Drawing.Color.White
        StatusBarSkin1.Name = "Office2016White"
        StatusBarSkin1.ZoomButtonHoverColor = System.Drawing.Color.FromArgb(CType(CType(67, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(103, Byte), Integer))
        StatusBarSkin1.ZoomSliderColor = System.Drawing.Color.White
        StatusBarSkin1.ZoomSliderHoverColor = System.Drawing.Color.FromArgb(CType(CType(67, Byte), Integer), CType(CType(148, Byte), Integer), CType(CType(103, Byte), Integer))
        StatusBarSkin1.ZoomSliderTrackColor = System.Drawing.Color.White
        SpreadSkin1.StatusBarSkin = StatusBarSkin1
        Me.SprChat.Skin = SpreadSkin1
        Me.SprChat.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {NamedStyle1, NamedStyle2, NamedStyle3, NamedStyle4, NamedStyle5, NamedStyle6, NamedStyle7, NamedStyle8})
        Me.SprChat.TabIndex = 19
        Me.SprChat.TabStrip.ButtonPolicy = FarPoint.Win.Spread.TabStripButtonPolicy.Always
        Me.SprChat.TabStripPolicy = FarPoint.Win.Spread.TabStripPolicy.Always
        '
        'SheetView1
        '
        Me.SheetView1.Reset()
        Me.SheetView1.SheetName = "Sheet1"
        Me.SheetView1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.SheetView1.ColumnCount = 11
        Me.SheetView1.RowCount = 0
        Me.SheetView1.ActiveColumnIndex = -1
        Me.SheetView1.ActiveRowIndex = -1
        Me.SheetView1.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Default
        Me.SheetView1.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SheetView1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.SheetView1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.SheetView1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SheetView1.ColumnFooter.DefaultStyle.Locked = False
        Me.SheetView1.ColumnFooter.DefaultStyle.Parent = "ColumnFooterFlatOffice2016White"
        Me.SheetView1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SheetView1.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SheetView1.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SheetView1.ColumnHeader.Cells.Get(0, 0).Value = "내채팅카운트"
        Me.SheetView1.ColumnHeader.Cells.Get(0, 1).Value = "상대채팅"
        Me.SheetView1.ColumnHeader.Cells.Get(0, 2).Value = "내채팅"
        Me.SheetView1.ColumnHeader.Cells.Get(0, 4).Value = "상대입력시간"
        Me.SheetView1.ColumnHeader.Cells.Get(0, 5).Value = "Auto"
        Me.SheetView1.ColumnHeader.Cells.Get(0, 6).Value = "ReplyAuto"
        Me.SheetView1.ColumnHeader.Cells.Get(0, 7).Value = "상대채팅카운트"
        Me.SheetView1.ColumnHeader.Cells.Get(0, 8).Value = "안읽은수"
        Me.SheetView1.ColumnHeader.Cells.Get(0, 9).Value = "배열"
        Me.SheetView1.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SheetView1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.SheetView1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.SheetView1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SheetView1.ColumnHeader.DefaultStyle.Locked = False
        Me.SheetView1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderFlatOffice2016White"
        Me.SheetView1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SheetView1.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SheetView1.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SheetView1.ColumnHeader.Visible = False
        Me.SheetView1.Columns.Get(0).Font = New System.Drawing.Font("굴림", 8.0!)
        Me.SheetView1.Columns.Get(0).ForeColor = System.Drawing.Color.FromArgb(CType(CType(159, Byte), Integer), CType(CType(140, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.SheetView1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.SheetView1.Columns.Get(0).Label = "내채팅카운트"
        Me.SheetView1.Columns.Get(0).Tag = "내채팅카운트"
        Me.SheetView1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SheetView1.Columns.Get(0).Width = 25.0!
        TextCellType1.MaxLength = 32767
        TextCellType1.Multiline = True
        TextCellType1.WordWrap = True
        Me.SheetView1.Columns.Get(1).CellType = TextCellType1
        Me.SheetView1.Columns.Get(1).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SheetView1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.SheetView1.Columns.Get(1).Label = "상대채팅"
        Me.SheetView1.Columns.Get(1).Locked = True
        Me.SheetView1.Columns.Get(1).Tag = "상대채팅"
        Me.SheetView1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SheetView1.Columns.Get(1).Width = 75.0!
        TextCellType2.MaxLength = 32767
        TextCellType2.Multiline = True
        TextCellType2.WordWrap = True
        Me.SheetView1.Columns.Get(2).CellType = TextCellType2
        Me.SheetView1.Columns.Get(2).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SheetView1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.SheetView1.Columns.Get(2).Label = "내채팅"
        Me.SheetView1.Columns.Get(2).Locked = True
        Me.SheetView1.Columns.Get(2).Tag = "내채팅"
        Me.SheetView1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SheetView1.Columns.Get(2).Width = 75.0!
        TextCellType3.Multiline = True
        TextCellType3.WordWrap = True
        Me.SheetView1.Columns.Get(3).CellType = TextCellType3
        Me.SheetView1.Columns.Get(3).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SheetView1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.SheetView1.Columns.Get(3).Locked = True
        Me.SheetView1.Columns.Get(3).Tag = "Scrollindex"
        Me.SheetView1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SheetView1.Columns.Get(3).Width = 75.0!
        TextCellType4.Multiline = True
        TextCellType4.WordWrap = True
        Me.SheetView1.Columns.Get(4).CellType = TextCellType4
        Me.SheetView1.Columns.Get(4).ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SheetView1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.SheetView1.Columns.Get(4).Label = "상대입력시간"
        Me.SheetView1.Columns.Get(4).Locked = True
        Me.SheetView1.Columns.Get(4).Tag = "상대입력시간"
        Me.SheetView1.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SheetView1.Columns.Get(4).Width = 75.0!
        Me.SheetView1.Columns.Get(5).Label = "Auto"
        Me.SheetView1.Columns.Get(5).Tag = "Auto"
        Me.SheetView1.Columns.Get(5).Visible = False
        Me.SheetView1.Columns.Get(6).Font = New System.Drawing.Font("굴림", 8.0!)
        Me.SheetView1.Columns.Get(6).ForeColor = System.Drawing.Color.FromArgb(CType(CType(159, Byte), Integer), CType(CType(140, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.SheetView1.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.SheetView1.Columns.Get(6).Label = "ReplyAuto"
        Me.SheetView1.Columns.Get(6).Tag = "ReplyAuto"
        Me.SheetView1.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SheetView1.Columns.Get(6).Visible = False
        Me.SheetView1.Columns.Get(7).Font = New System.Drawing.Font("굴림", 8.0!)
        Me.SheetView1.Columns.Get(7).ForeColor = System.Drawing.Color.FromArgb(CType(CType(159, Byte), Integer), CType(CType(140, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.SheetView1.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.SheetView1.Columns.Get(7).Label = "상대채팅카운트"
        Me.SheetView1.Columns.Get(7).Tag = "상대채팅카운트"
        Me.SheetView1.Columns.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SheetView1.Columns.Get(7).Width = 25.0!
        Me.SheetView1.Columns.Get(8).Label = "안읽은수"
        Me.SheetView1.Columns.Get(8).Tag = "안읽은수"
        Me.SheetView1.Columns.Get(8).Visible = False
        Me.SheetView1.Columns.Get(9).Font = New System.Drawing.Font("굴림", 8.0!)
        Me.SheetView1.Columns.Get(9).ForeColor = System.Drawing.Color.FromArgb(CType(CType(159, Byte), Integer), CType(CType(140, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.SheetView1.Columns.Get(9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.SheetView1.Columns.Get(9).Label = "배열"
        Me.SheetView1.Columns.Get(9).Tag = "배열"
        Me.SheetView1.Columns.Get(9).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SheetView1.Columns.Get(9).Visible = False
        Me.SheetView1.Columns.Get(10).Font = New System.Drawing.Font("굴림", 8.0!)
        Me.SheetView1.Columns.Get(10).ForeColor = System.Drawing.Color.FromArgb(CType(CType(159, Byte), Integer), CType(CType(140, Byte), Integer), CType(CType(183, Byte), Integer))
        Me.SheetView1.Columns.Get(10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.SheetView1.Columns.Get(10).Tag = ""
        Me.SheetView1.Columns.Get(10).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SheetView1.Columns.Get(10).Visible = False
        Me.SheetView1.Columns.Get(10).Width = 25.0!
        Me.SheetView1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.SheetView1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.SheetView1.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SheetView1.DefaultStyle.Locked = True
        Me.SheetView1.DefaultStyle.Parent = "DataAreaDefault"
        Me.SheetView1.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SheetView1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.SheetView1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.SheetView1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SheetView1.FilterBar.DefaultStyle.Locked = False
        Me.SheetView1.FilterBar.DefaultStyle.Parent = "FilterBarFlatOffice2016White"
        Me.SheetView1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SheetView1.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SheetView1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.SheetView1.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.SheetView1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SheetView1.FilterBarHeaderStyle.Locked = False
        Me.SheetView1.FilterBarHeaderStyle.Parent = "FilterBarHeaderFlatOffice2016White"
        Me.SheetView1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SheetView1.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SheetView1.HorizontalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.None)
        Me.SheetView1.OperationMode = FarPoint.Win.Spread.OperationMode.SingleSelect
        Me.SheetView1.Protect = True
        Me.SheetView1.RowHeader.Columns.Default.Resizable = False
        Me.SheetView1.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SheetView1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.SheetView1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.SheetView1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SheetView1.RowHeader.DefaultStyle.Locked = False
        Me.SheetView1.RowHeader.DefaultStyle.Parent = "RowHeaderFlatOffice2016White"
        Me.SheetView1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SheetView1.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SheetView1.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SheetView1.RowHeader.Visible = False
        Me.SheetView1.SelectionBackColor = System.Drawing.Color.Transparent
        Me.SheetView1.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
        Me.SheetView1.SelectionStyle = FarPoint.Win.Spread.SelectionStyles.SelectionColors
        Me.SheetView1.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        Me.SheetView1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.SheetView1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.SheetView1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SheetView1.SheetCornerStyle.Locked = False
        Me.SheetView1.SheetCornerStyle.Parent = "CornerHeaderFlatOffice2016White"
        Me.SheetView1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SheetView1.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SheetView1.VerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.None)
        Me.SheetView1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'PnlTop
        '
        Me.PnlTop.CanvasColor = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.PnlTop.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PnlTop.Controls.Add(Me.lblUsername)
        Me.PnlTop.Controls.Add(Me.Panel4)
        Me.PnlTop.Controls.Add(Me.Panel1)
        Me.PnlTop.DisabledBackColor = System.Drawing.Color.Empty
        Me.PnlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlTop.Location = New System.Drawing.Point(0, 0)
        Me.PnlTop.Name = "PnlTop"
        Me.PnlTop.Size = New System.Drawing.Size(384, 49)
        Me.PnlTop.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PnlTop.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.PnlTop.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PnlTop.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PnlTop.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PnlTop.Style.GradientAngle = 90
        Me.PnlTop.TabIndex = 8
        '
        'lblUsername
        '
        '
        '
        '
        Me.lblUsername.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblUsername.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblUsername.ForeColor = System.Drawing.Color.White
        Me.lblUsername.Location = New System.Drawing.Point(54, 0)
        Me.lblUsername.Name = "lblUsername"
        Me.lblUsername.Size = New System.Drawing.Size(256, 49)
        Me.lblUsername.TabIndex = 11
        Me.lblUsername.Text = "홍길동"
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.BtnList)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(54, 49)
        Me.Panel4.TabIndex = 31
        '
        'BtnList
        '
        Me.BtnList.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnList.BackColor = System.Drawing.Color.White
        Me.BtnList.ColorTable = DevComponents.DotNetBar.eButtonColor.Flat
        Me.BtnList.Location = New System.Drawing.Point(2, 2)
        Me.BtnList.Name = "BtnList"
        Me.BtnList.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.BtnList.Size = New System.Drawing.Size(50, 45)
        Me.BtnList.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.BtnList.Symbol = ChrW(&HF007)
        Me.BtnList.SymbolColor = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.BtnList.SymbolSize = 30.0!
        Me.BtnList.TabIndex = 14
        Me.BtnList.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        Me.BtnList.Tooltip = "채팅방 참여자 목록"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.BtnAlrim)
        Me.Panel1.Controls.Add(Me.BtnMenu)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel1.Location = New System.Drawing.Point(310, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(74, 49)
        Me.Panel1.TabIndex = 15
        '
        'BtnAlrim
        '
        Me.BtnAlrim.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnAlrim.BackColor = System.Drawing.Color.White
        Me.BtnAlrim.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.BtnAlrim.Location = New System.Drawing.Point(3, 11)
        Me.BtnAlrim.Name = "BtnAlrim"
        Me.BtnAlrim.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.BtnAlrim.Size = New System.Drawing.Size(28, 28)
        Me.BtnAlrim.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.BtnAlrim.Symbol = ChrW(&HF0F3)
        Me.BtnAlrim.SymbolSize = 11.0!
        Me.BtnAlrim.TabIndex = 12
        Me.BtnAlrim.Tooltip = "알림"
        '
        'BtnMenu
        '
        Me.BtnMenu.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnMenu.BackColor = System.Drawing.Color.White
        Me.BtnMenu.ColorTable = DevComponents.DotNetBar.eButtonColor.Office2007WithBackground
        Me.BtnMenu.ContextMenuStrip = Me.CmsSetting
        Me.BtnMenu.Location = New System.Drawing.Point(37, 11)
        Me.BtnMenu.Name = "BtnMenu"
        Me.BtnMenu.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.BtnMenu.Size = New System.Drawing.Size(28, 28)
        Me.BtnMenu.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.BtnMenu.Symbol = ChrW(&HF0C9)
        Me.BtnMenu.SymbolSize = 12.0!
        Me.BtnMenu.TabIndex = 13
        Me.BtnMenu.Tooltip = "메뉴"
        '
        'txtReply
        '
        Me.txtReply.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtReply.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtReply.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtReply.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.txtReply.Font = New System.Drawing.Font("굴림", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.txtReply.Location = New System.Drawing.Point(0, 419)
        Me.txtReply.Name = "txtReply"
        Me.txtReply.ReadOnly = True
        Me.txtReply.ShortcutsEnabled = False
        Me.txtReply.Size = New System.Drawing.Size(384, 34)
        Me.txtReply.TabIndex = 35
        Me.txtReply.Text = ""
        Me.txtReply.Visible = False
        '
        'TimerChat
        '
        '
        'CmsChatCopy
        '
        Me.CmsChatCopy.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmChatCopy, Me.tsmChatReply, Me.tsmFileDownload, Me.tsmFileDelete})
        Me.CmsChatCopy.Name = "CmsChat"
        Me.CmsChatCopy.Size = New System.Drawing.Size(147, 92)
        '
        'tsmChatCopy
        '
        Me.tsmChatCopy.Name = "tsmChatCopy"
        Me.tsmChatCopy.Size = New System.Drawing.Size(146, 22)
        Me.tsmChatCopy.Text = "채팅 복사"
        '
        'tsmChatReply
        '
        Me.tsmChatReply.Name = "tsmChatReply"
        Me.tsmChatReply.Size = New System.Drawing.Size(146, 22)
        Me.tsmChatReply.Text = "답장하기"
        '
        'tsmFileDownload
        '
        Me.tsmFileDownload.Name = "tsmFileDownload"
        Me.tsmFileDownload.Size = New System.Drawing.Size(146, 22)
        Me.tsmFileDownload.Text = "파일다운로드"
        '
        'tsmFileDelete
        '
        Me.tsmFileDelete.Name = "tsmFileDelete"
        Me.tsmFileDelete.Size = New System.Drawing.Size(146, 22)
        Me.tsmFileDelete.Text = "첨부파일삭제"
        '
        'ListBoxItem1
        '
        Me.ListBoxItem1.IsSelected = True
        Me.ListBoxItem1.Name = "ListBoxItem1"
        Me.ListBoxItem1.Text = "Item 1"
        '
        'CmsSo
        '
        Me.CmsSo.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TsmSoSearch, Me.TsmSoReg, Me.TsmCopy, Me.TsmPaste})
        Me.CmsSo.Name = "CmsSo"
        Me.CmsSo.Size = New System.Drawing.Size(181, 114)
        '
        'TsmSoSearch
        '
        Me.TsmSoSearch.Name = "TsmSoSearch"
        Me.TsmSoSearch.Size = New System.Drawing.Size(180, 22)
        Me.TsmSoSearch.Text = "약속코드조회"
        '
        'TsmSoReg
        '
        Me.TsmSoReg.Name = "TsmSoReg"
        Me.TsmSoReg.Size = New System.Drawing.Size(180, 22)
        Me.TsmSoReg.Text = "약속코드등록"
        '
        'TsmCopy
        '
        Me.TsmCopy.Name = "TsmCopy"
        Me.TsmCopy.Size = New System.Drawing.Size(180, 22)
        Me.TsmCopy.Text = "복사하기"
        '
        'TsmPaste
        '
        Me.TsmPaste.Name = "TsmPaste"
        Me.TsmPaste.Size = New System.Drawing.Size(180, 22)
        Me.TsmPaste.Text = "붙여넣기"
        '
        'frmChatting
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(384, 528)
        Me.Controls.Add(Me.PanelEx1)
        Me.Controls.Add(Me.PanelEx2)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(400, 567)
        Me.Name = "frmChatting"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "대화창"
        Me.PanelEx2.ResumeLayout(False)
        Me.PanelEx3.ResumeLayout(False)
        Me.PanelEx3.PerformLayout()
        Me.PanelEx5.ResumeLayout(False)
        Me.PanelEx1.ResumeLayout(False)
        Me.PnlSizeChange.ResumeLayout(False)
        Me.PnlSizeChange.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.CmsSetting.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.PnlNameChange.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.PnlList.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        CType(Me.SprChat, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SheetView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlTop.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.CmsChatCopy.ResumeLayout(False)
        Me.CmsSo.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub


End Class
