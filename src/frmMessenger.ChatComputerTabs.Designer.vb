Partial Public Class frmMessenger
    Inherits DevComponents.DotNetBar.OfficeForm

    '메모: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeChatAndComputerTabs()
        Dim NamedStyle44 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color1007636246560238731937", "DataAreaDefault")
        Dim NamedStyle45 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text1097636246560238731937", "DataAreaDefault")
        Dim TextCellType70 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim NamedStyle46 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static1201636246560238731937")
        Dim TextCellType71 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim NamedStyle47 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color1657636246560239823939", "DataAreaDefault")
        Dim NamedStyle29 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("ColumnHeaderFlatOffice2016White")
        Dim FlatColumnHeaderRenderer2 As FarPoint.Win.Spread.CellType.FlatColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.FlatColumnHeaderRenderer
        Dim NamedStyle35 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("FilterBarFlatOffice2016White")
        Dim FilterBarCellType5 As FarPoint.Win.Spread.CellType.FilterBarCellType = New FarPoint.Win.Spread.CellType.FilterBarCellType
        Dim NamedStyle43 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("FilterBarHeaderFlatOffice2016White")
        Dim FlatFilterBarHeaderRenderer2 As FarPoint.Win.Spread.CellType.FlatFilterBarHeaderRenderer = New FarPoint.Win.Spread.CellType.FlatFilterBarHeaderRenderer
        Dim NamedStyle27 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("ColumnFooterFlatOffice2016White")
        Dim FlatColumnFooterRenderer2 As FarPoint.Win.Spread.CellType.FlatColumnFooterRenderer = New FarPoint.Win.Spread.CellType.FlatColumnFooterRenderer
        Dim NamedStyle32 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("RowHeaderFlatOffice2016White")
        Dim FlatRowHeaderRenderer2 As FarPoint.Win.Spread.CellType.FlatRowHeaderRenderer = New FarPoint.Win.Spread.CellType.FlatRowHeaderRenderer
        Dim NamedStyle28 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("CornerHeaderFlatOffice2016White")
        Dim FlatCornerHeaderRenderer2 As FarPoint.Win.Spread.CellType.FlatCornerHeaderRenderer = New FarPoint.Win.Spread.CellType.FlatCornerHeaderRenderer
        Dim NamedStyle31 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("CornerFooterFlatOffice2016White")
        Dim FlatCornerFooterRenderer2 As FarPoint.Win.Spread.CellType.FlatCornerFooterRenderer = New FarPoint.Win.Spread.CellType.FlatCornerFooterRenderer
        Dim NamedStyle19 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("DataAreaDefault")
        Dim GeneralCellType1 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim CheckBoxCellType2 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType
        Dim TextCellType73 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType72 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType74 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType75 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType76 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType77 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType78 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Dim TextCellType79 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType
        Me.SprChatlist_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SprChatlist_Sheet1.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprChatlist_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.SprChatlist_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.SprChatlist_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SprChatlist_Sheet1.FilterBarHeaderStyle.Locked = False
        Me.SprChatlist_Sheet1.FilterBarHeaderStyle.Parent = "FilterBarHeaderFlatOffice2016White"
        Me.SprChatlist_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SprChatlist_Sheet1.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprChatlist_Sheet1.HorizontalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.None)
        Me.SprChatlist_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.RowMode
        Me.SprChatlist_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.SprChatlist_Sheet1.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprChatlist_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.SprChatlist_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.SprChatlist_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SprChatlist_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.SprChatlist_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderFlatOffice2016White"
        Me.SprChatlist_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SprChatlist_Sheet1.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprChatlist_Sheet1.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprChatlist_Sheet1.RowHeader.Visible = False
        Me.SprChatlist_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.SprChatlist_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.SprChatlist_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SprChatlist_Sheet1.SheetCornerStyle.Locked = False
        Me.SprChatlist_Sheet1.SheetCornerStyle.Parent = "CornerHeaderFlatOffice2016White"
        Me.SprChatlist_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SprChatlist_Sheet1.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprChatlist_Sheet1.VerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.None)
        Me.SprChatlist_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.White
        Me.Panel8.Controls.Add(Me.BtnAllAlrim)
        Me.Panel8.Controls.Add(Me.LabelX1)
        Me.Panel8.Controls.Add(Me.BtnInviteChat)
        Me.Panel8.Controls.Add(Me.Label2)
        Me.Panel8.Controls.Add(Me.TxtChatSearch)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel8.Location = New System.Drawing.Point(0, 0)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(519, 73)
        Me.Panel8.TabIndex = 7
        '
        'BtnAllAlrim
        '
        Me.BtnAllAlrim.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnAllAlrim.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.BtnAllAlrim.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.BtnAllAlrim.Image = My.Resources.Resources.alarm_01
        Me.BtnAllAlrim.ImageFixedSize = New System.Drawing.Size(70, 70)
        Me.BtnAllAlrim.Location = New System.Drawing.Point(353, 8)
        Me.BtnAllAlrim.Name = "BtnAllAlrim"
        Me.BtnAllAlrim.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.BtnAllAlrim.Size = New System.Drawing.Size(70, 62)
        Me.BtnAllAlrim.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.BtnAllAlrim.SymbolSize = 35.0!
        Me.BtnAllAlrim.TabIndex = 72
        Me.BtnAllAlrim.Tooltip = "전체 알림 켜기/끄기"
        '
        'LabelX1
        '
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.Location = New System.Drawing.Point(8, 44)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(25, 23)
        Me.LabelX1.Symbol = ChrW(&HF002)
        Me.LabelX1.SymbolSize = 12.0!
        Me.LabelX1.TabIndex = 71
        '
        'BtnInviteChat
        '
        Me.BtnInviteChat.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnInviteChat.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.BtnInviteChat.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.BtnInviteChat.Image = My.Resources.Resources.talkPlus
        Me.BtnInviteChat.ImageFixedSize = New System.Drawing.Size(70, 70)
        Me.BtnInviteChat.Location = New System.Drawing.Point(428, 5)
        Me.BtnInviteChat.Name = "BtnInviteChat"
        Me.BtnInviteChat.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.BtnInviteChat.Size = New System.Drawing.Size(73, 65)
        Me.BtnInviteChat.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.BtnInviteChat.SymbolSize = 20.0!
        Me.BtnInviteChat.TabIndex = 69
        Me.BtnInviteChat.Tooltip = "새로운 채팅"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("맑은 고딕", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label2.Location = New System.Drawing.Point(3, 5)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(71, 37)
        Me.Label2.TabIndex = 70
        Me.Label2.Text = "채팅"
        '
        'TxtChatSearch
        '
        '
        '
        '
        Me.TxtChatSearch.Border.Class = "TextBoxBorder"
        Me.TxtChatSearch.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TxtChatSearch.DisabledBackColor = System.Drawing.Color.White
        Me.TxtChatSearch.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.TxtChatSearch.Location = New System.Drawing.Point(39, 46)
        Me.TxtChatSearch.Name = "TxtChatSearch"
        Me.TxtChatSearch.PreventEnterBeep = True
        Me.TxtChatSearch.Size = New System.Drawing.Size(230, 21)
        Me.TxtChatSearch.TabIndex = 1
        Me.TxtChatSearch.WatermarkText = "채팅방 이름검색"
        '
        'TabPage5
        '
        Me.TabPage5.BackColor = System.Drawing.Color.White
        Me.TabPage5.Controls.Add(Me.Panel9)
        Me.TabPage5.Controls.Add(Me.Panel5)
        Me.TabPage5.ImageIndex = 8
        Me.TabPage5.Location = New System.Drawing.Point(64, 4)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(519, 656)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.ToolTipText = "컴퓨터목록"
        '
        'Panel9
        '
        Me.Panel9.BackColor = System.Drawing.Color.White
        Me.Panel9.Controls.Add(Me.TabControl1)
        Me.Panel9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel9.Location = New System.Drawing.Point(0, 76)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(519, 580)
        Me.Panel9.TabIndex = 11
        '
        'TabControl1
        '
        Me.TabControl1.BackColor = System.Drawing.Color.White
        Me.TabControl1.CanReorderTabs = True
        '
        '
        '
        Me.TabControl1.ColorScheme.TabBackground = System.Drawing.Color.White
        Me.TabControl1.ColorScheme.TabBackground2 = System.Drawing.Color.Empty
        Me.TabControl1.ColorScheme.TabItemBackground = System.Drawing.Color.White
        Me.TabControl1.Controls.Add(Me.TabControlPanel3)
        Me.TabControl1.Controls.Add(Me.TabControlPanel4)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.FixedTabSize = New System.Drawing.Size(0, 27)
        Me.TabControl1.ForeColor = System.Drawing.Color.Black
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedTabFont = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold)
        Me.TabControl1.SelectedTabIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(519, 580)
        Me.TabControl1.Style = DevComponents.DotNetBar.eTabStripStyle.VS2005Document
        Me.TabControl1.TabIndex = 3
        Me.TabControl1.TabLayoutType = DevComponents.DotNetBar.eTabLayoutType.FixedWithNavigationBox
        Me.TabControl1.Tabs.Add(Me.TabItem3)
        Me.TabControl1.Tabs.Add(Me.TabItem4)
        Me.TabControl1.Text = "TabControl1"
        '
        'TabControlPanel3
        '
        Me.TabControlPanel3.CanvasColor = System.Drawing.Color.Transparent
        Me.TabControlPanel3.Controls.Add(Me.SprComList)
        Me.TabControlPanel3.DisabledBackColor = System.Drawing.Color.Empty
        Me.TabControlPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel3.Location = New System.Drawing.Point(0, 32)
        Me.TabControlPanel3.Name = "TabControlPanel3"
        Me.TabControlPanel3.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel3.Size = New System.Drawing.Size(519, 548)
        Me.TabControlPanel3.Style.BackColor1.Color = System.Drawing.Color.White
        Me.TabControlPanel3.Style.BackColor2.Color = System.Drawing.Color.White
        Me.TabControlPanel3.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel3.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(172, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.TabControlPanel3.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
            Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel3.Style.GradientAngle = -90
        Me.TabControlPanel3.TabIndex = 1
        Me.TabControlPanel3.TabItem = Me.TabItem3
        '
        'SprComList
        '
        Me.SprComList.AccessibleDescription = "SprComList, 현재사용중, Row 0, Column 0, "
        Me.SprComList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SprComList.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.SprComList.Location = New System.Drawing.Point(1, 1)
        Me.SprComList.Name = "SprComList"
        NamedStyle44.BackColor = System.Drawing.Color.Empty
        NamedStyle44.Font = New System.Drawing.Font("돋움", 9.0!)
        NamedStyle44.ForeColor = System.Drawing.Color.Empty
        NamedStyle44.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        NamedStyle44.Parent = "DataAreaDefault"
        NamedStyle44.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        NamedStyle45.BackColor = System.Drawing.Color.Empty
        TextCellType70.MaxLength = 32000
        NamedStyle45.CellType = TextCellType70
        NamedStyle45.Font = New System.Drawing.Font("돋움", 9.0!)
        NamedStyle45.ForeColor = System.Drawing.Color.Empty
        NamedStyle45.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        NamedStyle45.Parent = "DataAreaDefault"
        NamedStyle45.Renderer = TextCellType70
        NamedStyle45.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        NamedStyle46.BackColor = System.Drawing.Color.Empty
        TextCellType71.Static = True
        NamedStyle46.CellType = TextCellType71
        NamedStyle46.ForeColor = System.Drawing.Color.Empty
        NamedStyle46.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle46.Renderer = TextCellType71
        NamedStyle46.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle47.BackColor = System.Drawing.Color.Empty
        NamedStyle47.ForeColor = System.Drawing.Color.Empty
        NamedStyle47.Parent = "DataAreaDefault"
        NamedStyle29.BackColor = System.Drawing.Color.White
        NamedStyle29.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle29.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        FlatColumnHeaderRenderer2.ActiveFontStyle = System.Drawing.FontStyle.Regular
        FlatColumnHeaderRenderer2.BackColor = System.Drawing.Color.Empty
        FlatColumnHeaderRenderer2.BackColor2 = System.Drawing.Color.Empty
        FlatColumnHeaderRenderer2.DarkColor = System.Drawing.Color.Empty
        FlatColumnHeaderRenderer2.Font = Nothing
        FlatColumnHeaderRenderer2.ForeColor = System.Drawing.Color.Empty
        FlatColumnHeaderRenderer2.HorizontalAlignment = FarPoint.Win.HorizontalAlignment.Left
        FlatColumnHeaderRenderer2.LightColor = System.Drawing.Color.Empty
        FlatColumnHeaderRenderer2.Name = "FlatColumnHeaderRenderer2"
        FlatColumnHeaderRenderer2.TextRotationAngle = 0R
        FlatColumnHeaderRenderer2.VerticalAlignment = FarPoint.Win.VerticalAlignment.Top
        NamedStyle29.Renderer = FlatColumnHeaderRenderer2
        NamedStyle29.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle35.BackColor = System.Drawing.Color.White
        FilterBarCellType5.FormatString = ""
        NamedStyle35.CellType = FilterBarCellType5
        NamedStyle35.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle35.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle35.Renderer = FilterBarCellType5
        NamedStyle35.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle43.BackColor = System.Drawing.Color.White
        NamedStyle43.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle43.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        FlatFilterBarHeaderRenderer2.BackColor = System.Drawing.Color.Empty
        FlatFilterBarHeaderRenderer2.BackColor2 = System.Drawing.Color.Empty
        FlatFilterBarHeaderRenderer2.DarkColor = System.Drawing.Color.Empty
        FlatFilterBarHeaderRenderer2.Font = Nothing
        FlatFilterBarHeaderRenderer2.ForeColor = System.Drawing.Color.Empty
        FlatFilterBarHeaderRenderer2.HorizontalAlignment = FarPoint.Win.HorizontalAlignment.Left
        FlatFilterBarHeaderRenderer2.LightColor = System.Drawing.Color.Empty
        FlatFilterBarHeaderRenderer2.Name = "FlatFilterBarHeaderRenderer2"
        FlatFilterBarHeaderRenderer2.TextRotationAngle = 0R
        FlatFilterBarHeaderRenderer2.VerticalAlignment = FarPoint.Win.VerticalAlignment.Top
        NamedStyle43.Renderer = FlatFilterBarHeaderRenderer2
        NamedStyle43.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle27.BackColor = System.Drawing.Color.White
        NamedStyle27.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle27.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        FlatColumnFooterRenderer2.ActiveFontStyle = System.Drawing.FontStyle.Regular
        FlatColumnFooterRenderer2.BackColor = System.Drawing.Color.Empty
        FlatColumnFooterRenderer2.BackColor2 = System.Drawing.Color.Empty
        FlatColumnFooterRenderer2.DarkColor = System.Drawing.Color.Empty
        FlatColumnFooterRenderer2.Font = Nothing
        FlatColumnFooterRenderer2.ForeColor = System.Drawing.Color.Empty
        FlatColumnFooterRenderer2.HorizontalAlignment = FarPoint.Win.HorizontalAlignment.Left
        FlatColumnFooterRenderer2.LightColor = System.Drawing.Color.Empty
        FlatColumnFooterRenderer2.Name = "FlatColumnFooterRenderer2"
        FlatColumnFooterRenderer2.TextRotationAngle = 0R
        FlatColumnFooterRenderer2.VerticalAlignment = FarPoint.Win.VerticalAlignment.Top
        NamedStyle27.Renderer = FlatColumnFooterRenderer2
        NamedStyle27.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle32.BackColor = System.Drawing.Color.White
        NamedStyle32.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle32.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        FlatRowHeaderRenderer2.ActiveFontStyle = System.Drawing.FontStyle.Regular
        FlatRowHeaderRenderer2.BackColor = System.Drawing.Color.Empty
        FlatRowHeaderRenderer2.BackColor2 = System.Drawing.Color.Empty
        FlatRowHeaderRenderer2.DarkColor = System.Drawing.Color.Empty
        FlatRowHeaderRenderer2.Font = Nothing
        FlatRowHeaderRenderer2.ForeColor = System.Drawing.Color.Empty
        FlatRowHeaderRenderer2.HorizontalAlignment = FarPoint.Win.HorizontalAlignment.Left
        FlatRowHeaderRenderer2.LightColor = System.Drawing.Color.Empty
        FlatRowHeaderRenderer2.Name = "FlatRowHeaderRenderer2"
        FlatRowHeaderRenderer2.TextRotationAngle = 0R
        FlatRowHeaderRenderer2.VerticalAlignment = FarPoint.Win.VerticalAlignment.Top
        NamedStyle32.Renderer = FlatRowHeaderRenderer2
        NamedStyle32.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle28.BackColor = System.Drawing.Color.White
        NamedStyle28.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle28.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle28.Renderer = FlatCornerHeaderRenderer2
        NamedStyle28.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle31.BackColor = System.Drawing.Color.White
        NamedStyle31.ForeColor = System.Drawing.SystemColors.ControlText
        NamedStyle31.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        NamedStyle31.Renderer = FlatCornerFooterRenderer2
        NamedStyle31.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle19.BackColor = System.Drawing.SystemColors.Window
        NamedStyle19.CellType = GeneralCellType1
        NamedStyle19.ForeColor = System.Drawing.SystemColors.WindowText
        NamedStyle19.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        NamedStyle19.Renderer = GeneralCellType1
        NamedStyle19.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SprComList.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {NamedStyle44, NamedStyle45, NamedStyle46, NamedStyle47, NamedStyle29, NamedStyle35, NamedStyle43, NamedStyle27, NamedStyle32, NamedStyle28, NamedStyle31, NamedStyle19})
        Me.SprComList.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.SheetView1, Me.SheetView2})
        Me.SprComList.Size = New System.Drawing.Size(517, 546)
        Me.SprComList.TabIndex = 2
        Me.SprComList.TabStrip.ButtonPolicy = FarPoint.Win.Spread.TabStripButtonPolicy.AutoShowAndEnabled
        Me.SprComList.TabStrip.DefaultSheetTab.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.SprComList.TabStripInsertTab = False
        Me.SprComList.TabStripPolicy = FarPoint.Win.Spread.TabStripPolicy.Always
        Me.SprComList.TabStripRatio = 0.6R
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.SprComList.TextTipAppearance = TipAppearance2
        Me.SprComList.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.SprComList.SetActiveViewport(1, -1, -1)
        '
        'SheetView1
        '
        Me.SheetView1.Reset()
        Me.SheetView1.SheetName = "현재사용중"
        Me.SheetView1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.SheetView1.ColumnCount = 11
        Me.SheetView1.RowCount = 0
        Me.SheetView1.ActiveColumnIndex = -1
        Me.SheetView1.ActiveRowIndex = -1
        Me.SheetView1.ColumnFooter.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.SheetView1.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SheetView1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.SheetView1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.SheetView1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SheetView1.ColumnFooter.DefaultStyle.Locked = False
        Me.SheetView1.ColumnFooter.DefaultStyle.Parent = "ColumnHeaderDefaultEnhanced"
        Me.SheetView1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SheetView1.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SheetView1.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SheetView1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.SheetView1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.SheetView1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SheetView1.ColumnFooterSheetCornerStyle.Locked = False
        Me.SheetView1.ColumnFooterSheetCornerStyle.Parent = "CornerFooterDefaultEnhanced"
        Me.SheetView1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SheetView1.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SheetView1.ColumnHeader.Cells.Get(0, 0).Value = " "
        Me.SheetView1.ColumnHeader.Cells.Get(0, 1).Value = " "
        Me.SheetView1.ColumnHeader.Cells.Get(0, 2).Value = "컴퓨터이름"
        Me.SheetView1.ColumnHeader.Cells.Get(0, 3).Value = "사용자이름"
        Me.SheetView1.ColumnHeader.Cells.Get(0, 4).Value = "부서"
        Me.SheetView1.ColumnHeader.Cells.Get(0, 5).Value = "세부부서1"
        Me.SheetView1.ColumnHeader.Cells.Get(0, 6).Value = "세부부서2"
        Me.SheetView1.ColumnHeader.Cells.Get(0, 7).Value = "세부부서3"
        Me.SheetView1.ColumnHeader.Cells.Get(0, 8).Value = "IP"
        Me.SheetView1.ColumnHeader.Cells.Get(0, 9).Value = "표시"
        Me.SheetView1.ColumnHeader.Cells.Get(0, 10).Value = " "
        Me.SheetView1.ColumnHeader.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.SheetView1.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SheetView1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.SheetView1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.SheetView1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SheetView1.ColumnHeader.DefaultStyle.Locked = False
        Me.SheetView1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderDefaultEnhanced"
        Me.SheetView1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SheetView1.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SheetView1.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SheetView1.ColumnHeader.Rows.Get(0).Height = 23.0!
        Me.SheetView1.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.SheetView1.Columns.Get(0).Label = " "
        Me.SheetView1.Columns.Get(0).Locked = True
        Me.SheetView1.Columns.Get(0).Tag = "State"
        Me.SheetView1.Columns.Get(0).Width = 25.0!
        Me.SheetView1.Columns.Get(1).CellType = CheckBoxCellType2
        Me.SheetView1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.SheetView1.Columns.Get(1).Label = " "
        Me.SheetView1.Columns.Get(1).Locked = False
        Me.SheetView1.Columns.Get(1).Tag = ""
        Me.SheetView1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SheetView1.Columns.Get(1).Width = 25.0!
        TextCellType73.Static = True
        Me.SheetView1.Columns.Get(2).CellType = TextCellType73
        Me.SheetView1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.SheetView1.Columns.Get(2).Label = "컴퓨터이름"
        Me.SheetView1.Columns.Get(2).Locked = True
        Me.SheetView1.Columns.Get(2).Tag = "컴퓨터이름"
        Me.SheetView1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SheetView1.Columns.Get(2).Width = 115.0!
        Me.SheetView1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.SheetView1.Columns.Get(3).Label = "사용자이름"
        Me.SheetView1.Columns.Get(3).Locked = True
        Me.SheetView1.Columns.Get(3).Tag = "사용자이름"
        Me.SheetView1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SheetView1.Columns.Get(3).Width = 115.0!
        TextCellType72.Static = True
        Me.SheetView1.Columns.Get(4).CellType = TextCellType72
        Me.SheetView1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.SheetView1.Columns.Get(4).Label = "부서"
        Me.SheetView1.Columns.Get(4).Locked = True
        Me.SheetView1.Columns.Get(4).Tag = "부서"
        Me.SheetView1.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SheetView1.Columns.Get(4).Width = 200.0!
        Me.SheetView1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.SheetView1.Columns.Get(5).Label = "세부부서1"
        Me.SheetView1.Columns.Get(5).Locked = True
        Me.SheetView1.Columns.Get(5).Tag = "세부부서1"
        Me.SheetView1.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SheetView1.Columns.Get(5).Visible = False
        Me.SheetView1.Columns.Get(5).Width = 80.0!
        Me.SheetView1.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.SheetView1.Columns.Get(6).Label = "세부부서2"
        Me.SheetView1.Columns.Get(6).Locked = True
        Me.SheetView1.Columns.Get(6).Tag = "세부부서2"
        Me.SheetView1.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SheetView1.Columns.Get(6).Visible = False
        Me.SheetView1.Columns.Get(6).Width = 80.0!
        Me.SheetView1.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.SheetView1.Columns.Get(7).Label = "세부부서3"
        Me.SheetView1.Columns.Get(7).Locked = True
        Me.SheetView1.Columns.Get(7).Tag = "세부부서3"
        Me.SheetView1.Columns.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SheetView1.Columns.Get(7).Visible = False
        Me.SheetView1.Columns.Get(7).Width = 80.0!
        TextCellType74.Static = True
        Me.SheetView1.Columns.Get(8).CellType = TextCellType74
        Me.SheetView1.Columns.Get(8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.SheetView1.Columns.Get(8).Label = "IP"
        Me.SheetView1.Columns.Get(8).Locked = True
        Me.SheetView1.Columns.Get(8).Tag = "IP"
        Me.SheetView1.Columns.Get(8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SheetView1.Columns.Get(8).Visible = False
        Me.SheetView1.Columns.Get(8).Width = 120.0!
        Me.SheetView1.Columns.Get(9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.SheetView1.Columns.Get(9).Label = "표시"
        Me.SheetView1.Columns.Get(9).Locked = True
        Me.SheetView1.Columns.Get(9).Tag = "표시"
        Me.SheetView1.Columns.Get(9).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SheetView1.Columns.Get(9).Visible = False
        Me.SheetView1.Columns.Get(9).Width = 30.0!
        Me.SheetView1.Columns.Get(10).Label = " "
        Me.SheetView1.Columns.Get(10).Locked = True
        Me.SheetView1.Columns.Get(10).Width = 15.0!
        Me.SheetView1.DataAutoSizeColumns = False
        Me.SheetView1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.SheetView1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.SheetView1.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SheetView1.DefaultStyle.Locked = False
        Me.SheetView1.DefaultStyle.Parent = "DataAreaDefault"
        Me.SheetView1.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SheetView1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.SheetView1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.SheetView1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SheetView1.FilterBar.DefaultStyle.Locked = False
        Me.SheetView1.FilterBar.DefaultStyle.Parent = "FilterBarDefaultEnhanced"
        Me.SheetView1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SheetView1.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SheetView1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.SheetView1.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.SheetView1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SheetView1.FilterBarHeaderStyle.Locked = False
        Me.SheetView1.FilterBarHeaderStyle.Parent = "RowHeaderDefaultEnhanced"
        Me.SheetView1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SheetView1.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SheetView1.HorizontalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.None)
        Me.SheetView1.OperationMode = FarPoint.Win.Spread.OperationMode.RowMode
        Me.SheetView1.RowHeader.Columns.Default.Resizable = False
        Me.SheetView1.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SheetView1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.SheetView1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.SheetView1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SheetView1.RowHeader.DefaultStyle.Locked = False
        Me.SheetView1.RowHeader.DefaultStyle.Parent = "RowHeaderDefaultEnhanced"
        Me.SheetView1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SheetView1.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SheetView1.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SheetView1.RowHeader.Visible = False
        Me.SheetView1.SelectionBackColor = System.Drawing.Color.White
        Me.SheetView1.SelectionStyle = FarPoint.Win.Spread.SelectionStyles.SelectionColors
        Me.SheetView1.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        Me.SheetView1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.SheetView1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.SheetView1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SheetView1.SheetCornerStyle.Locked = False
        Me.SheetView1.SheetCornerStyle.Parent = "CornerDefaultEnhanced"
        Me.SheetView1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SheetView1.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SheetView1.VerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.None)
        Me.SheetView1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'SheetView2
        '
        Me.SheetView2.Reset()
        Me.SheetView2.SheetName = "중지"
        Me.SheetView2.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.SheetView2.ColumnCount = 12
        Me.SheetView2.RowCount = 0
        Me.SheetView2.ActiveColumnIndex = -1
        Me.SheetView2.ActiveRowIndex = -1
        Me.SheetView2.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Classic
        Me.SheetView2.ColumnFooter.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.SheetView2.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SheetView2.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.SheetView2.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.SheetView2.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SheetView2.ColumnFooter.DefaultStyle.Locked = False
        Me.SheetView2.ColumnFooter.DefaultStyle.Parent = "HeaderDefault"
        Me.SheetView2.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SheetView2.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SheetView2.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SheetView2.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.SheetView2.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.SheetView2.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SheetView2.ColumnFooterSheetCornerStyle.Locked = False
        Me.SheetView2.ColumnFooterSheetCornerStyle.Parent = "HeaderDefault"
        Me.SheetView2.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SheetView2.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SheetView2.ColumnHeader.Cells.Get(0, 0).Value = "사용자ID"
        Me.SheetView2.ColumnHeader.Cells.Get(0, 1).Value = "사용자이름"
        Me.SheetView2.ColumnHeader.Cells.Get(0, 2).Value = "부서"
        Me.SheetView2.ColumnHeader.Cells.Get(0, 3).Value = "세부부서"
        Me.SheetView2.ColumnHeader.Cells.Get(0, 4).Value = "소속"
        Me.SheetView2.ColumnHeader.Cells.Get(0, 5).Value = "등록일자"
        Me.SheetView2.ColumnHeader.Cells.Get(0, 6).Value = "중지일자"
        Me.SheetView2.ColumnHeader.Cells.Get(0, 7).Value = "최초등록일시"
        Me.SheetView2.ColumnHeader.Cells.Get(0, 8).Value = "등록담당자"
        Me.SheetView2.ColumnHeader.Cells.Get(0, 9).Value = "최종수정일시"
        Me.SheetView2.ColumnHeader.Cells.Get(0, 10).Value = "수정담당자"
        Me.SheetView2.ColumnHeader.Cells.Get(0, 11).Value = "비밀번호변경일자"
        Me.SheetView2.ColumnHeader.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.SheetView2.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SheetView2.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.SheetView2.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.SheetView2.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SheetView2.ColumnHeader.DefaultStyle.Locked = False
        Me.SheetView2.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.SheetView2.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SheetView2.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SheetView2.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SheetView2.ColumnHeader.Rows.Get(0).Height = 23.0!
        Me.SheetView2.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        TextCellType75.Static = True
        Me.SheetView2.Columns.Get(0).CellType = TextCellType75
        Me.SheetView2.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.SheetView2.Columns.Get(0).Label = "사용자ID"
        Me.SheetView2.Columns.Get(0).Locked = True
        Me.SheetView2.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SheetView2.Columns.Get(0).Width = 80.0!
        TextCellType76.Static = True
        Me.SheetView2.Columns.Get(1).CellType = TextCellType76
        Me.SheetView2.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.SheetView2.Columns.Get(1).Label = "사용자이름"
        Me.SheetView2.Columns.Get(1).Locked = True
        Me.SheetView2.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SheetView2.Columns.Get(1).Width = 90.0!
        TextCellType77.Static = True
        Me.SheetView2.Columns.Get(2).CellType = TextCellType77
        Me.SheetView2.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.SheetView2.Columns.Get(2).Label = "부서"
        Me.SheetView2.Columns.Get(2).Locked = True
        Me.SheetView2.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        TextCellType78.Static = True
        Me.SheetView2.Columns.Get(3).CellType = TextCellType78
        Me.SheetView2.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.SheetView2.Columns.Get(3).Label = "세부부서"
        Me.SheetView2.Columns.Get(3).Locked = True
        Me.SheetView2.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        TextCellType79.Static = True
        Me.SheetView2.Columns.Get(4).CellType = TextCellType79
        Me.SheetView2.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.SheetView2.Columns.Get(4).Label = "소속"
        Me.SheetView2.Columns.Get(4).Locked = True
        Me.SheetView2.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SheetView2.Columns.Get(4).Width = 98.0!
        Me.SheetView2.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.SheetView2.Columns.Get(5).Label = "등록일자"
        Me.SheetView2.Columns.Get(5).Locked = True
        Me.SheetView2.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SheetView2.Columns.Get(5).Width = 80.0!
        Me.SheetView2.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.SheetView2.Columns.Get(6).Label = "중지일자"
        Me.SheetView2.Columns.Get(6).Locked = True
        Me.SheetView2.Columns.Get(6).Tag = "중지일자"
        Me.SheetView2.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SheetView2.Columns.Get(6).Width = 80.0!
        Me.SheetView2.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.SheetView2.Columns.Get(7).Label = "최초등록일시"
        Me.SheetView2.Columns.Get(7).Tag = "최초등록일시"
        Me.SheetView2.Columns.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SheetView2.Columns.Get(7).Width = 125.0!
        Me.SheetView2.Columns.Get(8).Label = "등록담당자"
        Me.SheetView2.Columns.Get(8).Tag = "등록담당자"
        Me.SheetView2.Columns.Get(8).Width = 80.0!
        Me.SheetView2.Columns.Get(9).Label = "최종수정일시"
        Me.SheetView2.Columns.Get(9).Tag = "최종수정일시"
        Me.SheetView2.Columns.Get(9).Width = 125.0!
        Me.SheetView2.Columns.Get(10).Label = "수정담당자"
        Me.SheetView2.Columns.Get(10).Tag = "수정담당자"
        Me.SheetView2.Columns.Get(10).Width = 80.0!
        Me.SheetView2.Columns.Get(11).Label = "비밀번호변경일자"
        Me.SheetView2.Columns.Get(11).Locked = True
        Me.SheetView2.Columns.Get(11).SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.Descending
        Me.SheetView2.Columns.Get(11).Width = 125.0!
        Me.SheetView2.DataAutoSizeColumns = False
        Me.SheetView2.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.SheetView2.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.SheetView2.DefaultStyle.Locked = False
        Me.SheetView2.DefaultStyle.Parent = "DataAreaDefault"
        Me.SheetView2.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.SheetView2.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.SheetView2.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SheetView2.FilterBar.DefaultStyle.Locked = False
        Me.SheetView2.FilterBar.DefaultStyle.Parent = "FilterBarDefault"
        Me.SheetView2.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SheetView2.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SheetView2.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.SheetView2.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.SheetView2.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SheetView2.FilterBarHeaderStyle.Locked = False
        Me.SheetView2.FilterBarHeaderStyle.Parent = "RowHeaderDefault"
        Me.SheetView2.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SheetView2.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SheetView2.OperationMode = FarPoint.Win.Spread.OperationMode.ReadOnly
        Me.SheetView2.RowHeader.Columns.Default.Resizable = False
        Me.SheetView2.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SheetView2.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.SheetView2.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.SheetView2.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SheetView2.RowHeader.DefaultStyle.Locked = False
        Me.SheetView2.RowHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.SheetView2.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SheetView2.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SheetView2.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SheetView2.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.SheetView2.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.SheetView2.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SheetView2.SheetCornerStyle.Locked = False
        Me.SheetView2.SheetCornerStyle.Parent = "HeaderDefault"
        Me.SheetView2.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SheetView2.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
    End Sub
End Class
