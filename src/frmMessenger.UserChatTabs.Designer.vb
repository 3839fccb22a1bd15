Imports System.Data.OleDb
Imports pelnodexClickDemon.modCommon
Imports pelnodexModCommon.CommonConstants
Imports FarPoint.Win.Spread
Imports System.Drawing.Imaging
Imports DevComponents.Editors.ValueFormatting

Partial Public Class frmMessenger
    Inherits DevComponents.DotNetBar.OfficeForm

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeUserAndChatTabs()
        Me.TabControlPanel2.Controls.Add(Me.sprUserList2)
        '
        'TabControlPanel2
        '
        Me.TabControlPanel2.DisabledBackColor = System.Drawing.Color.Empty
        Me.TabControlPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel2.Location = New System.Drawing.Point(0, 32)
        Me.TabControlPanel2.Name = "TabControlPanel2"
        Me.TabControlPanel2.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel2.Size = New System.Drawing.Size(519, 548)
        Me.TabControlPanel2.Style.BackColor1.Color = System.Drawing.Color.White
        Me.TabControlPanel2.Style.BackColor2.Color = System.Drawing.Color.White
        Me.TabControlPanel2.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel2.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(172, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.TabControlPanel2.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
            Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel2.Style.GradientAngle = -90
        Me.TabControlPanel2.TabIndex = 5
        Me.TabControlPanel2.TabItem = Me.TabItem2
        '
        'sprUserList2
        '
        Me.sprUserList2.AccessibleDescription = "sprUserList2, 현재사용중, Row 0, Column 0, "
        Me.sprUserList2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprUserList2.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprUserList2.HorizontalScrollBar.Name = ""
        Me.sprUserList2.HorizontalScrollBar.Renderer = New FarPoint.Win.Spread.FlatScrollBarRenderer() With {.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(121, Byte), Integer), CType(CType(121, Byte), Integer), CType(CType(121, Byte), Integer)), .BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer)), .TrackBarBackColor = System.Drawing.Color.FromArgb(CType(CType(219, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(219, Byte), Integer))}
        Me.sprUserList2.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Always
        Me.sprUserList2.Location = New System.Drawing.Point(1, 1)
        Me.sprUserList2.Name = "sprUserList2"
        Me.sprUserList2.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprUserList2_현재사용중, Me.sprUserList2_중지})
        Me.sprUserList2.Size = New System.Drawing.Size(517, 546)
        Me.sprUserList2.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2016Colorful
        Me.sprUserList2.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {New FarPoint.Win.Spread.NamedStyle("Color1007636246560238731937", "DataAreaDefault") With {.BackColor = System.Drawing.Color.Empty, .Font = New System.Drawing.Font("돋움", 9.0!), .ForeColor = System.Drawing.Color.Empty, .HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General, .Parent = "DataAreaDefault", .VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General}, New FarPoint.Win.Spread.NamedStyle("Text1097636246560238731937", "DataAreaDefault") With {.BackColor = System.Drawing.Color.Empty, .CellType = New FarPoint.Win.Spread.CellType.TextCellType() With {.MaxLength = 32000}, .Font = New System.Drawing.Font("돋움", 9.0!), .ForeColor = System.Drawing.Color.Empty, .HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General, .Parent = "DataAreaDefault", .Renderer = New FarPoint.Win.Spread.CellType.TextCellType() With {.MaxLength = 32000}, .VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General}, New FarPoint.Win.Spread.NamedStyle("Static1201636246560238731937") With {.BackColor = System.Drawing.Color.Empty, .CellType = New FarPoint.Win.Spread.CellType.TextCellType() With {.Static = True}, .ForeColor = System.Drawing.Color.Empty, .HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left, .Renderer = New FarPoint.Win.Spread.CellType.TextCellType() With {.Static = True}, .VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center}, New FarPoint.Win.Spread.NamedStyle("Color1657636246560239823939", "DataAreaDefault") With {.BackColor = System.Drawing.Color.Empty, .ForeColor = System.Drawing.Color.Empty, .Parent = "DataAreaDefault"}})
        Me.sprUserList2.TabIndex = 4
        Me.sprUserList2.TabStrip.ButtonPolicy = FarPoint.Win.Spread.TabStripButtonPolicy.Always
        Me.sprUserList2.TabStrip.DefaultSheetTab.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.sprUserList2.TabStripInsertTab = False
        Me.sprUserList2.TabStripPolicy = FarPoint.Win.Spread.TabStripPolicy.Always
        Me.sprUserList2.TabStripRatio = 0.6R
        Me.sprUserList2.TextTipAppearance = New FarPoint.Win.Spread.TipAppearance() With {.BackColor = System.Drawing.SystemColors.Info, .Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!), .ForeColor = System.Drawing.SystemColors.InfoText}
        Me.sprUserList2.VerticalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprUserList2.VerticalScrollBar.Name = ""
        Me.sprUserList2.VerticalScrollBar.Renderer = New FarPoint.Win.Spread.FlatScrollBarRenderer() With {.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(121, Byte), Integer), CType(CType(121, Byte), Integer), CType(CType(121, Byte), Integer)), .BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer)), .TrackBarBackColor = System.Drawing.Color.FromArgb(CType(CType(219, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(219, Byte), Integer))}
        Me.sprUserList2.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprUserList2.SetActiveViewport(1, -1, -1)
        '
        'sprUserList2_현재사용중
        '
        Me.sprUserList2_현재사용중.Reset()
        Me.sprUserList2_현재사용중.SheetName = "현재사용중"
        Me.sprUserList2_현재사용중.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprUserList2_현재사용중.ColumnCount = 16
        Me.sprUserList2_현재사용중.RowCount = 0
        Me.sprUserList2_현재사용중.ActiveColumnIndex = -1
        Me.sprUserList2_현재사용중.ActiveRowIndex = -1
        Me.sprUserList2_현재사용중.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.[Default]
        Me.sprUserList2_현재사용중.ColumnFooter.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.sprUserList2_현재사용중.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprUserList2_현재사용중.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprUserList2_현재사용중.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprUserList2_현재사용중.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprUserList2_현재사용중.ColumnFooter.DefaultStyle.Locked = False
        Me.sprUserList2_현재사용중.ColumnFooter.DefaultStyle.Parent = "ColumnFooterFlatOffice2016Colorful"
        Me.sprUserList2_현재사용중.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprUserList2_현재사용중.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprUserList2_현재사용중.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprUserList2_현재사용중.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprUserList2_현재사용중.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprUserList2_현재사용중.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprUserList2_현재사용중.ColumnFooterSheetCornerStyle.Locked = False
        Me.sprUserList2_현재사용중.ColumnFooterSheetCornerStyle.Parent = "CornerFooterFlatOffice2016Colorful"
        Me.sprUserList2_현재사용중.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprUserList2_현재사용중.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprUserList2_현재사용중.ColumnHeader.Cells.Get(0, 0).Value = " "
        Me.sprUserList2_현재사용중.ColumnHeader.Cells.Get(0, 1).Value = "부서"
        Me.sprUserList2_현재사용중.ColumnHeader.Cells.Get(0, 2).Value = "사용자ID"
        Me.sprUserList2_현재사용중.ColumnHeader.Cells.Get(0, 3).Value = "사용자이름"
        Me.sprUserList2_현재사용중.ColumnHeader.Cells.Get(0, 4).Value = "세부부서"
        Me.sprUserList2_현재사용중.ColumnHeader.Cells.Get(0, 5).Value = "표시"
        Me.sprUserList2_현재사용중.ColumnHeader.Cells.Get(0, 6).Value = " "
        Me.sprUserList2_현재사용중.ColumnHeader.Cells.Get(0, 7).Value = "소속"
        Me.sprUserList2_현재사용중.ColumnHeader.Cells.Get(0, 8).Value = "등록일자"
        Me.sprUserList2_현재사용중.ColumnHeader.Cells.Get(0, 9).Value = "중지일자"
        Me.sprUserList2_현재사용중.ColumnHeader.Cells.Get(0, 10).Value = "최초등록일시"
        Me.sprUserList2_현재사용중.ColumnHeader.Cells.Get(0, 11).Value = "등록담당자"
        Me.sprUserList2_현재사용중.ColumnHeader.Cells.Get(0, 12).Value = "최종수정일시"
        Me.sprUserList2_현재사용중.ColumnHeader.Cells.Get(0, 13).Value = "수정담당자"
        Me.sprUserList2_현재사용중.ColumnHeader.Cells.Get(0, 14).Value = "부서코드"
        Me.sprUserList2_현재사용중.ColumnHeader.Cells.Get(0, 15).Value = "비밀번호변경일자"
        Me.sprUserList2_현재사용중.ColumnHeader.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.sprUserList2_현재사용중.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprUserList2_현재사용중.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprUserList2_현재사용중.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprUserList2_현재사용중.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprUserList2_현재사용중.ColumnHeader.DefaultStyle.Locked = False
        Me.sprUserList2_현재사용중.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderFlatOffice2016Colorful"
        Me.sprUserList2_현재사용중.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprUserList2_현재사용중.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprUserList2_현재사용중.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprUserList2_현재사용중.ColumnHeader.Rows.Get(0).Height = 23.0!
        Me.sprUserList2_현재사용중.ColumnHeader.Visible = False
        Me.sprUserList2_현재사용중.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.sprUserList2_현재사용중.Columns.Get(0).Label = " "
        Me.sprUserList2_현재사용중.Columns.Get(0).Locked = True
        Me.sprUserList2_현재사용중.Columns.Get(0).Width = 20.0!
        Me.sprUserList2_현재사용중.Columns.Get(1).Label = "부서"
        Me.sprUserList2_현재사용중.Columns.Get(1).Tag = "부서"
        Me.sprUserList2_현재사용중.Columns.Get(1).Width = 120.0!
        Me.sprUserList2_현재사용중.Columns.Get(2).CellType = New FarPoint.Win.Spread.CellType.TextCellType() With {.Static = True}
        Me.sprUserList2_현재사용중.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprUserList2_현재사용중.Columns.Get(2).Label = "사용자ID"
        Me.sprUserList2_현재사용중.Columns.Get(2).Locked = True
        Me.sprUserList2_현재사용중.Columns.Get(2).Tag = "사용자ID"
        Me.sprUserList2_현재사용중.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprUserList2_현재사용중.Columns.Get(2).Width = 90.0!
        Me.sprUserList2_현재사용중.Columns.Get(3).CellType = New FarPoint.Win.Spread.CellType.TextCellType() With {.Static = True}
        Me.sprUserList2_현재사용중.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprUserList2_현재사용중.Columns.Get(3).Label = "사용자이름"
        Me.sprUserList2_현재사용중.Columns.Get(3).Locked = True
        Me.sprUserList2_현재사용중.Columns.Get(3).Tag = "사용자이름"
        Me.sprUserList2_현재사용중.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprUserList2_현재사용중.Columns.Get(3).Width = 120.0!
        Me.sprUserList2_현재사용중.Columns.Get(4).CellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Me.sprUserList2_현재사용중.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprUserList2_현재사용중.Columns.Get(4).Label = "세부부서"
        Me.sprUserList2_현재사용중.Columns.Get(4).Locked = True
        Me.sprUserList2_현재사용중.Columns.Get(4).Tag = "세부부서"
        Me.sprUserList2_현재사용중.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprUserList2_현재사용중.Columns.Get(4).Width = 120.0!
        Me.sprUserList2_현재사용중.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprUserList2_현재사용중.Columns.Get(5).Label = "표시"
        Me.sprUserList2_현재사용중.Columns.Get(5).Tag = "표시"
        Me.sprUserList2_현재사용중.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprUserList2_현재사용중.Columns.Get(5).Width = 30.0!
        Me.sprUserList2_현재사용중.Columns.Get(6).CellType = New FarPoint.Win.Spread.CellType.TextCellType() With {.Static = True}
        Me.sprUserList2_현재사용중.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprUserList2_현재사용중.Columns.Get(6).Label = " "
        Me.sprUserList2_현재사용중.Columns.Get(6).Locked = True
        Me.sprUserList2_현재사용중.Columns.Get(6).Tag = " "
        Me.sprUserList2_현재사용중.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprUserList2_현재사용중.Columns.Get(6).Width = 20.0!
        Me.sprUserList2_현재사용중.Columns.Get(7).CellType = New FarPoint.Win.Spread.CellType.TextCellType() With {.Static = True}
        Me.sprUserList2_현재사용중.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprUserList2_현재사용중.Columns.Get(7).Label = "소속"
        Me.sprUserList2_현재사용중.Columns.Get(7).Locked = True
        Me.sprUserList2_현재사용중.Columns.Get(7).Tag = "소속"
        Me.sprUserList2_현재사용중.Columns.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprUserList2_현재사용중.Columns.Get(7).Visible = False
        Me.sprUserList2_현재사용중.Columns.Get(7).Width = 100.0!
        Me.sprUserList2_현재사용중.Columns.Get(8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprUserList2_현재사용중.Columns.Get(8).Label = "등록일자"
        Me.sprUserList2_현재사용중.Columns.Get(8).Locked = True
        Me.sprUserList2_현재사용중.Columns.Get(8).Tag = "등록일자"
        Me.sprUserList2_현재사용중.Columns.Get(8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprUserList2_현재사용중.Columns.Get(8).Visible = False
        Me.sprUserList2_현재사용중.Columns.Get(8).Width = 80.0!
        Me.sprUserList2_현재사용중.Columns.Get(9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprUserList2_현재사용중.Columns.Get(9).Label = "중지일자"
        Me.sprUserList2_현재사용중.Columns.Get(9).Locked = True
        Me.sprUserList2_현재사용중.Columns.Get(9).Tag = "중지일자"
        Me.sprUserList2_현재사용중.Columns.Get(9).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprUserList2_현재사용중.Columns.Get(9).Visible = False
        Me.sprUserList2_현재사용중.Columns.Get(9).Width = 80.0!
        Me.sprUserList2_현재사용중.Columns.Get(10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprUserList2_현재사용중.Columns.Get(10).Label = "최초등록일시"
        Me.sprUserList2_현재사용중.Columns.Get(10).Tag = "최초등록일시"
        Me.sprUserList2_현재사용중.Columns.Get(10).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprUserList2_현재사용중.Columns.Get(10).Visible = False
        Me.sprUserList2_현재사용중.Columns.Get(10).Width = 125.0!
        Me.sprUserList2_현재사용중.Columns.Get(11).Label = "등록담당자"
        Me.sprUserList2_현재사용중.Columns.Get(11).Tag = "등록담당자"
        Me.sprUserList2_현재사용중.Columns.Get(11).Visible = False
        Me.sprUserList2_현재사용중.Columns.Get(11).Width = 80.0!
        Me.sprUserList2_현재사용중.Columns.Get(12).Label = "최종수정일시"
        Me.sprUserList2_현재사용중.Columns.Get(12).Tag = "최종수정일시"
        Me.sprUserList2_현재사용중.Columns.Get(12).Visible = False
        Me.sprUserList2_현재사용중.Columns.Get(12).Width = 125.0!
        Me.sprUserList2_현재사용중.Columns.Get(13).Label = "수정담당자"
        Me.sprUserList2_현재사용중.Columns.Get(13).Tag = "수정담당자"
        Me.sprUserList2_현재사용중.Columns.Get(13).Visible = False
        Me.sprUserList2_현재사용중.Columns.Get(13).Width = 80.0!
        Me.sprUserList2_현재사용중.Columns.Get(14).Label = "부서코드"
        Me.sprUserList2_현재사용중.Columns.Get(14).Tag = "부서코드"
        Me.sprUserList2_현재사용중.Columns.Get(14).Visible = False
        Me.sprUserList2_현재사용중.Columns.Get(15).Label = "비밀번호변경일자"
        Me.sprUserList2_현재사용중.Columns.Get(15).Locked = True
        Me.sprUserList2_현재사용중.Columns.Get(15).SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.Descending
        Me.sprUserList2_현재사용중.Columns.Get(15).Tag = "비밀번호변경일자"
        Me.sprUserList2_현재사용중.Columns.Get(15).Visible = False
        Me.sprUserList2_현재사용중.Columns.Get(15).Width = 125.0!
        Me.sprUserList2_현재사용중.DataAutoSizeColumns = False
        Me.sprUserList2_현재사용중.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprUserList2_현재사용중.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprUserList2_현재사용중.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprUserList2_현재사용중.DefaultStyle.Locked = False
        Me.sprUserList2_현재사용중.DefaultStyle.Parent = "DataAreaDefault"
        Me.sprUserList2_현재사용중.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprUserList2_현재사용중.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprUserList2_현재사용중.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprUserList2_현재사용중.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprUserList2_현재사용중.FilterBar.DefaultStyle.Locked = False
        Me.sprUserList2_현재사용중.FilterBar.DefaultStyle.Parent = "FilterBarFlatOffice2016Colorful"
        Me.sprUserList2_현재사용중.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprUserList2_현재사용중.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprUserList2_현재사용중.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.sprUserList2_현재사용중.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprUserList2_현재사용중.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprUserList2_현재사용중.FilterBarHeaderStyle.Locked = False
        Me.sprUserList2_현재사용중.FilterBarHeaderStyle.Parent = "FilterBarHeaderFlatOffice2016Colorful"
        Me.sprUserList2_현재사용중.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprUserList2_현재사용중.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprUserList2_현재사용중.HorizontalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.None)
        Me.sprUserList2_현재사용중.RowHeader.Columns.Default.Resizable = False
        Me.sprUserList2_현재사용중.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprUserList2_현재사용중.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprUserList2_현재사용중.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprUserList2_현재사용중.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprUserList2_현재사용중.RowHeader.DefaultStyle.Locked = False
        Me.sprUserList2_현재사용중.RowHeader.DefaultStyle.Parent = "RowHeaderFlatOffice2016Colorful"
        Me.sprUserList2_현재사용중.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprUserList2_현재사용중.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprUserList2_현재사용중.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprUserList2_현재사용중.RowHeader.Visible = False
        Me.sprUserList2_현재사용중.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        Me.sprUserList2_현재사용중.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprUserList2_현재사용중.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprUserList2_현재사용중.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprUserList2_현재사용중.SheetCornerStyle.Locked = False
        Me.sprUserList2_현재사용중.SheetCornerStyle.Parent = "CornerHeaderFlatOffice2016Colorful"
        Me.sprUserList2_현재사용중.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprUserList2_현재사용중.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprUserList2_현재사용중.VerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.None)
        Me.sprUserList2_현재사용중.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'sprUserList2_중지
        '
        Me.sprUserList2_중지.Reset()
        Me.sprUserList2_중지.SheetName = "중지"
        Me.sprUserList2_중지.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprUserList2_중지.ColumnCount = 13
        Me.sprUserList2_중지.RowCount = 0
        Me.sprUserList2_중지.ActiveColumnIndex = -1
        Me.sprUserList2_중지.ActiveRowIndex = -1
        Me.sprUserList2_중지.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Classic
        Me.sprUserList2_중지.ColumnFooter.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.sprUserList2_중지.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprUserList2_중지.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprUserList2_중지.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprUserList2_중지.ColumnFooter.DefaultStyle.Locked = False
        Me.sprUserList2_중지.ColumnFooter.DefaultStyle.Parent = "HeaderDefault"
        Me.sprUserList2_중지.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprUserList2_중지.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprUserList2_중지.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprUserList2_중지.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprUserList2_중지.ColumnFooterSheetCornerStyle.Locked = False
        Me.sprUserList2_중지.ColumnFooterSheetCornerStyle.Parent = "HeaderDefault"
        Me.sprUserList2_중지.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprUserList2_중지.ColumnHeader.Cells.Get(0, 0).Value = "부서"
        Me.sprUserList2_중지.ColumnHeader.Cells.Get(0, 1).Value = "사용자ID"
        Me.sprUserList2_중지.ColumnHeader.Cells.Get(0, 2).Value = "사용자이름"
        Me.sprUserList2_중지.ColumnHeader.Cells.Get(0, 3).Value = "세부부서"
        Me.sprUserList2_중지.ColumnHeader.Cells.Get(0, 4).Value = "소속"
        Me.sprUserList2_중지.ColumnHeader.Cells.Get(0, 5).Value = "등록일자"
        Me.sprUserList2_중지.ColumnHeader.Cells.Get(0, 6).Value = "중지일자"
        Me.sprUserList2_중지.ColumnHeader.Cells.Get(0, 7).Value = "최초등록일시"
        Me.sprUserList2_중지.ColumnHeader.Cells.Get(0, 8).Value = "등록담당자"
        Me.sprUserList2_중지.ColumnHeader.Cells.Get(0, 9).Value = "최종수정일시"
        Me.sprUserList2_중지.ColumnHeader.Cells.Get(0, 10).Value = "수정담당자"
        Me.sprUserList2_중지.ColumnHeader.Cells.Get(0, 11).Value = "부서코드"
        Me.sprUserList2_중지.ColumnHeader.Cells.Get(0, 12).Value = "비밀번호변경일자"
        Me.sprUserList2_중지.ColumnHeader.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.sprUserList2_중지.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprUserList2_중지.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprUserList2_중지.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprUserList2_중지.ColumnHeader.DefaultStyle.Locked = False
        Me.sprUserList2_중지.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprUserList2_중지.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprUserList2_중지.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprUserList2_중지.ColumnHeader.Rows.Get(0).Height = 23.0!
        Me.sprUserList2_중지.Columns.Default.SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
        Me.sprUserList2_중지.Columns.Get(0).Label = "부서"
        Me.sprUserList2_중지.Columns.Get(0).Tag = "부서"
        Me.sprUserList2_중지.Columns.Get(0).Width = 110.0!
        Me.sprUserList2_중지.Columns.Get(1).CellType = New FarPoint.Win.Spread.CellType.TextCellType() With {.Static = True}
        Me.sprUserList2_중지.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprUserList2_중지.Columns.Get(1).Label = "사용자ID"
        Me.sprUserList2_중지.Columns.Get(1).Locked = True
        Me.sprUserList2_중지.Columns.Get(1).Tag = "사용자ID"
        Me.sprUserList2_중지.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprUserList2_중지.Columns.Get(1).Width = 80.0!
        Me.sprUserList2_중지.Columns.Get(2).CellType = New FarPoint.Win.Spread.CellType.TextCellType() With {.Static = True}
        Me.sprUserList2_중지.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprUserList2_중지.Columns.Get(2).Label = "사용자이름"
        Me.sprUserList2_중지.Columns.Get(2).Locked = True
        Me.sprUserList2_중지.Columns.Get(2).Tag = "사용자이름"
        Me.sprUserList2_중지.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprUserList2_중지.Columns.Get(2).Width = 90.0!
        Me.sprUserList2_중지.Columns.Get(3).CellType = New FarPoint.Win.Spread.CellType.TextCellType() With {.Static = True}
        Me.sprUserList2_중지.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprUserList2_중지.Columns.Get(3).Label = "세부부서"
        Me.sprUserList2_중지.Columns.Get(3).Locked = True
        Me.sprUserList2_중지.Columns.Get(3).Tag = "세부부서"
        Me.sprUserList2_중지.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprUserList2_중지.Columns.Get(4).CellType = New FarPoint.Win.Spread.CellType.TextCellType() With {.Static = True}
        Me.sprUserList2_중지.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprUserList2_중지.Columns.Get(4).Label = "소속"
        Me.sprUserList2_중지.Columns.Get(4).Locked = True
        Me.sprUserList2_중지.Columns.Get(4).Tag = "소속"
        Me.sprUserList2_중지.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprUserList2_중지.Columns.Get(4).Width = 98.0!
        Me.sprUserList2_중지.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprUserList2_중지.Columns.Get(5).Label = "등록일자"
        Me.sprUserList2_중지.Columns.Get(5).Locked = True
        Me.sprUserList2_중지.Columns.Get(5).Tag = "등록일자"
        Me.sprUserList2_중지.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprUserList2_중지.Columns.Get(5).Width = 80.0!
        Me.sprUserList2_중지.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprUserList2_중지.Columns.Get(6).Label = "중지일자"
        Me.sprUserList2_중지.Columns.Get(6).Locked = True
        Me.sprUserList2_중지.Columns.Get(6).Tag = "중지일자"
        Me.sprUserList2_중지.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprUserList2_중지.Columns.Get(6).Width = 80.0!
        Me.sprUserList2_중지.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprUserList2_중지.Columns.Get(7).Label = "최초등록일시"
        Me.sprUserList2_중지.Columns.Get(7).Tag = "최초등록일시"
        Me.sprUserList2_중지.Columns.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprUserList2_중지.Columns.Get(7).Width = 125.0!
        Me.sprUserList2_중지.Columns.Get(8).Label = "등록담당자"
        Me.sprUserList2_중지.Columns.Get(8).Tag = "등록담당자"
        Me.sprUserList2_중지.Columns.Get(8).Width = 80.0!
        Me.sprUserList2_중지.Columns.Get(9).Label = "최종수정일시"
        Me.sprUserList2_중지.Columns.Get(9).Tag = "최종수정일시"
        Me.sprUserList2_중지.Columns.Get(9).Width = 125.0!
        Me.sprUserList2_중지.Columns.Get(10).Label = "수정담당자"
        Me.sprUserList2_중지.Columns.Get(10).Tag = "수정담당자"
        Me.sprUserList2_중지.Columns.Get(10).Width = 80.0!
        Me.sprUserList2_중지.Columns.Get(11).Label = "부서코드"
        Me.sprUserList2_중지.Columns.Get(11).Tag = "부서코드"
        Me.sprUserList2_중지.Columns.Get(12).Label = "비밀번호변경일자"
        Me.sprUserList2_중지.Columns.Get(12).Locked = True
        Me.sprUserList2_중지.Columns.Get(12).SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.Descending
        Me.sprUserList2_중지.Columns.Get(12).Tag = "비밀번호변경일자"
        Me.sprUserList2_중지.Columns.Get(12).Width = 125.0!
        Me.sprUserList2_중지.DataAutoSizeColumns = False
        Me.sprUserList2_중지.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprUserList2_중지.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprUserList2_중지.DefaultStyle.Locked = False
        Me.sprUserList2_중지.DefaultStyle.Parent = "DataAreaDefault"
        Me.sprUserList2_중지.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprUserList2_중지.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprUserList2_중지.FilterBar.DefaultStyle.Locked = False
        Me.sprUserList2_중지.FilterBar.DefaultStyle.Parent = "FilterBarDefault"
        Me.sprUserList2_중지.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprUserList2_중지.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.sprUserList2_중지.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprUserList2_중지.FilterBarHeaderStyle.Locked = False
        Me.sprUserList2_중지.FilterBarHeaderStyle.Parent = "RowHeaderDefault"
        Me.sprUserList2_중지.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprUserList2_중지.RowHeader.Columns.Default.Resizable = False
        Me.sprUserList2_중지.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprUserList2_중지.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprUserList2_중지.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprUserList2_중지.RowHeader.DefaultStyle.Locked = False
        Me.sprUserList2_중지.RowHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprUserList2_중지.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprUserList2_중지.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprUserList2_중지.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprUserList2_중지.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprUserList2_중지.SheetCornerStyle.Locked = False
        Me.sprUserList2_중지.SheetCornerStyle.Parent = "HeaderDefault"
        Me.sprUserList2_중지.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprUserList2_중지.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprUserList2_중지.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'TabItem2
        '
        Me.TabItem2.AttachedControl = Me.TabControlPanel2
        Me.TabItem2.BackColor = System.Drawing.Color.White
        Me.TabItem2.BackColor2 = System.Drawing.Color.White
        Me.TabItem2.BorderColor = System.Drawing.Color.White
        Me.TabItem2.Name = "TabItem2"
        Me.TabItem2.Text = "부서별"
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.White
        Me.Panel6.Controls.Add(Me.LabelX4)
        Me.Panel6.Controls.Add(Me.Label1)
        Me.Panel6.Controls.Add(Me.TxtUserSearch)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel6.Location = New System.Drawing.Point(0, 0)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(519, 76)
        Me.Panel6.TabIndex = 5
        '
        'LabelX4
        '
        Me.LabelX4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX4.Location = New System.Drawing.Point(7, 47)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.Size = New System.Drawing.Size(25, 23)
        Me.LabelX4.Symbol = ChrW(&HF002)
        Me.LabelX4.SymbolSize = 12.0!
        Me.LabelX4.TabIndex = 72
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("맑은 고딕", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label1.Location = New System.Drawing.Point(3, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(152, 37)
        Me.Label1.TabIndex = 69
        Me.Label1.Text = "사용자목록"
        '
        'TxtUserSearch
        '
        Me.TxtUserSearch.Border.Class = "TextBoxBorder"
        Me.TxtUserSearch.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TxtUserSearch.DisabledBackColor = System.Drawing.Color.White
        Me.TxtUserSearch.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.TxtUserSearch.Location = New System.Drawing.Point(38, 49)
        Me.TxtUserSearch.Name = "TxtUserSearch"
        Me.TxtUserSearch.PreventEnterBeep = True
        Me.TxtUserSearch.Size = New System.Drawing.Size(206, 21)
        Me.TxtUserSearch.TabIndex = 1
        Me.TxtUserSearch.WatermarkText = "이름 검색"
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.White
        Me.TabPage2.Controls.Add(Me.Panel10)
        Me.TabPage2.Controls.Add(Me.Panel8)
        Me.TabPage2.Location = New System.Drawing.Point(64, 4)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(519, 656)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.ToolTipText = "채팅"
        '
        'Panel10
        '
        Me.Panel10.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.Panel10.Controls.Add(Me.SprChatlist)
        Me.Panel10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel10.Location = New System.Drawing.Point(0, 73)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(519, 583)
        Me.Panel10.TabIndex = 9
        '
        'SprChatlist
        '
        Me.SprChatlist.AccessibleDescription = ""
        Me.SprChatlist.ContextMenuStrip = Me.CmsChatlist
        Me.SprChatlist.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SprChatlist.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.SprChatlist.HorizontalScrollBar.Name = ""
        Me.SprChatlist.HorizontalScrollBar.Renderer = New FarPoint.Win.Spread.FlatScrollBarRenderer() With {.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))}
        Me.SprChatlist.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Always
        Me.SprChatlist.Location = New System.Drawing.Point(0, 0)
        Me.SprChatlist.Name = "SprChatlist"
        Me.SprChatlist.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.SprChatlist_Sheet1})
        Me.SprChatlist.Size = New System.Drawing.Size(519, 583)
        Me.SprChatlist.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2016White
        Me.SprChatlist.TabIndex = 1
        Me.SprChatlist.VerticalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.SprChatlist.VerticalScrollBar.Name = ""
        Me.SprChatlist.VerticalScrollBar.Renderer = New FarPoint.Win.Spread.FlatScrollBarRenderer() With {.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))}
        Me.SprChatlist.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'SprChatlist_Sheet1
        '
        Me.SprChatlist_Sheet1.Reset()
        Me.SprChatlist_Sheet1.SheetName = "Sheet1"
        Me.SprChatlist_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.SprChatlist_Sheet1.ColumnCount = 9
        Me.SprChatlist_Sheet1.RowCount = 0
        Me.SprChatlist_Sheet1.ActiveColumnIndex = -1
        Me.SprChatlist_Sheet1.ActiveRowIndex = -1
        Me.SprChatlist_Sheet1.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.[Default]
        Me.SprChatlist_Sheet1.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprChatlist_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.SprChatlist_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.SprChatlist_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SprChatlist_Sheet1.ColumnFooter.DefaultStyle.Locked = False
        Me.SprChatlist_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnFooterFlatOffice2016White"
        Me.SprChatlist_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SprChatlist_Sheet1.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprChatlist_Sheet1.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprChatlist_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.SprChatlist_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.SprChatlist_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SprChatlist_Sheet1.ColumnFooterSheetCornerStyle.Locked = False
        Me.SprChatlist_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerFooterFlatOffice2016White"
        Me.SprChatlist_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SprChatlist_Sheet1.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprChatlist_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = " "
        Me.SprChatlist_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "채팅방이름"
        Me.SprChatlist_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "채팅내용"
        Me.SprChatlist_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "입력시간"
        Me.SprChatlist_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Unread"
        Me.SprChatlist_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Auto"
        Me.SprChatlist_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Groupchat"
        Me.SprChatlist_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "알림"
        Me.SprChatlist_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = " "
        Me.SprChatlist_Sheet1.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprChatlist_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.SprChatlist_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.SprChatlist_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SprChatlist_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.SprChatlist_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderFlatOffice2016White"
        Me.SprChatlist_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SprChatlist_Sheet1.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprChatlist_Sheet1.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.SprChatlist_Sheet1.ColumnHeader.Visible = False
        Me.SprChatlist_Sheet1.Columns.Get(0).Label = " "
        Me.SprChatlist_Sheet1.Columns.Get(0).Width = 20.0!
        Me.SprChatlist_Sheet1.Columns.Get(1).CellType = New FarPoint.Win.Spread.CellType.TextCellType() With {.Multiline = True, .WordWrap = True}
        Me.SprChatlist_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.SprChatlist_Sheet1.Columns.Get(1).Label = "채팅방이름"
        Me.SprChatlist_Sheet1.Columns.Get(1).Tag = "채팅방이름"
        Me.SprChatlist_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SprChatlist_Sheet1.Columns.Get(1).Width = 110.0!
        Me.SprChatlist_Sheet1.Columns.Get(2).CellType = New FarPoint.Win.Spread.CellType.TextCellType() With {.Multiline = True, .WordWrap = True}
        Me.SprChatlist_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.SprChatlist_Sheet1.Columns.Get(2).Label = "채팅내용"
        Me.SprChatlist_Sheet1.Columns.Get(2).Tag = "채팅내용"
        Me.SprChatlist_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SprChatlist_Sheet1.Columns.Get(2).Width = 300.0!
        Me.SprChatlist_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.SprChatlist_Sheet1.Columns.Get(3).Label = "입력시간"
        Me.SprChatlist_Sheet1.Columns.Get(3).Tag = "입력시간"
        Me.SprChatlist_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SprChatlist_Sheet1.Columns.Get(3).Visible = False
        Me.SprChatlist_Sheet1.Columns.Get(3).Width = 65.0!
        Me.SprChatlist_Sheet1.Columns.Get(4).CellType = New FarPoint.Win.Spread.CellType.GeneralCellType() With {.BackgroundImage = New FarPoint.Win.Picture(Nothing, FarPoint.Win.RenderStyle.Normal, System.Drawing.Color.Empty, 0, FarPoint.Win.HorizontalAlignment.Center, FarPoint.Win.VerticalAlignment.Center)}
        Me.SprChatlist_Sheet1.Columns.Get(4).Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold)
        Me.SprChatlist_Sheet1.Columns.Get(4).ForeColor = System.Drawing.Color.FromArgb(CType(CType(254, Byte), Integer), CType(CType(186, Byte), Integer), CType(CType(10, Byte), Integer))
        Me.SprChatlist_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.SprChatlist_Sheet1.Columns.Get(4).Label = "Unread"
        Me.SprChatlist_Sheet1.Columns.Get(4).Tag = "Unread"
        Me.SprChatlist_Sheet1.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SprChatlist_Sheet1.Columns.Get(4).Width = 40.0!
        Me.SprChatlist_Sheet1.Columns.Get(5).Label = "Auto"
        Me.SprChatlist_Sheet1.Columns.Get(5).Tag = "Auto"
        Me.SprChatlist_Sheet1.Columns.Get(5).Visible = False
        Me.SprChatlist_Sheet1.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.SprChatlist_Sheet1.Columns.Get(6).Label = "Groupchat"
        Me.SprChatlist_Sheet1.Columns.Get(6).Tag = "Groupchat"
        Me.SprChatlist_Sheet1.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SprChatlist_Sheet1.Columns.Get(6).Visible = False
        Me.SprChatlist_Sheet1.Columns.Get(6).Width = 80.0!
        Me.SprChatlist_Sheet1.Columns.Get(7).CellType = New FarPoint.Win.Spread.CellType.ImageCellType() With {.Style = FarPoint.Win.RenderStyle.Normal, .TransparencyColor = System.Drawing.Color.Empty, .TransparencyTolerance = 0}
        Me.SprChatlist_Sheet1.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.SprChatlist_Sheet1.Columns.Get(7).Label = "알림"
        Me.SprChatlist_Sheet1.Columns.Get(7).Tag = "알림"
        Me.SprChatlist_Sheet1.Columns.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SprChatlist_Sheet1.Columns.Get(7).Width = 30.0!
        Me.SprChatlist_Sheet1.Columns.Get(8).CellType = New FarPoint.Win.Spread.CellType.ImageCellType() With {.Style = FarPoint.Win.RenderStyle.Normal, .TransparencyColor = System.Drawing.Color.Empty, .TransparencyTolerance = 0}
        Me.SprChatlist_Sheet1.Columns.Get(8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.SprChatlist_Sheet1.Columns.Get(8).Label = " "
        Me.SprChatlist_Sheet1.Columns.Get(8).Tag = " "
        Me.SprChatlist_Sheet1.Columns.Get(8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SprChatlist_Sheet1.Columns.Get(8).Width = 20.0!
        Me.SprChatlist_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.SprChatlist_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.SprChatlist_Sheet1.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SprChatlist_Sheet1.DefaultStyle.Locked = True
        Me.SprChatlist_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.SprChatlist_Sheet1.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SprChatlist_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.SprChatlist_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.SprChatlist_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SprChatlist_Sheet1.FilterBar.DefaultStyle.Locked = False
        Me.SprChatlist_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarFlatOffice2016White"

    End Sub
End Class
