Partial Class frmMessenger
    Inherits DevComponents.DotNetBar.OfficeForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComputerChatAndMemoTabs()
        Dim TextCellType79 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType80 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType81 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType82 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim FlatScrollBarRenderer1 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
        Dim FlatScrollBarRenderer2 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
        Dim TextCellType85 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType86 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim GeneralCellType1 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
        Dim ImageCellType1 As FarPoint.Win.Spread.CellType.ImageCellType = New FarPoint.Win.Spread.CellType.ImageCellType()
        Dim ImageCellType2 As FarPoint.Win.Spread.CellType.ImageCellType = New FarPoint.Win.Spread.CellType.ImageCellType()
        DirectCast(Me.SheetView5.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.SheetView5.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.SheetView5.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.SheetView5.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SheetView5.RowHeader.DefaultStyle.Locked = False
        Me.SheetView5.RowHeader.DefaultStyle.Parent = "RowHeaderFlatOffice2016Colorful"
        Me.SheetView5.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SheetView5.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        DirectCast(Me.SheetView5.RowHeader.Rows.Default, FarPoint.Win.Spread.Row).VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.SheetView5.RowHeader.Visible = False
        Me.SheetView5.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        Me.SheetView5.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.SheetView5.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.SheetView5.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SheetView5.SheetCornerStyle.Locked = False
        Me.SheetView5.SheetCornerStyle.Parent = "CornerHeaderFlatOffice2016Colorful"
        Me.SheetView5.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SheetView5.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.SheetView5.VerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.None)
        Me.SheetView5.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.SheetView6.Reset()
        Me.SheetView6.SheetName = "중지"
        Me.SheetView6.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.SheetView6.ColumnCount = 13
        Me.SheetView6.RowCount = 0
        Me.SheetView6.ActiveColumnIndex = -1
        Me.SheetView6.ActiveRowIndex = -1
        Me.SheetView6.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Classic
        DirectCast(Me.SheetView6.ColumnFooter.Columns.Default, FarPoint.Win.Spread.Column).SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        DirectCast(Me.SheetView6.ColumnFooter.Columns.Default, FarPoint.Win.Spread.Column).VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.SheetView6.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.SheetView6.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.SheetView6.ColumnFooter.DefaultStyle.Locked = False
        Me.SheetView6.ColumnFooter.DefaultStyle.Parent = "HeaderDefault"
        Me.SheetView6.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        DirectCast(Me.SheetView6.ColumnFooter.Rows.Default, FarPoint.Win.Spread.Row).VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.SheetView6.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.SheetView6.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.SheetView6.ColumnFooterSheetCornerStyle.Locked = False
        Me.SheetView6.ColumnFooterSheetCornerStyle.Parent = "HeaderDefault"
        Me.SheetView6.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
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
        DirectCast(Me.SheetView6.ColumnHeader.Columns.Default, FarPoint.Win.Spread.Column).SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        DirectCast(Me.SheetView6.ColumnHeader.Columns.Default, FarPoint.Win.Spread.Column).VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.SheetView6.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.SheetView6.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.SheetView6.ColumnHeader.DefaultStyle.Locked = False
        Me.SheetView6.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.SheetView6.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        DirectCast(Me.SheetView6.ColumnHeader.Rows.Default, FarPoint.Win.Spread.Row).VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.SheetView6.ColumnHeader.Rows.Get(0).Height = 23.0!
        DirectCast(Me.SheetView6.Columns.Default, FarPoint.Win.Spread.Column).SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.SheetView6.Columns.Get(0).Label = "부서"
        Me.SheetView6.Columns.Get(0).Tag = "부서"
        Me.SheetView6.Columns.Get(0).Width = 110.0!
        TextCellType79.Static = True
        Me.SheetView6.Columns.Get(1).CellType = TextCellType79
        Me.SheetView6.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.SheetView6.Columns.Get(1).Label = "사용자ID"
        Me.SheetView6.Columns.Get(1).Locked = True
        Me.SheetView6.Columns.Get(1).Tag = "사용자ID"
        Me.SheetView6.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SheetView6.Columns.Get(1).Width = 80.0!
        TextCellType80.Static = True
        Me.SheetView6.Columns.Get(2).CellType = TextCellType80
        Me.SheetView6.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.SheetView6.Columns.Get(2).Label = "사용자이름"
        Me.SheetView6.Columns.Get(2).Locked = True
        Me.SheetView6.Columns.Get(2).Tag = "사용자이름"
        Me.SheetView6.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SheetView6.Columns.Get(2).Width = 90.0!
        TextCellType81.Static = True
        Me.SheetView6.Columns.Get(3).CellType = TextCellType81
        Me.SheetView6.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.SheetView6.Columns.Get(3).Label = "세부부서"
        Me.SheetView6.Columns.Get(3).Locked = True
        Me.SheetView6.Columns.Get(3).Tag = "세부부서"
        Me.SheetView6.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        TextCellType82.Static = True
        Me.SheetView6.Columns.Get(4).CellType = TextCellType82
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
        Me.SheetView6.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.SheetView6.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.SheetView6.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.SheetView6.FilterBarHeaderStyle.Locked = False
        Me.SheetView6.FilterBarHeaderStyle.Parent = "RowHeaderDefault"
        Me.SheetView6.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        DirectCast(Me.SheetView6.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = False
        DirectCast(Me.SheetView6.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.SheetView6.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.SheetView6.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.SheetView6.RowHeader.DefaultStyle.Locked = False
        Me.SheetView6.RowHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.SheetView6.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        DirectCast(Me.SheetView6.RowHeader.Rows.Default, FarPoint.Win.Spread.Row).VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.SheetView6.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.SheetView6.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.SheetView6.SheetCornerStyle.Locked = False
        Me.SheetView6.SheetCornerStyle.Parent = "HeaderDefault"
        Me.SheetView6.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SheetView6.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.SheetView6.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.TabItem4.AttachedControl = Me.TabControlPanel4
        Me.TabItem4.BackColor = System.Drawing.Color.White
        Me.TabItem4.BackColor2 = System.Drawing.Color.White
        Me.TabItem4.BorderColor = System.Drawing.Color.White
        Me.TabItem4.Name = "TabItem4"
        Me.TabItem4.Text = "부서별"
        Me.Panel5.BackColor = System.Drawing.Color.White
        Me.Panel5.Controls.Add(Me.Panel16)
        Me.Panel5.Controls.Add(Me.LblSearchimage)
        Me.Panel5.Controls.Add(Me.Label5)
        Me.Panel5.Controls.Add(Me.TxtComSearch)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(519, 76)
        Me.Panel5.TabIndex = 6
        '
        'Panel16
        '
        Me.Panel16.Controls.Add(Me.BtnExit)
        Me.Panel16.Controls.Add(Me.BtnComputer)
        Me.Panel16.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel16.Location = New System.Drawing.Point(327, 0)
        Me.Panel16.Name = "Panel16"
        Me.Panel16.Size = New System.Drawing.Size(192, 76)
        Me.Panel16.TabIndex = 74
        '
        'BtnExit
        '
        Me.BtnExit.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnExit.ColorTable = DevComponents.DotNetBar.eButtonColor.Magenta
        Me.BtnExit.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.BtnExit.Image = My.Resources.Resources.exitB
        Me.BtnExit.ImageFixedSize = New System.Drawing.Size(70, 70)
        Me.BtnExit.ImagePosition = DevComponents.DotNetBar.eImagePosition.Bottom
        Me.BtnExit.Location = New System.Drawing.Point(93, 8)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.BtnExit.Size = New System.Drawing.Size(96, 62)
        Me.BtnExit.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.BtnExit.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.btnLocationSave, Me.btnLocationClear})
        Me.BtnExit.SubItemsExpandWidth = 25
        Me.BtnExit.SymbolColor = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(58, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.BtnExit.TabIndex = 73
        Me.BtnExit.TextAlignment = DevComponents.DotNetBar.eButtonTextAlignment.Left
        Me.BtnExit.Tooltip = "메신저 종료하기"
        '
        'btnLocationSave
        '
        Me.btnLocationSave.GlobalItem = False
        Me.btnLocationSave.Name = "btnLocationSave"
        Me.btnLocationSave.Text = "화면저장"
        '
        'btnLocationClear
        '
        Me.btnLocationClear.GlobalItem = False
        Me.btnLocationClear.Name = "btnLocationClear"
        Me.btnLocationClear.Text = "화면초기화"
        '
        'BtnComputer
        '
        Me.BtnComputer.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnComputer.ColorTable = DevComponents.DotNetBar.eButtonColor.Magenta
        Me.BtnComputer.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.BtnComputer.Image = My.Resources.Resources.comAdd
        Me.BtnComputer.ImageFixedSize = New System.Drawing.Size(70, 70)
        Me.BtnComputer.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.BtnComputer.Location = New System.Drawing.Point(17, 8)
        Me.BtnComputer.Name = "BtnComputer"
        Me.BtnComputer.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.BtnComputer.Size = New System.Drawing.Size(70, 62)
        Me.BtnComputer.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.BtnComputer.SymbolSet = DevComponents.DotNetBar.eSymbolSet.Material
        Me.BtnComputer.SymbolSize = 35.0!
        Me.BtnComputer.TabIndex = 72
        Me.BtnComputer.Tooltip = "컴퓨터등록"
        '
        'LblSearchimage
        '
        Me.LblSearchimage.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LblSearchimage.Location = New System.Drawing.Point(7, 47)
        Me.LblSearchimage.Name = "LblSearchimage"
        Me.LblSearchimage.Size = New System.Drawing.Size(25, 23)
        Me.LblSearchimage.Symbol = ChrW(&HF002)
        Me.LblSearchimage.SymbolSize = 12.0!
        Me.LblSearchimage.TabIndex = 72
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("맑은 고딕", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label5.Location = New System.Drawing.Point(3, 5)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(152, 37)
        Me.Label5.TabIndex = 69
        Me.Label5.Text = "컴퓨터목록"
        '
        'TxtComSearch
        '
        Me.TxtComSearch.Border.Class = "TextBoxBorder"
        Me.TxtComSearch.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TxtComSearch.DisabledBackColor = System.Drawing.Color.White
        Me.TxtComSearch.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.TxtComSearch.Location = New System.Drawing.Point(38, 49)
        Me.TxtComSearch.Name = "TxtComSearch"
        Me.TxtComSearch.PreventEnterBeep = True
        Me.TxtComSearch.Size = New System.Drawing.Size(206, 21)
        Me.TxtComSearch.TabIndex = 1
        Me.TxtComSearch.WatermarkText = "이름 검색"
        '
        'TabPage6
        '
        Me.TabPage6.BackColor = System.Drawing.Color.White
        Me.TabPage6.Controls.Add(Me.SprComChatlist)
        Me.TabPage6.Controls.Add(Me.Panel11)
        Me.TabPage6.ImageIndex = 10
        Me.TabPage6.Location = New System.Drawing.Point(64, 4)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(519, 656)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.ToolTipText = "컴퓨터별 채팅내역"
        '
        'SprComChatlist
        '
        Me.SprComChatlist.AccessibleDescription = ""
        Me.SprComChatlist.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SprComChatlist.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.SprComChatlist.HorizontalScrollBar.Name = ""
        FlatScrollBarRenderer1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SprComChatlist.HorizontalScrollBar.Renderer = FlatScrollBarRenderer1
        Me.SprComChatlist.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.SprComChatlist.Location = New System.Drawing.Point(0, 73)
        Me.SprComChatlist.Name = "SprComChatlist"
        Me.SprComChatlist.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.SprComChatlist_Sheet1})
        Me.SprComChatlist.Size = New System.Drawing.Size(519, 583)
        Me.SprComChatlist.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2016White
        Me.SprComChatlist.TabIndex = 9
        Me.SprComChatlist.VerticalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.SprComChatlist.VerticalScrollBar.Name = ""
        FlatScrollBarRenderer2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SprComChatlist.VerticalScrollBar.Renderer = FlatScrollBarRenderer2
        Me.SprComChatlist.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'SprComChatlist_Sheet1
        '
        Me.SprComChatlist_Sheet1.Reset()
        Me.SprComChatlist_Sheet1.SheetName = "Sheet1"
        Me.SprComChatlist_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.SprComChatlist_Sheet1.ColumnCount = 9
        Me.SprComChatlist_Sheet1.RowCount = 0
        Me.SprComChatlist_Sheet1.ActiveColumnIndex = -1
        Me.SprComChatlist_Sheet1.ActiveRowIndex = -1
        Me.SprComChatlist_Sheet1.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Default
        DirectCast(Me.SprComChatlist_Sheet1.ColumnFooter.Columns.Default, FarPoint.Win.Spread.Column).VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.SprComChatlist_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.SprComChatlist_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.SprComChatlist_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SprComChatlist_Sheet1.ColumnFooter.DefaultStyle.Locked = False
        Me.SprComChatlist_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnFooterFlatOffice2016White"
        Me.SprComChatlist_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SprComChatlist_Sheet1.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        DirectCast(Me.SprComChatlist_Sheet1.ColumnFooter.Rows.Default, FarPoint.Win.Spread.Row).VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.SprComChatlist_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.SprComChatlist_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.SprComChatlist_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SprComChatlist_Sheet1.ColumnFooterSheetCornerStyle.Locked = False
        Me.SprComChatlist_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerFooterFlatOffice2016White"
        Me.SprComChatlist_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SprComChatlist_Sheet1.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.SprComChatlist_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = " "
        Me.SprComChatlist_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "채팅방이름"
        Me.SprComChatlist_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "채팅내용"
        Me.SprComChatlist_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "입력시간"
        Me.SprComChatlist_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Unread"
        Me.SprComChatlist_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Auto"
        Me.SprComChatlist_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Groupchat"
        Me.SprComChatlist_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "알림"
        Me.SprComChatlist_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = " "
        DirectCast(Me.SprComChatlist_Sheet1.ColumnHeader.Columns.Default, FarPoint.Win.Spread.Column).VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.SprComChatlist_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.SprComChatlist_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.SprComChatlist_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SprComChatlist_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.SprComChatlist_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderFlatOffice2016White"
        Me.SprComChatlist_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SprComChatlist_Sheet1.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        DirectCast(Me.SprComChatlist_Sheet1.ColumnHeader.Rows.Default, FarPoint.Win.Spread.Row).VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.SprComChatlist_Sheet1.ColumnHeader.Visible = False
        Me.SprComChatlist_Sheet1.Columns.Get(0).Label = " "
        Me.SprComChatlist_Sheet1.Columns.Get(0).Width = 20.0!
        TextCellType85.Multiline = True
        TextCellType85.WordWrap = True
        Me.SprComChatlist_Sheet1.Columns.Get(1).CellType = TextCellType85
        Me.SprComChatlist_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.SprComChatlist_Sheet1.Columns.Get(1).Label = "채팅방이름"
        Me.SprComChatlist_Sheet1.Columns.Get(1).Tag = "채팅방이름"
        Me.SprComChatlist_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SprComChatlist_Sheet1.Columns.Get(1).Width = 110.0!
        TextCellType86.Multiline = True
        TextCellType86.WordWrap = True
        Me.SprComChatlist_Sheet1.Columns.Get(2).CellType = TextCellType86
        Me.SprComChatlist_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.SprComChatlist_Sheet1.Columns.Get(2).Label = "채팅내용"
        Me.SprComChatlist_Sheet1.Columns.Get(2).Tag = "채팅내용"
        Me.SprComChatlist_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SprComChatlist_Sheet1.Columns.Get(2).Width = 300.0!
        Me.SprComChatlist_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.SprComChatlist_Sheet1.Columns.Get(3).Label = "입력시간"
        Me.SprComChatlist_Sheet1.Columns.Get(3).Tag = "입력시간"
        Me.SprComChatlist_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SprComChatlist_Sheet1.Columns.Get(3).Visible = False
        Me.SprComChatlist_Sheet1.Columns.Get(3).Width = 65.0!
        GeneralCellType1.BackgroundImage = New FarPoint.Win.Picture(Nothing, FarPoint.Win.RenderStyle.Normal, System.Drawing.Color.Empty, 0, FarPoint.Win.HorizontalAlignment.Center, FarPoint.Win.VerticalAlignment.Center)
        Me.SprComChatlist_Sheet1.Columns.Get(4).CellType = GeneralCellType1
        Me.SprComChatlist_Sheet1.Columns.Get(4).Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold)
        Me.SprComChatlist_Sheet1.Columns.Get(4).ForeColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(186, Byte), Integer), CType(CType(10, Byte), Integer))
        Me.SprComChatlist_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.SprComChatlist_Sheet1.Columns.Get(4).Label = "Unread"
        Me.SprComChatlist_Sheet1.Columns.Get(4).Tag = "Unread"
        Me.SprComChatlist_Sheet1.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SprComChatlist_Sheet1.Columns.Get(4).Width = 40.0!
        Me.SprComChatlist_Sheet1.Columns.Get(5).Label = "Auto"
        Me.SprComChatlist_Sheet1.Columns.Get(5).Tag = "Auto"
        Me.SprComChatlist_Sheet1.Columns.Get(5).Visible = False
        Me.SprComChatlist_Sheet1.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.SprComChatlist_Sheet1.Columns.Get(6).Label = "Groupchat"
        Me.SprComChatlist_Sheet1.Columns.Get(6).Tag = "Groupchat"
        Me.SprComChatlist_Sheet1.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SprComChatlist_Sheet1.Columns.Get(6).Visible = False
        Me.SprComChatlist_Sheet1.Columns.Get(6).Width = 80.0!
        ImageCellType1.Style = FarPoint.Win.RenderStyle.Normal
        ImageCellType1.TransparencyColor = System.Drawing.Color.Empty
        ImageCellType1.TransparencyTolerance = 0
        Me.SprComChatlist_Sheet1.Columns.Get(7).CellType = ImageCellType1
        Me.SprComChatlist_Sheet1.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.SprComChatlist_Sheet1.Columns.Get(7).Label = "알림"
        Me.SprComChatlist_Sheet1.Columns.Get(7).Tag = "알림"
        Me.SprComChatlist_Sheet1.Columns.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SprComChatlist_Sheet1.Columns.Get(7).Width = 30.0!
        ImageCellType2.Style = FarPoint.Win.RenderStyle.Normal
        ImageCellType2.TransparencyColor = System.Drawing.Color.Empty
        ImageCellType2.TransparencyTolerance = 0
        Me.SprComChatlist_Sheet1.Columns.Get(8).CellType = ImageCellType2
        Me.SprComChatlist_Sheet1.Columns.Get(8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.SprComChatlist_Sheet1.Columns.Get(8).Label = " "
        Me.SprComChatlist_Sheet1.Columns.Get(8).Tag = " "
        Me.SprComChatlist_Sheet1.Columns.Get(8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SprComChatlist_Sheet1.Columns.Get(8).Width = 20.0!
        Me.SprComChatlist_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.SprComChatlist_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.SprComChatlist_Sheet1.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SprComChatlist_Sheet1.DefaultStyle.Locked = True
        Me.SprComChatlist_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.SprComChatlist_Sheet1.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SprComChatlist_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.SprComChatlist_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.SprComChatlist_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SprComChatlist_Sheet1.FilterBar.DefaultStyle.Locked = False
        Me.SprComChatlist_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarFlatOffice2016White"
        Me.SprComChatlist_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SprComChatlist_Sheet1.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.SprComChatlist_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.SprComChatlist_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.SprComChatlist_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SprComChatlist_Sheet1.FilterBarHeaderStyle.Locked = False
        Me.SprComChatlist_Sheet1.FilterBarHeaderStyle.Parent = "FilterBarHeaderFlatOffice2016White"
        Me.SprComChatlist_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SprComChatlist_Sheet1.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.SprComChatlist_Sheet1.HorizontalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.None)
        Me.SprComChatlist_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.RowMode
        DirectCast(Me.SprComChatlist_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = False
        DirectCast(Me.SprComChatlist_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.SprComChatlist_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.SprComChatlist_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.SprComChatlist_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SprComChatlist_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.SprComChatlist_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderFlatOffice2016White"
        Me.SprComChatlist_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SprComChatlist_Sheet1.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        DirectCast(Me.SprComChatlist_Sheet1.RowHeader.Rows.Default, FarPoint.Win.Spread.Row).VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.SprComChatlist_Sheet1.RowHeader.Visible = False
        Me.SprComChatlist_Sheet1.SelectionBackColor = System.Drawing.Color.White
        Me.SprComChatlist_Sheet1.SelectionStyle = FarPoint.Win.Spread.SelectionStyles.SelectionColors
        Me.SprComChatlist_Sheet1.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        Me.SprComChatlist_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.SprComChatlist_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.SprComChatlist_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SprComChatlist_Sheet1.SheetCornerStyle.Locked = False
        Me.SprComChatlist_Sheet1.SheetCornerStyle.Parent = "CornerHeaderFlatOffice2016White"
        Me.SprComChatlist_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SprComChatlist_Sheet1.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.SprComChatlist_Sheet1.VerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.None)
        Me.SprComChatlist_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Panel11
        '
        Me.Panel11.BackColor = System.Drawing.Color.White
        Me.Panel11.Controls.Add(Me.Panel12)
        Me.Panel11.Controls.Add(Me.LabelX3)
        Me.Panel11.Controls.Add(Me.Label6)
        Me.Panel11.Controls.Add(Me.TxtComChatSearch)
        Me.Panel11.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel11.Location = New System.Drawing.Point(0, 0)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(519, 73)
        Me.Panel11.TabIndex = 8
        '
        'Panel12
        '
        Me.Panel12.Controls.Add(Me.BtnComAllAlrim)
        Me.Panel12.Controls.Add(Me.BtnComInviteChat)
        Me.Panel12.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel12.Location = New System.Drawing.Point(356, 0)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(163, 73)
        Me.Panel12.TabIndex = 73
        '
        'BtnComAllAlrim
        '
        Me.BtnComAllAlrim.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnComAllAlrim.ColorTable = DevComponents.DotNetBar.eButtonColor.Magenta
        Me.BtnComAllAlrim.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.BtnComAllAlrim.Image = My.Resources.Resources.alarm_01
        Me.BtnComAllAlrim.ImageFixedSize = New System.Drawing.Size(70, 70)
        Me.BtnComAllAlrim.Location = New System.Drawing.Point(7, 7)
        Me.BtnComAllAlrim.Name = "BtnComAllAlrim"
        Me.BtnComAllAlrim.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.BtnComAllAlrim.Size = New System.Drawing.Size(70, 62)
        Me.BtnComAllAlrim.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.BtnComAllAlrim.SymbolSize = 35.0!
        Me.BtnComAllAlrim.TabIndex = 72
        Me.BtnComAllAlrim.Tooltip = "전체 채팅 알림 켜기/끄기"
        '
        'BtnComInviteChat
        '
        Me.BtnComInviteChat.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnComInviteChat.ColorTable = DevComponents.DotNetBar.eButtonColor.Magenta
        Me.BtnComInviteChat.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.BtnComInviteChat.Image = My.Resources.Resources.talkPlus
        Me.BtnComInviteChat.ImageFixedSize = New System.Drawing.Size(70, 70)
        Me.BtnComInviteChat.Location = New System.Drawing.Point(83, 4)
        Me.BtnComInviteChat.Name = "BtnComInviteChat"
        Me.BtnComInviteChat.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.BtnComInviteChat.Size = New System.Drawing.Size(73, 65)
        Me.BtnComInviteChat.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.BtnComInviteChat.SymbolSize = 20.0!
        Me.BtnComInviteChat.TabIndex = 69
        Me.BtnComInviteChat.Tooltip = "새로운 채팅"
        '
        'LabelX3
        '
        Me.LabelX3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX3.Location = New System.Drawing.Point(8, 46)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(25, 23)
        Me.LabelX3.Symbol = ChrW(&HF002)
        Me.LabelX3.SymbolSize = 12.0!
        Me.LabelX3.TabIndex = 71
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("맑은 고딕", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label6.Location = New System.Drawing.Point(3, 4)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(188, 37)
        Me.Label6.TabIndex = 70
        Me.Label6.Text = "컴퓨터별 채팅"
        '
        'TxtComChatSearch
        '
        Me.TxtComChatSearch.Border.Class = "TextBoxBorder"
        Me.TxtComChatSearch.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TxtComChatSearch.DisabledBackColor = System.Drawing.Color.White
        Me.TxtComChatSearch.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.TxtComChatSearch.Location = New System.Drawing.Point(39, 48)
        Me.TxtComChatSearch.Name = "TxtComChatSearch"
        Me.TxtComChatSearch.PreventEnterBeep = True
        Me.TxtComChatSearch.Size = New System.Drawing.Size(230, 21)
        Me.TxtComChatSearch.TabIndex = 1
        Me.TxtComChatSearch.WatermarkText = "참여자 검색"
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.White
        Me.TabPage3.Controls.Add(Me.Panel4)
        Me.TabPage3.Controls.Add(Me.Panel7)
        Me.TabPage3.ImageIndex = 0
        Me.TabPage3.Location = New System.Drawing.Point(64, 4)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(519, 656)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.ToolTipText = "공통 메모"
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.PnlMemoList)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(0, 66)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(519, 590)
        Me.Panel4.TabIndex = 7
        '
        'PnlMemoList
        '
        Me.PnlMemoList.Controls.Add(Me.SprGongtongMemo)
        Me.PnlMemoList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlMemoList.Location = New System.Drawing.Point(0, 0)
        Me.PnlMemoList.Name = "PnlMemoList"
        Me.PnlMemoList.Size = New System.Drawing.Size(519, 590)
        Me.PnlMemoList.TabIndex = 1
        '
        'SprGongtongMemo
        '
        Me.SprGongtongMemo.AccessibleDescription = "FpSpread1, Sheet1, Row 0, Column 0, 운영자"
        Me.SprGongtongMemo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SprGongtongMemo.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.SprGongtongMemo.Location = New System.Drawing.Point(0, 0)
        Me.SprGongtongMemo.Name = "SprGongtongMemo"
        Me.SprGongtongMemo.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.SprGongtongMemo_Sheet1})
        Me.SprGongtongMemo.Size = New System.Drawing.Size(519, 590)
        Me.SprGongtongMemo.TabIndex = 4
        '
        'SprGongtongMemo_Sheet1
        '
        Me.SprGongtongMemo_Sheet1.Reset()
        Me.SprGongtongMemo_Sheet1.SheetName = "Sheet1"
        Me.SprGongtongMemo_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.SprGongtongMemo_Sheet1.ColumnCount = 8
        Me.SprGongtongMemo_Sheet1.RowCount = 0
        Me.SprGongtongMemo_Sheet1.ActiveColumnIndex = -1
        Me.SprGongtongMemo_Sheet1.ActiveRowIndex = -1
        Me.SprGongtongMemo_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.SprGongtongMemo_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.SprGongtongMemo_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SprGongtongMemo_Sheet1.ColumnFooter.DefaultStyle.Locked = False
        Me.SprGongtongMemo_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnHeaderDefaultEnhanced"
        Me.SprGongtongMemo_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SprGongtongMemo_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.SprGongtongMemo_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.SprGongtongMemo_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SprGongtongMemo_Sheet1.ColumnFooterSheetCornerStyle.Locked = False
        Me.SprGongtongMemo_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerFooterDefaultEnhanced"
        Me.SprGongtongMemo_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SprGongtongMemo_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = " "
        Me.SprGongtongMemo_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "작성내용"
        Me.SprGongtongMemo_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "작성일자"
        Me.SprGongtongMemo_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "표시"
        Me.SprGongtongMemo_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "ID"
        Me.SprGongtongMemo_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "User"
        Me.SprGongtongMemo_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Auto"
        Me.SprGongtongMemo_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Bu"
        Me.SprGongtongMemo_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.SprGongtongMemo_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.SprGongtongMemo_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SprGongtongMemo_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.SprGongtongMemo_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderDefaultEnhanced"
        Me.SprGongtongMemo_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SprGongtongMemo_Sheet1.ColumnHeader.Visible = False
        Me.SprGongtongMemo_Sheet1.Columns.Get(0).Label = " "
        Me.SprGongtongMemo_Sheet1.Columns.Get(0).Width = 20.0!
        Me.SprGongtongMemo_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.SprGongtongMemo_Sheet1.Columns.Get(1).Label = "작성내용"
        Me.SprGongtongMemo_Sheet1.Columns.Get(1).Tag = "작성내용"
        Me.SprGongtongMemo_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SprGongtongMemo_Sheet1.Columns.Get(1).Width = 380.0!
        Me.SprGongtongMemo_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.SprGongtongMemo_Sheet1.Columns.Get(2).Label = "작성일자"
        Me.SprGongtongMemo_Sheet1.Columns.Get(2).Tag = "작성일자"
        Me.SprGongtongMemo_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SprGongtongMemo_Sheet1.Columns.Get(2).Width = 90.0!
        Me.SprGongtongMemo_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.SprGongtongMemo_Sheet1.Columns.Get(3).Label = "표시"
        Me.SprGongtongMemo_Sheet1.Columns.Get(3).Tag = "표시"
        Me.SprGongtongMemo_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SprGongtongMemo_Sheet1.Columns.Get(3).Visible = False
        Me.SprGongtongMemo_Sheet1.Columns.Get(3).Width = 30.0!
        Me.SprGongtongMemo_Sheet1.Columns.Get(4).Label = "ID"
        Me.SprGongtongMemo_Sheet1.Columns.Get(4).Tag = "ID"
        Me.SprGongtongMemo_Sheet1.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SprGongtongMemo_Sheet1.Columns.Get(4).Visible = False
        Me.SprGongtongMemo_Sheet1.Columns.Get(4).Width = 80.0!
        Me.SprGongtongMemo_Sheet1.Columns.Get(5).Label = "User"
        Me.SprGongtongMemo_Sheet1.Columns.Get(5).Tag = "User"
        Me.SprGongtongMemo_Sheet1.Columns.Get(5).Visible = False
        Me.SprGongtongMemo_Sheet1.Columns.Get(6).Label = "Auto"
        Me.SprGongtongMemo_Sheet1.Columns.Get(6).Tag = "Auto"
        Me.SprGongtongMemo_Sheet1.Columns.Get(6).Visible = False
        Me.SprGongtongMemo_Sheet1.Columns.Get(7).Label = "Bu"
        Me.SprGongtongMemo_Sheet1.Columns.Get(7).Tag = "Bu"
        Me.SprGongtongMemo_Sheet1.Columns.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SprGongtongMemo_Sheet1.Columns.Get(7).Visible = False
        Me.SprGongtongMemo_Sheet1.Columns.Get(7).Width = 80.0!
        Me.SprGongtongMemo_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.SprGongtongMemo_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.SprGongtongMemo_Sheet1.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SprGongtongMemo_Sheet1.DefaultStyle.Locked = True
        Me.SprGongtongMemo_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.SprGongtongMemo_Sheet1.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SprGongtongMemo_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.SprGongtongMemo_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.SprGongtongMemo_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SprGongtongMemo_Sheet1.FilterBar.DefaultStyle.Locked = False
        Me.SprGongtongMemo_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarDefaultEnhanced"
        Me.SprGongtongMemo_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SprGongtongMemo_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.SprGongtongMemo_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.SprGongtongMemo_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SprGongtongMemo_Sheet1.FilterBarHeaderStyle.Locked = False
        Me.SprGongtongMemo_Sheet1.FilterBarHeaderStyle.Parent = "RowHeaderDefaultEnhanced"
        Me.SprGongtongMemo_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SprGongtongMemo_Sheet1.HorizontalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.None)
        Me.SprGongtongMemo_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.RowMode
        DirectCast(Me.SprGongtongMemo_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = False
    End Sub

End Class
