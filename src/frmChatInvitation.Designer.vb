Partial Class frmChatInvitation
    Inherits DevComponents.DotNetBar.OfficeForm

    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
        Dim CellType2 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Dim CellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle5 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color1007636246560238731937", "DataAreaDefault")
        Dim NamedStyle6 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text1097636246560238731937", "DataAreaDefault")
        Dim CellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle7 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static1201636246560238731937")
        Dim CellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle8 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color1657636246560239823939", "DataAreaDefault")
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim CellType6 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Dim CellType7 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType8 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType9 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType10 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType11 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType12 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType13 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType14 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim FlatScrollBarRenderer2 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
        Dim NamedStyle1 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color1007636246560238731937", "DataAreaDefault")
        Dim NamedStyle2 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Text1097636246560238731937", "DataAreaDefault")
        Dim CellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle3 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Static1201636246560238731937")
        Dim CellType17 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NamedStyle4 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("Color1657636246560239823939", "DataAreaDefault")
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim FlatScrollBarRenderer1 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
        Dim CellType15 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType16 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType25 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType18 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType19 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType20 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType21 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType22 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType26 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType23 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim CellType24 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmChatInvitation))
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx()
        Me.TabControlList = New DevComponents.DotNetBar.TabControl()
        Me.TabControlPanel3 = New DevComponents.DotNetBar.TabControlPanel()
        Me.PanelEx4 = New DevComponents.DotNetBar.PanelEx()
        Me.SprUserlist = New FarPoint.Win.Spread.FpSpread()
        Me.CmsMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.전체선택 = New System.Windows.Forms.ToolStripMenuItem()
        Me.전체취소 = New System.Windows.Forms.ToolStripMenuItem()
        Me.전체이동 = New System.Windows.Forms.ToolStripMenuItem()
        Me.선택이동 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SprUserlist_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.PanelEx5 = New DevComponents.DotNetBar.PanelEx()
        Me.TxtUserSearch = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.TabItem3 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabControlPanel4 = New DevComponents.DotNetBar.TabControlPanel()
        Me.SprUserlistbuseo = New FarPoint.Win.Spread.FpSpread()
        Me.SprUserlistbuseo_현재사용중 = New FarPoint.Win.Spread.SheetView()
        Me.SprUserlistbuseo_중지 = New FarPoint.Win.Spread.SheetView()
        Me.FpSpread2 = New FarPoint.Win.Spread.FpSpread()
        Me.SheetView5 = New FarPoint.Win.Spread.SheetView()
        Me.SheetView6 = New FarPoint.Win.Spread.SheetView()
        Me.TabItem4 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.PanelEx3 = New DevComponents.DotNetBar.PanelEx()
        Me.LblText = New DevComponents.DotNetBar.LabelX()
        Me.SprInvitelist = New FarPoint.Win.Spread.FpSpread()
        Me.CmsList = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.초대목록전체삭제 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SprInvitelist_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.PanelEx6 = New DevComponents.DotNetBar.PanelEx()
        Me.BtnAdd = New DevComponents.DotNetBar.ButtonX()
        Me.FpSpread3 = New FarPoint.Win.Spread.FpSpread()
        Me.SheetView1 = New FarPoint.Win.Spread.SheetView()
        Me.PanelEx2 = New DevComponents.DotNetBar.PanelEx()
        Me.BtnCancel = New DevComponents.DotNetBar.ButtonX()
        Me.BtnOk = New DevComponents.DotNetBar.ButtonX()
        Me.PanelEx1.SuspendLayout()
        CType(Me.TabControlList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControlList.SuspendLayout()
        Me.TabControlPanel3.SuspendLayout()
        Me.PanelEx4.SuspendLayout()
        CType(Me.SprUserlist, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CmsMenu.SuspendLayout()
        CType(Me.SprUserlist_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelEx5.SuspendLayout()
        Me.TabControlPanel4.SuspendLayout()
        CType(Me.SprUserlistbuseo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SprUserlistbuseo_현재사용중, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SprUserlistbuseo_중지, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FpSpread2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SheetView5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SheetView6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelEx3.SuspendLayout()
        CType(Me.SprInvitelist, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CmsList.SuspendLayout()
        CType(Me.SprInvitelist_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelEx6.SuspendLayout()
        CType(Me.FpSpread3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SheetView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelEx2.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelEx1
        '
        Me.PanelEx1.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx1.Controls.Add(Me.TabControlList)
        Me.PanelEx1.Controls.Add(Me.PanelEx3)
        Me.PanelEx1.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx1.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Size = New System.Drawing.Size(519, 389)
        Me.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx1.Style.GradientAngle = 90
        Me.PanelEx1.TabIndex = 0
        '
        'TabControlList
        '
        Me.TabControlList.BackColor = System.Drawing.Color.White
        Me.TabControlList.CanReorderTabs = True
        Me.TabControlList.ColorScheme.TabBackground = System.Drawing.Color.White
        Me.TabControlList.ColorScheme.TabBackground2 = System.Drawing.Color.Empty
        Me.TabControlList.ColorScheme.TabItemBackground = System.Drawing.Color.White
        Me.TabControlList.Controls.Add(Me.TabControlPanel3)
        Me.TabControlList.Controls.Add(Me.TabControlPanel4)
        Me.TabControlList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlList.FixedTabSize = New System.Drawing.Size(0, 27)
        Me.TabControlList.ForeColor = System.Drawing.Color.Black
        Me.TabControlList.Location = New System.Drawing.Point(0, 0)
        Me.TabControlList.Name = "TabControlList"
        Me.TabControlList.SelectedTabFont = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold)
        Me.TabControlList.SelectedTabIndex = 0
        Me.TabControlList.Size = New System.Drawing.Size(257, 389)
        Me.TabControlList.Style = DevComponents.DotNetBar.eTabStripStyle.Flat
        Me.TabControlList.TabIndex = 19
        Me.TabControlList.TabLayoutType = DevComponents.DotNetBar.eTabLayoutType.MultiLineWithNavigationBox
        Me.TabControlList.Tabs.Add(Me.TabItem3)
        Me.TabControlList.Tabs.Add(Me.TabItem4)
        Me.TabControlList.Text = "TabControl2"
        '
        'TabControlPanel3
        '
        Me.TabControlPanel3.CanvasColor = System.Drawing.Color.Transparent
        Me.TabControlPanel3.Controls.Add(Me.PanelEx4)
        Me.TabControlPanel3.DisabledBackColor = System.Drawing.Color.Empty
        Me.TabControlPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel3.Location = New System.Drawing.Point(0, 32)
        Me.TabControlPanel3.Name = "TabControlPanel3"
        Me.TabControlPanel3.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel3.Size = New System.Drawing.Size(257, 357)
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
        'PanelEx4
        '
        Me.PanelEx4.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx4.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx4.Controls.Add(Me.SprUserlist)
        Me.PanelEx4.Controls.Add(Me.PanelEx5)
        Me.PanelEx4.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx4.Location = New System.Drawing.Point(1, 1)
        Me.PanelEx4.Name = "PanelEx4"
        Me.PanelEx4.Size = New System.Drawing.Size(255, 355)
        Me.PanelEx4.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx4.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx4.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx4.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx4.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx4.Style.GradientAngle = 90
        Me.PanelEx4.TabIndex = 8
        '
        'SprUserlist
        '
        Me.SprUserlist.AccessibleDescription = ""
        Me.SprUserlist.ContextMenuStrip = Me.CmsMenu
        Me.SprUserlist.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SprUserlist.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.SprUserlist.Location = New System.Drawing.Point(0, 25)
        Me.SprUserlist.Name = "SprUserlist"
        Me.SprUserlist.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.SprUserlist_Sheet1})
        Me.SprUserlist.Size = New System.Drawing.Size(255, 330)
        Me.SprUserlist.TabIndex = 6
        Me.SprUserlist.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'CmsMenu
        '
        Me.CmsMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.전체선택, Me.전체취소, Me.전체이동, Me.선택이동})
        Me.CmsMenu.Name = "CmsMenu"
        Me.CmsMenu.Size = New System.Drawing.Size(127, 92)
        '
        '전체선택
        '
        Me.전체선택.Name = "전체선택"
        Me.전체선택.Size = New System.Drawing.Size(126, 22)
        Me.전체선택.Text = "전체 선택"
        '
        '전체취소
        '
        Me.전체취소.Name = "전체취소"
        Me.전체취소.Size = New System.Drawing.Size(126, 22)
        Me.전체취소.Text = "전체 취소"
        '
        '전체이동
        '
        Me.전체이동.Name = "전체이동"
        Me.전체이동.Size = New System.Drawing.Size(126, 22)
        Me.전체이동.Text = "전체 이동"
        '
        '선택이동
        '
        Me.선택이동.Name = "선택이동"
        Me.선택이동.Size = New System.Drawing.Size(126, 22)
        Me.선택이동.Text = "선택 이동"
        '
        'SprUserlist_Sheet1
        '
        Me.SprUserlist_Sheet1.Reset()
        Me.SprUserlist_Sheet1.SheetName = "Sheet1"
        Me.SprUserlist_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        '스프레드 데이터 모델은 여기에 바인드됩니다.
        Me.SprUserlist_Sheet1.ColumnCount = 4
        Me.SprUserlist_Sheet1.RowCount = 0
        Me.SprUserlist_Sheet1.ActiveColumnIndex = -1
        Me.SprUserlist_Sheet1.ActiveRowIndex = -1
        Me.SprUserlist_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.SprUserlist_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.SprUserlist_Sheet1.ColumnFooter.DefaultStyle.Locked = False
        Me.SprUserlist_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.SprUserlist_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.SprUserlist_Sheet1.ColumnFooterSheetCornerStyle.Locked = False
        Me.SprUserlist_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = " "
        Me.SprUserlist_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "사용자ID"
        Me.SprUserlist_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "사용자이름"
        Me.SprUserlist_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "사용자부서"
        Me.SprUserlist_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.SprUserlist_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.SprUserlist_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.SprUserlist_Sheet1.Columns.Get(0).CellType = CellType2
        Me.SprUserlist_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.SprUserlist_Sheet1.Columns.Get(0).Label = " "
        Me.SprUserlist_Sheet1.Columns.Get(0).Tag = "0"
        Me.SprUserlist_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SprUserlist_Sheet1.Columns.Get(0).Width = 25.0!
        Me.SprUserlist_Sheet1.Columns.Get(1).CellType = CellType3
        Me.SprUserlist_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.SprUserlist_Sheet1.Columns.Get(1).Label = "사용자ID"
        Me.SprUserlist_Sheet1.Columns.Get(1).Locked = True
        Me.SprUserlist_Sheet1.Columns.Get(1).Tag = "사용자ID"
        Me.SprUserlist_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SprUserlist_Sheet1.Columns.Get(1).Visible = False
        Me.SprUserlist_Sheet1.Columns.Get(1).Width = 100.0!
        Me.SprUserlist_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.SprUserlist_Sheet1.Columns.Get(2).Label = "사용자이름"
        Me.SprUserlist_Sheet1.Columns.Get(2).Locked = True
        Me.SprUserlist_Sheet1.Columns.Get(2).Tag = "사용자이름"
        Me.SprUserlist_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SprUserlist_Sheet1.Columns.Get(2).Width = 100.0!
        Me.SprUserlist_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.SprUserlist_Sheet1.Columns.Get(3).Label = "사용자부서"
        Me.SprUserlist_Sheet1.Columns.Get(3).Locked = True
        Me.SprUserlist_Sheet1.Columns.Get(3).Tag = "사용자부서"
        Me.SprUserlist_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SprUserlist_Sheet1.Columns.Get(3).Width = 100.0!
        Me.SprUserlist_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.SprUserlist_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.SprUserlist_Sheet1.DefaultStyle.Locked = False
        Me.SprUserlist_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.SprUserlist_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.SprUserlist_Sheet1.FilterBar.DefaultStyle.Locked = False
        Me.SprUserlist_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.SprUserlist_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.SprUserlist_Sheet1.FilterBarHeaderStyle.Locked = False
        Me.SprUserlist_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.RowMode
        Me.SprUserlist_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.SprUserlist_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.SprUserlist_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.SprUserlist_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.SprUserlist_Sheet1.RowHeader.Visible = False
        Me.SprUserlist_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.SprUserlist_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.SprUserlist_Sheet1.SheetCornerStyle.Locked = False
        Me.SprUserlist_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SprUserlist_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'PanelEx5
        '
        Me.PanelEx5.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx5.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx5.Controls.Add(Me.TxtUserSearch)
        Me.PanelEx5.Controls.Add(Me.LabelX1)
        Me.PanelEx5.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx5.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelEx5.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx5.Name = "PanelEx5"
        Me.PanelEx5.Size = New System.Drawing.Size(255, 25)
        Me.PanelEx5.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx5.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx5.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx5.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx5.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx5.Style.GradientAngle = 90
        Me.PanelEx5.TabIndex = 4
        '
        'TxtUserSearch
        '
        Me.TxtUserSearch.Border.Class = "TextBoxBorder"
        Me.TxtUserSearch.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TxtUserSearch.DisabledBackColor = System.Drawing.Color.White
        Me.TxtUserSearch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TxtUserSearch.Location = New System.Drawing.Point(33, 0)
        Me.TxtUserSearch.Name = "TxtUserSearch"
        Me.TxtUserSearch.PreventEnterBeep = True
        Me.TxtUserSearch.Size = New System.Drawing.Size(222, 21)
        Me.TxtUserSearch.TabIndex = 1
        Me.TxtUserSearch.WatermarkText = "이름검색"
        '
        'LabelX1
        '
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.Dock = System.Windows.Forms.DockStyle.Left
        Me.LabelX1.Location = New System.Drawing.Point(0, 0)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(33, 25)
        Me.LabelX1.Symbol = ChrW(&HF002)
        Me.LabelX1.SymbolSize = 15.0!
        Me.LabelX1.TabIndex = 0
        '
        'TabItem3
        '
        Me.TabItem3.AttachedControl = Me.TabControlPanel3
        Me.TabItem3.BackColor = System.Drawing.Color.White
        Me.TabItem3.BackColor2 = System.Drawing.Color.White
        Me.TabItem3.BorderColor = System.Drawing.Color.White
        Me.TabItem3.Name = "TabItem3"
        Me.TabItem3.Text = "컴퓨터이름별"
        '
        'TabControlPanel4
        '
        Me.TabControlPanel4.Controls.Add(Me.SprUserlistbuseo)
        Me.TabControlPanel4.Controls.Add(Me.FpSpread2)
        Me.TabControlPanel4.DisabledBackColor = System.Drawing.Color.Empty
        Me.TabControlPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel4.Location = New System.Drawing.Point(0, 32)
        Me.TabControlPanel4.Name = "TabControlPanel4"
        Me.TabControlPanel4.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel4.Size = New System.Drawing.Size(257, 357)
        Me.TabControlPanel4.Style.BackColor1.Color = System.Drawing.Color.White
        Me.TabControlPanel4.Style.BackColor2.Color = System.Drawing.Color.White
        Me.TabControlPanel4.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel4.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(172, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.TabControlPanel4.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
            Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel4.Style.GradientAngle = -90
        Me.TabControlPanel4.TabIndex = 5
        Me.TabControlPanel4.TabItem = Me.TabItem4
        '
        'SprUserlistbuseo
        '
        Me.SprUserlistbuseo.AccessibleDescription = "sprUserList2, 현재사용중, Row 0, Column 0, "
        Me.SprUserlistbuseo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SprUserlistbuseo.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.SprUserlistbuseo.Location = New System.Drawing.Point(1, 1)
        Me.SprUserlistbuseo.Name = "SprUserlistbuseo"
        NamedStyle5.BackColor = System.Drawing.Color.Empty
        NamedStyle5.Font = New System.Drawing.Font("돋움", 9.0!)
        NamedStyle5.ForeColor = System.Drawing.Color.Empty
        NamedStyle5.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        NamedStyle5.Parent = "DataAreaDefault"
        NamedStyle5.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        NamedStyle6.BackColor = System.Drawing.Color.Empty
        CellType4.MaxLength = 32000
        NamedStyle6.CellType = CellType4
        NamedStyle6.Font = New System.Drawing.Font("돋움", 9.0!)
        NamedStyle6.ForeColor = System.Drawing.Color.Empty
        NamedStyle6.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        NamedStyle6.Parent = "DataAreaDefault"
        NamedStyle6.Renderer = CellType4
        NamedStyle6.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        NamedStyle7.BackColor = System.Drawing.Color.Empty
        CellType5.Static = True
        NamedStyle7.CellType = CellType5
        NamedStyle7.ForeColor = System.Drawing.Color.Empty
        NamedStyle7.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle7.Renderer = CellType5
        NamedStyle7.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle8.BackColor = System.Drawing.Color.Empty
        NamedStyle8.ForeColor = System.Drawing.Color.Empty
        NamedStyle8.Parent = "DataAreaDefault"
        Me.SprUserlistbuseo.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {NamedStyle5, NamedStyle6, NamedStyle7, NamedStyle8})
        Me.SprUserlistbuseo.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.SprUserlistbuseo_현재사용중, Me.SprUserlistbuseo_중지})
        Me.SprUserlistbuseo.Size = New System.Drawing.Size(255, 355)
        Me.SprUserlistbuseo.TabIndex = 7
        Me.SprUserlistbuseo.TabStrip.ButtonPolicy = FarPoint.Win.Spread.TabStripButtonPolicy.Always
        Me.SprUserlistbuseo.TabStrip.DefaultSheetTab.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.SprUserlistbuseo.TabStripInsertTab = False
        Me.SprUserlistbuseo.TabStripPolicy = FarPoint.Win.Spread.TabStripPolicy.Always
        Me.SprUserlistbuseo.TabStripRatio = 0.6R
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.SprUserlistbuseo.TextTipAppearance = TipAppearance2
        Me.SprUserlistbuseo.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.SprUserlistbuseo.SetActiveViewport(1, -1, -1)
        '
        'SprUserlistbuseo_현재사용중
        '
        Me.SprUserlistbuseo_현재사용중.Reset()
        Me.SprUserlistbuseo_현재사용중.SheetName = "현재사용중"
        Me.SprUserlistbuseo_현재사용중.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        '스프레드 데이터 모델은 여기에 바인드됩니다.
        Me.SprUserlistbuseo_현재사용중.ColumnCount = 9
        Me.SprUserlistbuseo_현재사용중.RowCount = 0
        Me.SprUserlistbuseo_현재사용중.ActiveColumnIndex = -1
        Me.SprUserlistbuseo_현재사용중.ActiveRowIndex = -1
        Me.SprUserlistbuseo_현재사용중.ColumnFooter.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.SprUserlistbuseo_현재사용중.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprUserlistbuseo_현재사용중.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.SprUserlistbuseo_현재사용중.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.SprUserlistbuseo_현재사용중.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SprUserlistbuseo_현재사용중.ColumnFooter.DefaultStyle.Locked = False
        Me.SprUserlistbuseo_현재사용중.ColumnFooter.DefaultStyle.Parent = "ColumnHeaderDefaultEnhanced"
        Me.SprUserlistbuseo_현재사용중.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SprUserlistbuseo_현재사용중.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprUserlistbuseo_현재사용중.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprUserlistbuseo_현재사용중.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.SprUserlistbuseo_현재사용중.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.SprUserlistbuseo_현재사용중.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SprUserlistbuseo_현재사용중.ColumnFooterSheetCornerStyle.Locked = False
        Me.SprUserlistbuseo_현재사용중.ColumnFooterSheetCornerStyle.Parent = "CornerFooterDefaultEnhanced"
        Me.SprUserlistbuseo_현재사용중.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SprUserlistbuseo_현재사용중.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprUserlistbuseo_현재사용중.ColumnHeader.Cells.Get(0, 0).Value = " "
        Me.SprUserlistbuseo_현재사용중.ColumnHeader.Cells.Get(0, 1).Value = " "
        Me.SprUserlistbuseo_현재사용중.ColumnHeader.Cells.Get(0, 2).Value = "부서"
        Me.SprUserlistbuseo_현재사용중.ColumnHeader.Cells.Get(0, 3).Value = "컴퓨터이름"
        Me.SprUserlistbuseo_현재사용중.ColumnHeader.Cells.Get(0, 4).Value = "사용자이름"
        Me.SprUserlistbuseo_현재사용중.ColumnHeader.Cells.Get(0, 5).Value = "세부부서"
        Me.SprUserlistbuseo_현재사용중.ColumnHeader.Cells.Get(0, 6).Value = "표시"
        Me.SprUserlistbuseo_현재사용중.ColumnHeader.Cells.Get(0, 7).Value = "부서코드"
        Me.SprUserlistbuseo_현재사용중.ColumnHeader.Cells.Get(0, 8).Value = " "
        Me.SprUserlistbuseo_현재사용중.ColumnHeader.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.SprUserlistbuseo_현재사용중.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprUserlistbuseo_현재사용중.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.SprUserlistbuseo_현재사용중.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.SprUserlistbuseo_현재사용중.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SprUserlistbuseo_현재사용중.ColumnHeader.DefaultStyle.Locked = False
        Me.SprUserlistbuseo_현재사용중.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderDefaultEnhanced"
        Me.SprUserlistbuseo_현재사용중.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SprUserlistbuseo_현재사용중.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprUserlistbuseo_현재사용중.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprUserlistbuseo_현재사용중.ColumnHeader.Rows.Get(0).Height = 23.0!
        Me.SprUserlistbuseo_현재사용중.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.SprUserlistbuseo_현재사용중.Columns.Get(0).Label = " "
        Me.SprUserlistbuseo_현재사용중.Columns.Get(0).Locked = True
        Me.SprUserlistbuseo_현재사용중.Columns.Get(0).Tag = "State"
        Me.SprUserlistbuseo_현재사용중.Columns.Get(0).Visible = False
        Me.SprUserlistbuseo_현재사용중.Columns.Get(0).Width = 25.0!
        Me.SprUserlistbuseo_현재사용중.Columns.Get(1).CellType = CellType6
        Me.SprUserlistbuseo_현재사용중.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.SprUserlistbuseo_현재사용중.Columns.Get(1).Label = " "
        Me.SprUserlistbuseo_현재사용중.Columns.Get(1).Tag = "0"
        Me.SprUserlistbuseo_현재사용중.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SprUserlistbuseo_현재사용중.Columns.Get(1).Width = 25.0!
        Me.SprUserlistbuseo_현재사용중.Columns.Get(2).Label = "부서"
        Me.SprUserlistbuseo_현재사용중.Columns.Get(2).Locked = False
        Me.SprUserlistbuseo_현재사용중.Columns.Get(2).Tag = "부서"
        Me.SprUserlistbuseo_현재사용중.Columns.Get(2).Width = 90.0!
        CellType7.Static = True
        Me.SprUserlistbuseo_현재사용중.Columns.Get(3).CellType = CellType7
        Me.SprUserlistbuseo_현재사용중.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.SprUserlistbuseo_현재사용중.Columns.Get(3).Label = "컴퓨터이름"
        Me.SprUserlistbuseo_현재사용중.Columns.Get(3).Locked = True
        Me.SprUserlistbuseo_현재사용중.Columns.Get(3).Tag = "컴퓨터이름"
        Me.SprUserlistbuseo_현재사용중.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SprUserlistbuseo_현재사용중.Columns.Get(3).Width = 110.0!
        CellType8.Static = True
        Me.SprUserlistbuseo_현재사용중.Columns.Get(4).CellType = CellType8
        Me.SprUserlistbuseo_현재사용중.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.SprUserlistbuseo_현재사용중.Columns.Get(4).Label = "사용자이름"
        Me.SprUserlistbuseo_현재사용중.Columns.Get(4).Locked = True
        Me.SprUserlistbuseo_현재사용중.Columns.Get(4).Tag = "사용자이름"
        Me.SprUserlistbuseo_현재사용중.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SprUserlistbuseo_현재사용중.Columns.Get(4).Visible = False
        Me.SprUserlistbuseo_현재사용중.Columns.Get(4).Width = 110.0!
        Me.SprUserlistbuseo_현재사용중.Columns.Get(5).CellType = CellType9
        Me.SprUserlistbuseo_현재사용중.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.SprUserlistbuseo_현재사용중.Columns.Get(5).Label = "세부부서"
        Me.SprUserlistbuseo_현재사용중.Columns.Get(5).Locked = True
        Me.SprUserlistbuseo_현재사용중.Columns.Get(5).Tag = "세부부서"
        Me.SprUserlistbuseo_현재사용중.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SprUserlistbuseo_현재사용중.Columns.Get(5).Visible = False
        Me.SprUserlistbuseo_현재사용중.Columns.Get(5).Width = 120.0!
        Me.SprUserlistbuseo_현재사용중.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.SprUserlistbuseo_현재사용중.Columns.Get(6).Label = "표시"
        Me.SprUserlistbuseo_현재사용중.Columns.Get(6).Tag = "표시"
        Me.SprUserlistbuseo_현재사용중.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SprUserlistbuseo_현재사용중.Columns.Get(6).Visible = False
        Me.SprUserlistbuseo_현재사용중.Columns.Get(6).Width = 30.0!
        Me.SprUserlistbuseo_현재사용중.Columns.Get(7).Label = "부서코드"
        Me.SprUserlistbuseo_현재사용중.Columns.Get(7).Tag = "부서코드"
        Me.SprUserlistbuseo_현재사용중.Columns.Get(7).Visible = False
        CellType10.Static = True
        Me.SprUserlistbuseo_현재사용중.Columns.Get(8).CellType = CellType10
        Me.SprUserlistbuseo_현재사용중.Columns.Get(8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.SprUserlistbuseo_현재사용중.Columns.Get(8).Label = " "
        Me.SprUserlistbuseo_현재사용중.Columns.Get(8).Locked = True
        Me.SprUserlistbuseo_현재사용중.Columns.Get(8).Tag = " "
        Me.SprUserlistbuseo_현재사용중.Columns.Get(8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SprUserlistbuseo_현재사용중.Columns.Get(8).Visible = False
        Me.SprUserlistbuseo_현재사용중.Columns.Get(8).Width = 10.0!
        Me.SprUserlistbuseo_현재사용중.DataAutoSizeColumns = False
        Me.SprUserlistbuseo_현재사용중.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.SprUserlistbuseo_현재사용중.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.SprUserlistbuseo_현재사용중.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SprUserlistbuseo_현재사용중.DefaultStyle.Locked = False
        Me.SprUserlistbuseo_현재사용중.DefaultStyle.Parent = "DataAreaDefault"
        Me.SprUserlistbuseo_현재사용중.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SprUserlistbuseo_현재사용중.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.SprUserlistbuseo_현재사용중.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.SprUserlistbuseo_현재사용중.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SprUserlistbuseo_현재사용중.FilterBar.DefaultStyle.Locked = False
        Me.SprUserlistbuseo_현재사용중.FilterBar.DefaultStyle.Parent = "FilterBarDefaultEnhanced"
        Me.SprUserlistbuseo_현재사용중.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SprUserlistbuseo_현재사용중.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprUserlistbuseo_현재사용중.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.SprUserlistbuseo_현재사용중.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.SprUserlistbuseo_현재사용중.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SprUserlistbuseo_현재사용중.FilterBarHeaderStyle.Locked = False
        Me.SprUserlistbuseo_현재사용중.FilterBarHeaderStyle.Parent = "RowHeaderDefaultEnhanced"
        Me.SprUserlistbuseo_현재사용중.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SprUserlistbuseo_현재사용중.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprUserlistbuseo_현재사용중.OperationMode = FarPoint.Win.Spread.OperationMode.RowMode
        Me.SprUserlistbuseo_현재사용중.RowHeader.Columns.Default.Resizable = False
        Me.SprUserlistbuseo_현재사용중.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprUserlistbuseo_현재사용중.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.SprUserlistbuseo_현재사용중.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.SprUserlistbuseo_현재사용중.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SprUserlistbuseo_현재사용중.RowHeader.DefaultStyle.Locked = False
        Me.SprUserlistbuseo_현재사용중.RowHeader.DefaultStyle.Parent = "RowHeaderDefaultEnhanced"
        Me.SprUserlistbuseo_현재사용중.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SprUserlistbuseo_현재사용중.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprUserlistbuseo_현재사용중.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprUserlistbuseo_현재사용중.RowHeader.Visible = False
        Me.SprUserlistbuseo_현재사용중.SelectionBackColor = System.Drawing.Color.White
        Me.SprUserlistbuseo_현재사용중.SelectionStyle = FarPoint.Win.Spread.SelectionStyles.SelectionColors
        Me.SprUserlistbuseo_현재사용중.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        Me.SprUserlistbuseo_현재사용중.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.SprUserlistbuseo_현재사용중.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.SprUserlistbuseo_현재사용중.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SprUserlistbuseo_현재사용중.SheetCornerStyle.Locked = False
        Me.SprUserlistbuseo_현재사용중.SheetCornerStyle.Parent = "CornerDefaultEnhanced"
        Me.SprUserlistbuseo_현재사용중.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SprUserlistbuseo_현재사용중.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprUserlistbuseo_현재사용중.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'SprUserlistbuseo_중지
        '
        Me.SprUserlistbuseo_중지.Reset()
        Me.SprUserlistbuseo_중지.SheetName = "중지"
        Me.SprUserlistbuseo_중지.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        '스프레드 데이터 모델은 여기에 바인드됩니다.
        Me.SprUserlistbuseo_중지.ColumnCount = 13
        Me.SprUserlistbuseo_중지.RowCount = 0
        Me.SprUserlistbuseo_중지.ActiveColumnIndex = -1
        Me.SprUserlistbuseo_중지.ActiveRowIndex = -1
        Me.SprUserlistbuseo_중지.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Classic
        Me.SprUserlistbuseo_중지.ColumnFooter.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.SprUserlistbuseo_중지.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprUserlistbuseo_중지.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.SprUserlistbuseo_중지.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.SprUserlistbuseo_중지.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SprUserlistbuseo_중지.ColumnFooter.DefaultStyle.Locked = False
        Me.SprUserlistbuseo_중지.ColumnFooter.DefaultStyle.Parent = "HeaderDefault"
        Me.SprUserlistbuseo_중지.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SprUserlistbuseo_중지.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprUserlistbuseo_중지.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprUserlistbuseo_중지.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.SprUserlistbuseo_중지.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.SprUserlistbuseo_중지.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SprUserlistbuseo_중지.ColumnFooterSheetCornerStyle.Locked = False
        Me.SprUserlistbuseo_중지.ColumnFooterSheetCornerStyle.Parent = "HeaderDefault"
        Me.SprUserlistbuseo_중지.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SprUserlistbuseo_중지.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprUserlistbuseo_중지.ColumnHeader.Cells.Get(0, 0).Value = "부서"
        Me.SprUserlistbuseo_중지.ColumnHeader.Cells.Get(0, 1).Value = "사용자ID"
        Me.SprUserlistbuseo_중지.ColumnHeader.Cells.Get(0, 2).Value = "사용자이름"
        Me.SprUserlistbuseo_중지.ColumnHeader.Cells.Get(0, 3).Value = "세부부서"
        Me.SprUserlistbuseo_중지.ColumnHeader.Cells.Get(0, 4).Value = "소속"
        Me.SprUserlistbuseo_중지.ColumnHeader.Cells.Get(0, 5).Value = "등록일자"
        Me.SprUserlistbuseo_중지.ColumnHeader.Cells.Get(0, 6).Value = "중지일자"
        Me.SprUserlistbuseo_중지.ColumnHeader.Cells.Get(0, 7).Value = "최초등록일시"
        Me.SprUserlistbuseo_중지.ColumnHeader.Cells.Get(0, 8).Value = "등록담당자"
        Me.SprUserlistbuseo_중지.ColumnHeader.Cells.Get(0, 9).Value = "최종수정일시"
        Me.SprUserlistbuseo_중지.ColumnHeader.Cells.Get(0, 10).Value = "수정담당자"
        Me.SprUserlistbuseo_중지.ColumnHeader.Cells.Get(0, 11).Value = "부서코드"
        Me.SprUserlistbuseo_중지.ColumnHeader.Cells.Get(0, 12).Value = "비밀번호변경일자"
        Me.SprUserlistbuseo_중지.ColumnHeader.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.SprUserlistbuseo_중지.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprUserlistbuseo_중지.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.SprUserlistbuseo_중지.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.SprUserlistbuseo_중지.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SprUserlistbuseo_중지.ColumnHeader.DefaultStyle.Locked = False
        Me.SprUserlistbuseo_중지.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.SprUserlistbuseo_중지.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SprUserlistbuseo_중지.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprUserlistbuseo_중지.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprUserlistbuseo_중지.ColumnHeader.Rows.Get(0).Height = 23.0!
        Me.SprUserlistbuseo_중지.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.SprUserlistbuseo_중지.Columns.Get(0).Label = "부서"
        Me.SprUserlistbuseo_중지.Columns.Get(0).Tag = "부서"
        Me.SprUserlistbuseo_중지.Columns.Get(0).Width = 110.0!
        CellType11.Static = True
        Me.SprUserlistbuseo_중지.Columns.Get(1).CellType = CellType11
        Me.SprUserlistbuseo_중지.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.SprUserlistbuseo_중지.Columns.Get(1).Label = "사용자ID"
        Me.SprUserlistbuseo_중지.Columns.Get(1).Locked = True
        Me.SprUserlistbuseo_중지.Columns.Get(1).Tag = "사용자ID"
        Me.SprUserlistbuseo_중지.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SprUserlistbuseo_중지.Columns.Get(1).Width = 80.0!
        CellType12.Static = True
        Me.SprUserlistbuseo_중지.Columns.Get(2).CellType = CellType12
        Me.SprUserlistbuseo_중지.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.SprUserlistbuseo_중지.Columns.Get(2).Label = "사용자이름"
        Me.SprUserlistbuseo_중지.Columns.Get(2).Locked = True
        Me.SprUserlistbuseo_중지.Columns.Get(2).Tag = "사용자이름"
        Me.SprUserlistbuseo_중지.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SprUserlistbuseo_중지.Columns.Get(2).Width = 90.0!
        CellType13.Static = True
        Me.SprUserlistbuseo_중지.Columns.Get(3).CellType = CellType13
        Me.SprUserlistbuseo_중지.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.SprUserlistbuseo_중지.Columns.Get(3).Label = "세부부서"
        Me.SprUserlistbuseo_중지.Columns.Get(3).Locked = True
        Me.SprUserlistbuseo_중지.Columns.Get(3).Tag = "세부부서"
        Me.SprUserlistbuseo_중지.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        CellType14.Static = True
        Me.SprUserlistbuseo_중지.Columns.Get(4).CellType = CellType14
        Me.SprUserlistbuseo_중지.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.SprUserlistbuseo_중지.Columns.Get(4).Label = "소속"
        Me.SprUserlistbuseo_중지.Columns.Get(4).Locked = True
        Me.SprUserlistbuseo_중지.Columns.Get(4).Tag = "소속"
        Me.SprUserlistbuseo_중지.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SprUserlistbuseo_중지.Columns.Get(4).Width = 98.0!
        Me.SprUserlistbuseo_중지.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.SprUserlistbuseo_중지.Columns.Get(5).Label = "등록일자"
        Me.SprUserlistbuseo_중지.Columns.Get(5).Locked = True
        Me.SprUserlistbuseo_중지.Columns.Get(5).Tag = "등록일자"
        Me.SprUserlistbuseo_중지.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SprUserlistbuseo_중지.Columns.Get(5).Width = 80.0!
        Me.SprUserlistbuseo_중지.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.SprUserlistbuseo_중지.Columns.Get(6).Label = "중지일자"
        Me.SprUserlistbuseo_중지.Columns.Get(6).Locked = True
        Me.SprUserlistbuseo_중지.Columns.Get(6).Tag = "중지일자"
        Me.SprUserlistbuseo_중지.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SprUserlistbuseo_중지.Columns.Get(6).Width = 80.0!
        Me.SprUserlistbuseo_중지.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.SprUserlistbuseo_중지.Columns.Get(7).Label = "최초등록일시"
        Me.SprUserlistbuseo_중지.Columns.Get(7).Tag = "최초등록일시"
        Me.SprUserlistbuseo_중지.Columns.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SprUserlistbuseo_중지.Columns.Get(7).Width = 125.0!
        Me.SprUserlistbuseo_중지.Columns.Get(8).Label = "등록담당자"
        Me.SprUserlistbuseo_중지.Columns.Get(8).Tag = "등록담당자"
        Me.SprUserlistbuseo_중지.Columns.Get(8).Width = 80.0!
        Me.SprUserlistbuseo_중지.Columns.Get(9).Label = "최종수정일시"
        Me.SprUserlistbuseo_중지.Columns.Get(9).Tag = "최종수정일시"
        Me.SprUserlistbuseo_중지.Columns.Get(9).Width = 125.0!
        Me.SprUserlistbuseo_중지.Columns.Get(10).Label = "수정담당자"
        Me.SprUserlistbuseo_중지.Columns.Get(10).Tag = "수정담당자"
        Me.SprUserlistbuseo_중지.Columns.Get(10).Width = 80.0!
        Me.SprUserlistbuseo_중지.Columns.Get(11).Label = "부서코드"
        Me.SprUserlistbuseo_중지.Columns.Get(11).Tag = "부서코드"
        Me.SprUserlistbuseo_중지.Columns.Get(12).Label = "비밀번호변경일자"
        Me.SprUserlistbuseo_중지.Columns.Get(12).Locked = True
        Me.SprUserlistbuseo_중지.Columns.Get(12).SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.Descending
        Me.SprUserlistbuseo_중지.Columns.Get(12).Tag = "비밀번호변경일자"
        Me.SprUserlistbuseo_중지.Columns.Get(12).Width = 125.0!
        Me.SprUserlistbuseo_중지.DataAutoSizeColumns = False
        Me.SprUserlistbuseo_중지.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.SprUserlistbuseo_중지.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.SprUserlistbuseo_중지.DefaultStyle.Locked = False
        Me.SprUserlistbuseo_중지.DefaultStyle.Parent = "DataAreaDefault"
        Me.SprUserlistbuseo_중지.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.SprUserlistbuseo_중지.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.SprUserlistbuseo_중지.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SprUserlistbuseo_중지.FilterBar.DefaultStyle.Locked = False
        Me.SprUserlistbuseo_중지.FilterBar.DefaultStyle.Parent = "FilterBarDefault"
        Me.SprUserlistbuseo_중지.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SprUserlistbuseo_중지.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprUserlistbuseo_중지.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.SprUserlistbuseo_중지.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.SprUserlistbuseo_중지.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SprUserlistbuseo_중지.FilterBarHeaderStyle.Locked = False
        Me.SprUserlistbuseo_중지.FilterBarHeaderStyle.Parent = "RowHeaderDefault"
        Me.SprUserlistbuseo_중지.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SprUserlistbuseo_중지.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprUserlistbuseo_중지.RowHeader.Columns.Default.Resizable = False
        Me.SprUserlistbuseo_중지.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprUserlistbuseo_중지.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.SprUserlistbuseo_중지.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.SprUserlistbuseo_중지.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SprUserlistbuseo_중지.RowHeader.DefaultStyle.Locked = False
        Me.SprUserlistbuseo_중지.RowHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.SprUserlistbuseo_중지.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SprUserlistbuseo_중지.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprUserlistbuseo_중지.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprUserlistbuseo_중지.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.SprUserlistbuseo_중지.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.SprUserlistbuseo_중지.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SprUserlistbuseo_중지.SheetCornerStyle.Locked = False
        Me.SprUserlistbuseo_중지.SheetCornerStyle.Parent = "HeaderDefault"
        Me.SprUserlistbuseo_중지.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SprUserlistbuseo_중지.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprUserlistbuseo_중지.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'FpSpread2
        '
        Me.FpSpread2.AccessibleDescription = "sprUserList2, 현재사용중, Row 0, Column 0, "
        Me.FpSpread2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FpSpread2.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.FpSpread2.HorizontalScrollBar.Name = ""
        FlatScrollBarRenderer2.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(121, Byte), Integer), CType(CType(121, Byte), Integer), CType(CType(121, Byte), Integer))
        FlatScrollBarRenderer2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        FlatScrollBarRenderer2.TrackBarBackColor = System.Drawing.Color.FromArgb(CType(CType(219, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.FpSpread2.HorizontalScrollBar.Renderer = FlatScrollBarRenderer2
        Me.FpSpread2.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.FpSpread2.Location = New System.Drawing.Point(1, 1)
        Me.FpSpread2.Name = "FpSpread2"
        NamedStyle1.BackColor = System.Drawing.Color.Empty
        NamedStyle1.Font = New System.Drawing.Font("돋움", 9.0!)
        NamedStyle1.ForeColor = System.Drawing.Color.Empty
        NamedStyle1.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        NamedStyle1.Parent = "DataAreaDefault"
        NamedStyle1.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        NamedStyle2.BackColor = System.Drawing.Color.Empty
        CellType1.MaxLength = 32000
        NamedStyle2.CellType = CellType1
        NamedStyle2.Font = New System.Drawing.Font("돋움", 9.0!)
        NamedStyle2.ForeColor = System.Drawing.Color.Empty
        NamedStyle2.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        NamedStyle2.Parent = "DataAreaDefault"
        NamedStyle2.Renderer = CellType1
        NamedStyle2.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        NamedStyle3.BackColor = System.Drawing.Color.Empty
        CellType17.Static = True
        NamedStyle3.CellType = CellType17
        NamedStyle3.ForeColor = System.Drawing.Color.Empty
        NamedStyle3.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        NamedStyle3.Renderer = CellType17
        NamedStyle3.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NamedStyle4.BackColor = System.Drawing.Color.Empty
        NamedStyle4.ForeColor = System.Drawing.Color.Empty
        NamedStyle4.Parent = "DataAreaDefault"
        Me.FpSpread2.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.SheetView5, Me.SheetView6})
        Me.FpSpread2.Size = New System.Drawing.Size(255, 355)
        Me.FpSpread2.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2016Colorful
        Me.FpSpread2.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {NamedStyle1, NamedStyle2, NamedStyle3, NamedStyle4})
        Me.FpSpread2.TabIndex = 4
        Me.FpSpread2.TabStrip.ButtonPolicy = FarPoint.Win.Spread.TabStripButtonPolicy.Always
        Me.FpSpread2.TabStrip.DefaultSheetTab.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.FpSpread2.TabStripInsertTab = False
        Me.FpSpread2.TabStripPolicy = FarPoint.Win.Spread.TabStripPolicy.Always
        Me.FpSpread2.TabStripRatio = 0.6R
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.FpSpread2.TextTipAppearance = TipAppearance1
        Me.FpSpread2.VerticalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.FpSpread2.VerticalScrollBar.Name = ""
        FlatScrollBarRenderer1.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(121, Byte), Integer), CType(CType(121, Byte), Integer), CType(CType(121, Byte), Integer))
        FlatScrollBarRenderer1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        FlatScrollBarRenderer1.TrackBarBackColor = System.Drawing.Color.FromArgb(CType(CType(219, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.FpSpread2.VerticalScrollBar.Renderer = FlatScrollBarRenderer1
        Me.FpSpread2.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.FpSpread2.SetActiveViewport(1, -1, -1)
        '
        'SheetView5
        '
        Me.SheetView5.Reset()
        Me.SheetView5.SheetName = "현재사용중"
        Me.SheetView5.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        '스프레드 데이터 모델은 여기에 바인드됩니다.
        Me.SheetView5.ColumnCount = 16
        Me.SheetView5.RowCount = 0
        Me.SheetView5.ActiveColumnIndex = -1
        Me.SheetView5.ActiveRowIndex = -1
        Me.SheetView5.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Default
        Me.SheetView5.ColumnFooter.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.SheetView5.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SheetView5.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.SheetView5.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.SheetView5.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SheetView5.ColumnFooter.DefaultStyle.Locked = False
        Me.SheetView5.ColumnFooter.DefaultStyle.Parent = "ColumnFooterFlatOffice2016Colorful"
        Me.SheetView5.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SheetView5.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SheetView5.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SheetView5.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.SheetView5.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.SheetView5.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SheetView5.ColumnFooterSheetCornerStyle.Locked = False
        Me.SheetView5.ColumnFooterSheetCornerStyle.Parent = "CornerFooterFlatOffice2016Colorful"
        Me.SheetView5.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SheetView5.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SheetView5.ColumnHeader.Cells.Get(0, 0).Value = " "
        Me.SheetView5.ColumnHeader.Cells.Get(0, 1).Value = "부서"
        Me.SheetView5.ColumnHeader.Cells.Get(0, 2).Value = "사용자ID"
        Me.SheetView5.ColumnHeader.Cells.Get(0, 3).Value = "사용자이름"
        Me.SheetView5.ColumnHeader.Cells.Get(0, 4).Value = "세부부서"
        Me.SheetView5.ColumnHeader.Cells.Get(0, 5).Value = "표시"
        Me.SheetView5.ColumnHeader.Cells.Get(0, 6).Value = " "
        Me.SheetView5.ColumnHeader.Cells.Get(0, 7).Value = "소속"
        Me.SheetView5.ColumnHeader.Cells.Get(0, 8).Value = "등록일자"
        Me.SheetView5.ColumnHeader.Cells.Get(0, 9).Value = "중지일자"
        Me.SheetView5.ColumnHeader.Cells.Get(0, 10).Value = "최초등록일시"
        Me.SheetView5.ColumnHeader.Cells.Get(0, 11).Value = "등록담당자"
        Me.SheetView5.ColumnHeader.Cells.Get(0, 12).Value = "최종수정일시"
        Me.SheetView5.ColumnHeader.Cells.Get(0, 13).Value = "수정담당자"
        Me.SheetView5.ColumnHeader.Cells.Get(0, 14).Value = "부서코드"
        Me.SheetView5.ColumnHeader.Cells.Get(0, 15).Value = "비밀번호변경일자"
        Me.SheetView5.ColumnHeader.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.SheetView5.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SheetView5.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.SheetView5.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.SheetView5.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SheetView5.ColumnHeader.DefaultStyle.Locked = False
        Me.SheetView5.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderFlatOffice2016Colorful"
        Me.SheetView5.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SheetView5.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SheetView5.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SheetView5.ColumnHeader.Rows.Get(0).Height = 23.0!
        Me.SheetView5.ColumnHeader.Visible = False
        Me.SheetView5.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.SheetView5.Columns.Get(0).Label = " "
        Me.SheetView5.Columns.Get(0).Locked = True
        Me.SheetView5.Columns.Get(0).Width = 20.0!
        Me.SheetView5.Columns.Get(1).Label = "부서"
        Me.SheetView5.Columns.Get(1).Tag = "부서"
        Me.SheetView5.Columns.Get(1).Width = 120.0!
        CellType15.Static = True
        Me.SheetView5.Columns.Get(2).CellType = CellType15
        Me.SheetView5.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.SheetView5.Columns.Get(2).Label = "사용자ID"
        Me.SheetView5.Columns.Get(2).Locked = True
        Me.SheetView5.Columns.Get(2).Tag = "사용자ID"
        Me.SheetView5.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SheetView5.Columns.Get(2).Width = 90.0!
        CellType16.Static = True
        Me.SheetView5.Columns.Get(3).CellType = CellType16
        Me.SheetView5.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.SheetView5.Columns.Get(3).Label = "사용자이름"
        Me.SheetView5.Columns.Get(3).Locked = True
        Me.SheetView5.Columns.Get(3).Tag = "사용자이름"
        Me.SheetView5.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SheetView5.Columns.Get(3).Width = 120.0!
        Me.SheetView5.Columns.Get(4).CellType = CellType25
        Me.SheetView5.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.SheetView5.Columns.Get(4).Label = "세부부서"
        Me.SheetView5.Columns.Get(4).Locked = True
        Me.SheetView5.Columns.Get(4).Tag = "세부부서"
        Me.SheetView5.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SheetView5.Columns.Get(4).Width = 120.0!
        Me.SheetView5.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.SheetView5.Columns.Get(5).Label = "표시"
        Me.SheetView5.Columns.Get(5).Tag = "표시"
        Me.SheetView5.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SheetView5.Columns.Get(5).Width = 30.0!
        CellType18.Static = True
        Me.SheetView5.Columns.Get(6).CellType = CellType18
        Me.SheetView5.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.SheetView5.Columns.Get(6).Label = " "
        Me.SheetView5.Columns.Get(6).Locked = True
        Me.SheetView5.Columns.Get(6).Tag = " "
        Me.SheetView5.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SheetView5.Columns.Get(6).Width = 20.0!
        CellType19.Static = True
        Me.SheetView5.Columns.Get(7).CellType = CellType19
        Me.SheetView5.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.SheetView5.Columns.Get(7).Label = "소속"
        Me.SheetView5.Columns.Get(7).Locked = True
        Me.SheetView5.Columns.Get(7).Tag = "소속"
        Me.SheetView5.Columns.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SheetView5.Columns.Get(7).Visible = False
        Me.SheetView5.Columns.Get(7).Width = 100.0!
        Me.SheetView5.Columns.Get(8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.SheetView5.Columns.Get(8).Label = "등록일자"
        Me.SheetView5.Columns.Get(8).Locked = True
        Me.SheetView5.Columns.Get(8).Tag = "등록일자"
        Me.SheetView5.Columns.Get(8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SheetView5.Columns.Get(8).Visible = False
        Me.SheetView5.Columns.Get(8).Width = 80.0!
        Me.SheetView5.Columns.Get(9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.SheetView5.Columns.Get(9).Label = "중지일자"
        Me.SheetView5.Columns.Get(9).Locked = True
        Me.SheetView5.Columns.Get(9).Tag = "중지일자"
        Me.SheetView5.Columns.Get(9).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SheetView5.Columns.Get(9).Visible = False
        Me.SheetView5.Columns.Get(9).Width = 80.0!
        Me.SheetView5.Columns.Get(10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.SheetView5.Columns.Get(10).Label = "최초등록일시"
        Me.SheetView5.Columns.Get(10).Tag = "최초등록일시"
        Me.SheetView5.Columns.Get(10).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SheetView5.Columns.Get(10).Visible = False
        Me.SheetView5.Columns.Get(10).Width = 125.0!
        Me.SheetView5.Columns.Get(11).Label = "등록담당자"
        Me.SheetView5.Columns.Get(11).Tag = "등록담당자"
        Me.SheetView5.Columns.Get(11).Visible = False
        Me.SheetView5.Columns.Get(11).Width = 80.0!
        Me.SheetView5.Columns.Get(12).Label = "최종수정일시"
        Me.SheetView5.Columns.Get(12).Tag = "최종수정일시"
        Me.SheetView5.Columns.Get(12).Visible = False
        Me.SheetView5.Columns.Get(12).Width = 125.0!
        Me.SheetView5.Columns.Get(13).Label = "수정담당자"
        Me.SheetView5.Columns.Get(13).Tag = "수정담당자"
        Me.SheetView5.Columns.Get(13).Visible = False
        Me.SheetView5.Columns.Get(13).Width = 80.0!
        Me.SheetView5.Columns.Get(14).Label = "부서코드"
        Me.SheetView5.Columns.Get(14).Tag = "부서코드"
        Me.SheetView5.Columns.Get(14).Visible = False
        Me.SheetView5.Columns.Get(15).Label = "비밀번호변경일자"
        Me.SheetView5.Columns.Get(15).Locked = True
        Me.SheetView5.Columns.Get(15).SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.Descending
        Me.SheetView5.Columns.Get(15).Tag = "비밀번호변경일자"
        Me.SheetView5.Columns.Get(15).Visible = False
        Me.SheetView5.Columns.Get(15).Width = 125.0!
        Me.SheetView5.DataAutoSizeColumns = False
        Me.SheetView5.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.SheetView5.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.SheetView5.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SheetView5.DefaultStyle.Locked = False
        Me.SheetView5.DefaultStyle.Parent = "DataAreaDefault"
        Me.SheetView5.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SheetView5.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.SheetView5.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.SheetView5.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SheetView5.FilterBar.DefaultStyle.Locked = False
        Me.SheetView5.FilterBar.DefaultStyle.Parent = "FilterBarFlatOffice2016Colorful"
        Me.SheetView5.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SheetView5.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SheetView5.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.SheetView5.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.SheetView5.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SheetView5.FilterBarHeaderStyle.Locked = False
        Me.SheetView5.FilterBarHeaderStyle.Parent = "FilterBarHeaderFlatOffice2016Colorful"
        Me.SheetView5.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SheetView5.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SheetView5.HorizontalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.None)
        Me.SheetView5.RowHeader.Columns.Default.Resizable = False
        Me.SheetView5.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SheetView5.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.SheetView5.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.SheetView5.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SheetView5.RowHeader.DefaultStyle.Locked = False
        Me.SheetView5.RowHeader.DefaultStyle.Parent = "RowHeaderFlatOffice2016Colorful"
        Me.SheetView5.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SheetView5.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SheetView5.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SheetView5.RowHeader.Visible = False
        Me.SheetView5.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        Me.SheetView5.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.SheetView5.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.SheetView5.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SheetView5.SheetCornerStyle.Locked = False
        Me.SheetView5.SheetCornerStyle.Parent = "CornerHeaderFlatOffice2016Colorful"
        Me.SheetView5.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SheetView5.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SheetView5.VerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.None)
        Me.SheetView5.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'SheetView6
        '
        Me.SheetView6.Reset()
        Me.SheetView6.SheetName = "중지"
        Me.SheetView6.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        '스프레드 데이터 모델은 여기에 바인드됩니다.
        Me.SheetView6.ColumnCount = 13
        Me.SheetView6.RowCount = 0
        Me.SheetView6.ActiveColumnIndex = -1
        Me.SheetView6.ActiveRowIndex = -1
        Me.SheetView6.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Classic
        Me.SheetView6.ColumnFooter.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.SheetView6.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SheetView6.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.SheetView6.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.SheetView6.ColumnFooter.DefaultStyle.Locked = False
        Me.SheetView6.ColumnFooter.DefaultStyle.Parent = "HeaderDefault"
        Me.SheetView6.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SheetView6.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SheetView6.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.SheetView6.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.SheetView6.ColumnFooterSheetCornerStyle.Locked = False
        Me.SheetView6.ColumnFooterSheetCornerStyle.Parent = "HeaderDefault"
        Me.SheetView6.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SheetView6.ColumnHeader.Cells.Get(0, 0).Value = "부서"
        Me.SheetView6.ColumnHeader.Cells.Get(0, 1).Value = "사용자ID"
        Me.SheetView6.ColumnHeader.Cells.Get(0, 2).Value = "사용자이름"
        Me.SheetView6.ColumnHeader.Cells.Get(0, 3).Value = "세부부서"
        Me.SheetView6.ColumnHeader.Cells.Get(0, 4).Value = "소속"
        Me.SheetView6.ColumnHeader.Cells.Get(0, 5).Value = "등록일자"
        Me.SheetView6.ColumnHeader.Cells.Get(0, 6).Value = "중지일자"
        Me.SheetView6.ColumnHeader.Cells.Get(0, 7).Value = "최초등록일시"
        Me.SheetView6.ColumnHeader.Cells.Get(0, 8).Value = "등록담당자"
        Me.SheetView6.ColumnHeader.Cells.Get(0, 9).Value = "최종수정일시"
        Me.SheetView6.ColumnHeader.Cells.Get(0, 10).Value = "수정담당자"
        Me.SheetView6.ColumnHeader.Cells.Get(0, 11).Value = "부서코드"
        Me.SheetView6.ColumnHeader.Cells.Get(0, 12).Value = "비밀번호변경일자"
        Me.SheetView6.ColumnHeader.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.SheetView6.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SheetView6.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.SheetView6.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.SheetView6.ColumnHeader.DefaultStyle.Locked = False
        Me.SheetView6.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.SheetView6.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SheetView6.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SheetView6.ColumnHeader.Rows.Get(0).Height = 23.0!
        Me.SheetView6.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.SheetView6.Columns.Get(0).Label = "부서"
        Me.SheetView6.Columns.Get(0).Tag = "부서"
        Me.SheetView6.Columns.Get(0).Width = 110.0!
        CellType20.Static = True
        Me.SheetView6.Columns.Get(1).CellType = CellType20
        Me.SheetView6.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.SheetView6.Columns.Get(1).Label = "사용자ID"
        Me.SheetView6.Columns.Get(1).Locked = True
        Me.SheetView6.Columns.Get(1).Tag = "사용자ID"
        Me.SheetView6.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SheetView6.Columns.Get(1).Width = 80.0!
        CellType21.Static = True
        Me.SheetView6.Columns.Get(2).CellType = CellType21
        Me.SheetView6.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.SheetView6.Columns.Get(2).Label = "사용자이름"
        Me.SheetView6.Columns.Get(2).Locked = True
        Me.SheetView6.Columns.Get(2).Tag = "사용자이름"
        Me.SheetView6.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SheetView6.Columns.Get(2).Width = 90.0!
        CellType22.Static = True
        Me.SheetView6.Columns.Get(3).CellType = CellType22
        Me.SheetView6.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.SheetView6.Columns.Get(3).Label = "세부부서"
        Me.SheetView6.Columns.Get(3).Locked = True
        Me.SheetView6.Columns.Get(3).Tag = "세부부서"
        Me.SheetView6.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        CellType26.Static = True
        Me.SheetView6.Columns.Get(4).CellType = CellType26
        Me.SheetView6.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.SheetView6.Columns.Get(4).Label = "소속"
        Me.SheetView6.Columns.Get(4).Locked = True
        Me.SheetView6.Columns.Get(4).Tag = "소속"
        Me.SheetView6.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SheetView6.Columns.Get(4).Width = 98.0!
        Me.SheetView6.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.SheetView6.Columns.Get(5).Label = "등록일자"
        Me.SheetView6.Columns.Get(5).Locked = True
        Me.SheetView6.Columns.Get(5).Tag = "등록일자"
        Me.SheetView6.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SheetView6.Columns.Get(5).Width = 80.0!
        Me.SheetView6.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.SheetView6.Columns.Get(6).Label = "중지일자"
        Me.SheetView6.Columns.Get(6).Locked = True
        Me.SheetView6.Columns.Get(6).Tag = "중지일자"
        Me.SheetView6.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SheetView6.Columns.Get(6).Width = 80.0!
        Me.SheetView6.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.SheetView6.Columns.Get(7).Label = "최초등록일시"
        Me.SheetView6.Columns.Get(7).Tag = "최초등록일시"
        Me.SheetView6.Columns.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SheetView6.Columns.Get(7).Width = 125.0!
        Me.SheetView6.Columns.Get(8).Label = "등록담당자"
        Me.SheetView6.Columns.Get(8).Tag = "등록담당자"
        Me.SheetView6.Columns.Get(8).Width = 80.0!
        Me.SheetView6.Columns.Get(9).Label = "최종수정일시"
        Me.SheetView6.Columns.Get(9).Tag = "최종수정일시"
        Me.SheetView6.Columns.Get(9).Width = 125.0!
        Me.SheetView6.Columns.Get(10).Label = "수정담당자"
        Me.SheetView6.Columns.Get(10).Tag = "수정담당자"
        Me.SheetView6.Columns.Get(10).Width = 80.0!
        Me.SheetView6.Columns.Get(11).Label = "부서코드"
        Me.SheetView6.Columns.Get(11).Tag = "부서코드"
        Me.SheetView6.Columns.Get(12).Label = "비밀번호변경일자"
        Me.SheetView6.Columns.Get(12).Locked = True
        Me.SheetView6.Columns.Get(12).SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.Descending
        Me.SheetView6.Columns.Get(12).Tag = "비밀번호변경일자"
        Me.SheetView6.Columns.Get(12).Width = 125.0!
        Me.SheetView6.DataAutoSizeColumns = False
        Me.SheetView6.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.SheetView6.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.SheetView6.DefaultStyle.Locked = False
        Me.SheetView6.DefaultStyle.Parent = "DataAreaDefault"
        Me.SheetView6.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.SheetView6.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.SheetView6.FilterBar.DefaultStyle.Locked = False
        Me.SheetView6.FilterBar.DefaultStyle.Parent = "FilterBarDefault"
        Me.SheetView6.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SheetView6.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.SheetView6.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.SheetView6.FilterBarHeaderStyle.Locked = False
        Me.SheetView6.FilterBarHeaderStyle.Parent = "RowHeaderDefault"
        Me.SheetView6.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SheetView6.RowHeader.Columns.Default.Resizable = False
        Me.SheetView6.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SheetView6.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.SheetView6.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.SheetView6.RowHeader.DefaultStyle.Locked = False
        Me.SheetView6.RowHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.SheetView6.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SheetView6.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SheetView6.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.SheetView6.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.SheetView6.SheetCornerStyle.Locked = False
        Me.SheetView6.SheetCornerStyle.Parent = "HeaderDefault"
        Me.SheetView6.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SheetView6.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SheetView6.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'TabItem4
        '
        Me.TabItem4.AttachedControl = Me.TabControlPanel4
        Me.TabItem4.BackColor = System.Drawing.Color.White
        Me.TabItem4.BackColor2 = System.Drawing.Color.White
        Me.TabItem4.BorderColor = System.Drawing.Color.White
        Me.TabItem4.Name = "TabItem4"
        Me.TabItem4.Text = "부서별"
        '
        'PanelEx3
        '
        Me.PanelEx3.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx3.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx3.Controls.Add(Me.LblText)
        Me.PanelEx3.Controls.Add(Me.SprInvitelist)
        Me.PanelEx3.Controls.Add(Me.PanelEx6)
        Me.PanelEx3.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx3.Dock = System.Windows.Forms.DockStyle.Right
        Me.PanelEx3.Location = New System.Drawing.Point(257, 0)
        Me.PanelEx3.Name = "PanelEx3"
        Me.PanelEx3.Size = New System.Drawing.Size(262, 389)
        Me.PanelEx3.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx3.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx3.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx3.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx3.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx3.Style.GradientAngle = 90
        Me.PanelEx3.TabIndex = 4
        '
        'LblText
        '
        Me.LblText.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LblText.Location = New System.Drawing.Point(53, 176)
        Me.LblText.Name = "LblText"
        Me.LblText.Size = New System.Drawing.Size(206, 23)
        Me.LblText.TabIndex = 12
        Me.LblText.Text = "초대할 상대를 선택하세요."
        Me.LblText.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'SprInvitelist
        '
        Me.SprInvitelist.AccessibleDescription = ""
        Me.SprInvitelist.ContextMenuStrip = Me.CmsList
        Me.SprInvitelist.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SprInvitelist.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.SprInvitelist.Location = New System.Drawing.Point(47, 0)
        Me.SprInvitelist.Name = "SprInvitelist"
        Me.SprInvitelist.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.SprInvitelist_Sheet1})
        Me.SprInvitelist.Size = New System.Drawing.Size(215, 389)
        Me.SprInvitelist.TabIndex = 0
        Me.SprInvitelist.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'CmsList
        '
        Me.CmsList.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.초대목록전체삭제})
        Me.CmsList.Name = "CmsList"
        Me.CmsList.Size = New System.Drawing.Size(127, 26)
        '
        '초대목록전체삭제
        '
        Me.초대목록전체삭제.Name = "초대목록전체삭제"
        Me.초대목록전체삭제.Size = New System.Drawing.Size(126, 22)
        Me.초대목록전체삭제.Text = "전체 삭제"
        '
        'SprInvitelist_Sheet1
        '
        Me.SprInvitelist_Sheet1.Reset()
        Me.SprInvitelist_Sheet1.SheetName = "Sheet1"
        Me.SprInvitelist_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        '스프레드 데이터 모델은 여기에 바인드됩니다.
        Me.SprInvitelist_Sheet1.ColumnCount = 3
        Me.SprInvitelist_Sheet1.RowCount = 0
        Me.SprInvitelist_Sheet1.ActiveColumnIndex = -1
        Me.SprInvitelist_Sheet1.ActiveRowIndex = -1
        Me.SprInvitelist_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.SprInvitelist_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.SprInvitelist_Sheet1.ColumnFooter.DefaultStyle.Locked = False
        Me.SprInvitelist_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.SprInvitelist_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.SprInvitelist_Sheet1.ColumnFooterSheetCornerStyle.Locked = False
        Me.SprInvitelist_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "사용자ID"
        Me.SprInvitelist_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "사용자이름"
        Me.SprInvitelist_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "취소"
        Me.SprInvitelist_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.SprInvitelist_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.SprInvitelist_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.SprInvitelist_Sheet1.ColumnHeader.Visible = False
        Me.SprInvitelist_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.SprInvitelist_Sheet1.Columns.Get(0).Label = "사용자ID"
        Me.SprInvitelist_Sheet1.Columns.Get(0).Tag = "사용자ID"
        Me.SprInvitelist_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SprInvitelist_Sheet1.Columns.Get(0).Visible = False
        Me.SprInvitelist_Sheet1.Columns.Get(0).Width = 80.0!
        Me.SprInvitelist_Sheet1.Columns.Get(1).Label = "사용자이름"
        Me.SprInvitelist_Sheet1.Columns.Get(1).Locked = True
        Me.SprInvitelist_Sheet1.Columns.Get(1).Tag = "사용자이름"
        Me.SprInvitelist_Sheet1.Columns.Get(1).Width = 150.0!
        CellType23.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        CellType23.Text = "취소"
        Me.SprInvitelist_Sheet1.Columns.Get(2).CellType = CellType23
        Me.SprInvitelist_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.SprInvitelist_Sheet1.Columns.Get(2).Label = "취소"
        Me.SprInvitelist_Sheet1.Columns.Get(2).Tag = "취소"
        Me.SprInvitelist_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SprInvitelist_Sheet1.Columns.Get(2).Width = 40.0!
        Me.SprInvitelist_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.SprInvitelist_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.SprInvitelist_Sheet1.DefaultStyle.Locked = False
        Me.SprInvitelist_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.SprInvitelist_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.SprInvitelist_Sheet1.FilterBar.DefaultStyle.Locked = False
        Me.SprInvitelist_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.SprInvitelist_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.SprInvitelist_Sheet1.FilterBarHeaderStyle.Locked = False
        Me.SprInvitelist_Sheet1.HorizontalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.None)
        Me.SprInvitelist_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.SprInvitelist_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.SprInvitelist_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.SprInvitelist_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.SprInvitelist_Sheet1.RowHeader.Visible = False
        Me.SprInvitelist_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.SprInvitelist_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.SprInvitelist_Sheet1.SheetCornerStyle.Locked = False
        Me.SprInvitelist_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SprInvitelist_Sheet1.VerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.None)
        Me.SprInvitelist_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'PanelEx6
        '
        Me.PanelEx6.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx6.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx6.Controls.Add(Me.BtnAdd)
        Me.PanelEx6.Controls.Add(Me.FpSpread3)
        Me.PanelEx6.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx6.Dock = System.Windows.Forms.DockStyle.Left
        Me.PanelEx6.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx6.Name = "PanelEx6"
        Me.PanelEx6.Size = New System.Drawing.Size(47, 389)
        Me.PanelEx6.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx6.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx6.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx6.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx6.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx6.Style.GradientAngle = 90
        Me.PanelEx6.TabIndex = 8
        '
        'BtnAdd
        '
        Me.BtnAdd.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnAdd.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.BtnAdd.Location = New System.Drawing.Point(3, 148)
        Me.BtnAdd.Name = "BtnAdd"
        Me.BtnAdd.Size = New System.Drawing.Size(41, 62)
        Me.BtnAdd.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.BtnAdd.Symbol = ChrW(&HF054)
        Me.BtnAdd.SymbolColor = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.BtnAdd.SymbolSize = 20.0!
        Me.BtnAdd.TabIndex = 1
        Me.BtnAdd.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Right
        '
        'FpSpread3
        '
        Me.FpSpread3.AccessibleDescription = ""
        Me.FpSpread3.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.FpSpread3.Location = New System.Drawing.Point(137, 71)
        Me.FpSpread3.Name = "FpSpread3"
        Me.FpSpread3.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.SheetView1})
        Me.FpSpread3.Size = New System.Drawing.Size(86, 191)
        Me.FpSpread3.TabIndex = 0
        Me.FpSpread3.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'SheetView1
        '
        Me.SheetView1.Reset()
        Me.SheetView1.SheetName = "Sheet1"
        Me.SheetView1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        '스프레드 데이터 모델은 여기에 바인드됩니다.
        Me.SheetView1.ColumnCount = 2
        Me.SheetView1.RowCount = 20
        Me.SheetView1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.SheetView1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.SheetView1.ColumnFooter.DefaultStyle.Locked = False
        Me.SheetView1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.SheetView1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.SheetView1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SheetView1.ColumnFooterSheetCornerStyle.Locked = False
        Me.SheetView1.ColumnFooterSheetCornerStyle.Parent = "CornerFooterDefaultEnhanced"
        Me.SheetView1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SheetView1.ColumnHeader.Cells.Get(0, 0).Value = "Chk"
        Me.SheetView1.ColumnHeader.Cells.Get(0, 1).Value = "사용자이름"
        Me.SheetView1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.SheetView1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.SheetView1.ColumnHeader.DefaultStyle.Locked = False
        Me.SheetView1.ColumnHeader.Visible = False
        Me.SheetView1.Columns.Get(0).CellType = CellType24
        Me.SheetView1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.SheetView1.Columns.Get(0).Label = "Chk"
        Me.SheetView1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SheetView1.Columns.Get(0).Width = 30.0!
        Me.SheetView1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.SheetView1.Columns.Get(1).Label = "사용자이름"
        Me.SheetView1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SheetView1.Columns.Get(1).Width = 150.0!
        Me.SheetView1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.SheetView1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.SheetView1.DefaultStyle.Locked = False
        Me.SheetView1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.SheetView1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.SheetView1.FilterBar.DefaultStyle.Locked = False
        Me.SheetView1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.SheetView1.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.SheetView1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SheetView1.FilterBarHeaderStyle.Locked = False
        Me.SheetView1.FilterBarHeaderStyle.Parent = "RowHeaderDefaultEnhanced"
        Me.SheetView1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SheetView1.RowHeader.Columns.Default.Resizable = False
        Me.SheetView1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.SheetView1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.SheetView1.RowHeader.DefaultStyle.Locked = False
        Me.SheetView1.RowHeader.Visible = False
        Me.SheetView1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.SheetView1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.SheetView1.SheetCornerStyle.Locked = False
        Me.SheetView1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SheetView1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'PanelEx2
        '
        Me.PanelEx2.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx2.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx2.Controls.Add(Me.BtnCancel)
        Me.PanelEx2.Controls.Add(Me.BtnOk)
        Me.PanelEx2.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelEx2.Location = New System.Drawing.Point(0, 389)
        Me.PanelEx2.Name = "PanelEx2"
        Me.PanelEx2.Size = New System.Drawing.Size(519, 54)
        Me.PanelEx2.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx2.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx2.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx2.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx2.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx2.Style.GradientAngle = 90
        Me.PanelEx2.TabIndex = 7
        '
        'BtnCancel
        '
        Me.BtnCancel.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnCancel.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.BtnCancel.Location = New System.Drawing.Point(280, 6)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(75, 36)
        Me.BtnCancel.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.BtnCancel.TabIndex = 1
        Me.BtnCancel.Text = "취 소"
        '
        'BtnOk
        '
        Me.BtnOk.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnOk.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.BtnOk.Enabled = False
        Me.BtnOk.Location = New System.Drawing.Point(199, 6)
        Me.BtnOk.Name = "BtnOk"
        Me.BtnOk.Size = New System.Drawing.Size(75, 36)
        Me.BtnOk.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.BtnOk.TabIndex = 0
        Me.BtnOk.Text = "확 인"
        '
        'frmChatInvitation
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(519, 443)
        Me.Controls.Add(Me.PanelEx1)
        Me.Controls.Add(Me.PanelEx2)
        Me.DoubleBuffered = True
        Me.EnableGlass = False
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(535, 482)
        Me.Name = "frmChatInvitation"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "대화상대 초대하기"
        Me.PanelEx1.ResumeLayout(False)
        CType(Me.TabControlList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControlList.ResumeLayout(False)
        Me.TabControlPanel3.ResumeLayout(False)
        Me.PanelEx4.ResumeLayout(False)
        CType(Me.SprUserlist, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CmsMenu.ResumeLayout(False)
        CType(Me.SprUserlist_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelEx5.ResumeLayout(False)
        Me.TabControlPanel4.ResumeLayout(False)
        CType(Me.SprUserlistbuseo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SprUserlistbuseo_현재사용중, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SprUserlistbuseo_중지, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FpSpread2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SheetView5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SheetView6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelEx3.ResumeLayout(False)
        CType(Me.SprInvitelist, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CmsList.ResumeLayout(False)
        CType(Me.SprInvitelist_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelEx6.ResumeLayout(False)
        CType(Me.FpSpread3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SheetView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelEx2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
