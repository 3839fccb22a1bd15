Partial Class frmMessenger
    Inherits DevComponents.DotNetBar.OfficeForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeMemoLockAndMenus()
        Dim checkBoxCellType5 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMessenger))
        Me.SprGongtongMemo_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.SprGongtongMemo_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.SprGongtongMemo_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SprGongtongMemo_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.SprGongtongMemo_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefaultEnhanced"
        Me.SprGongtongMemo_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SprGongtongMemo_Sheet1.RowHeader.Visible = False
        Me.SprGongtongMemo_Sheet1.SelectionBackColor = System.Drawing.Color.White
        Me.SprGongtongMemo_Sheet1.SelectionStyle = FarPoint.Win.Spread.SelectionStyles.SelectionColors
        Me.SprGongtongMemo_Sheet1.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        Me.SprGongtongMemo_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.SprGongtongMemo_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.SprGongtongMemo_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SprGongtongMemo_Sheet1.SheetCornerStyle.Locked = False
        Me.SprGongtongMemo_Sheet1.SheetCornerStyle.Parent = "CornerDefaultEnhanced"
        Me.SprGongtongMemo_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SprGongtongMemo_Sheet1.VerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.None)
        Me.SprGongtongMemo_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.Panel7.BackColor = System.Drawing.Color.White
        Me.Panel7.Controls.Add(Me.Panel14)
        Me.Panel7.Controls.Add(Me.Label3)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel7.Location = New System.Drawing.Point(0, 0)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(519, 66)
        Me.Panel7.TabIndex = 6
        '
        'Panel14
        '
        Me.Panel14.Controls.Add(Me.BtnMemoGongtongAlrim)
        Me.Panel14.Controls.Add(Me.btnGongtongWrite)
        Me.Panel14.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel14.Location = New System.Drawing.Point(361, 0)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(158, 66)
        Me.Panel14.TabIndex = 5
        '
        'BtnMemoGongtongAlrim
        '
        Me.BtnMemoGongtongAlrim.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnMemoGongtongAlrim.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.BtnMemoGongtongAlrim.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.BtnMemoGongtongAlrim.Image = My.Resources.alarm_01
        Me.BtnMemoGongtongAlrim.ImageFixedSize = New System.Drawing.Size(70, 70)
        Me.BtnMemoGongtongAlrim.Location = New System.Drawing.Point(3, 4)
        Me.BtnMemoGongtongAlrim.Name = "BtnMemoGongtongAlrim"
        Me.BtnMemoGongtongAlrim.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.BtnMemoGongtongAlrim.Size = New System.Drawing.Size(70, 57)
        Me.BtnMemoGongtongAlrim.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.BtnMemoGongtongAlrim.SymbolSize = 35.0!
        Me.BtnMemoGongtongAlrim.TabIndex = 77
        Me.BtnMemoGongtongAlrim.Tooltip = "공통메모 알림 켜기/끄기"
        '
        'btnGongtongWrite
        '
        Me.btnGongtongWrite.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnGongtongWrite.BackColor = System.Drawing.Color.Transparent
        Me.btnGongtongWrite.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnGongtongWrite.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnGongtongWrite.Image = My.Resources.write
        Me.btnGongtongWrite.Location = New System.Drawing.Point(77, 2)
        Me.btnGongtongWrite.Name = "btnGongtongWrite"
        Me.btnGongtongWrite.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.btnGongtongWrite.Size = New System.Drawing.Size(72, 60)
        Me.btnGongtongWrite.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnGongtongWrite.SymbolColor = System.Drawing.Color.White
        Me.btnGongtongWrite.SymbolSize = 12.0!
        Me.btnGongtongWrite.TabIndex = 69
        Me.btnGongtongWrite.Tooltip = "공통메모 작성"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("맑은 고딕", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label3.Location = New System.Drawing.Point(3, 5)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(134, 37)
        Me.Label3.TabIndex = 76
        Me.Label3.Text = "공통 메모"
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.Color.White
        Me.TabPage4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.TabPage4.Controls.Add(Me.Panel13)
        Me.TabPage4.Controls.Add(Me.Panel2)
        Me.TabPage4.ImageIndex = 2
        Me.TabPage4.Location = New System.Drawing.Point(64, 4)
        Me.TabPage4.Margin = New System.Windows.Forms.Padding(0)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(519, 656)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.ToolTipText = "부서별 메모"
        '
        'Panel13
        '
        Me.Panel13.Controls.Add(Me.SprBuseoMemo)
        Me.Panel13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel13.Location = New System.Drawing.Point(0, 66)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(519, 590)
        Me.Panel13.TabIndex = 9
        '
        'SprBuseoMemo
        '
        Me.SprBuseoMemo.AccessibleDescription = "FpSpread1, Sheet1, Row 0, Column 0, 운영자"
        Me.SprBuseoMemo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SprBuseoMemo.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Always
        Me.SprBuseoMemo.Location = New System.Drawing.Point(0, 0)
        Me.SprBuseoMemo.Name = "SprBuseoMemo"
        Me.SprBuseoMemo.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.SprBuseoMemo_Sheet1})
        Me.SprBuseoMemo.Size = New System.Drawing.Size(519, 590)
        Me.SprBuseoMemo.TabIndex = 5
        '
        'SprBuseoMemo_Sheet1
        '
        Me.SprBuseoMemo_Sheet1.Reset()
        Me.SprBuseoMemo_Sheet1.SheetName = "Sheet1"
        ' Formulas and custom names must be loaded with R1C1 reference style
        Me.SprBuseoMemo_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.SprBuseoMemo_Sheet1.ColumnCount = 8
        Me.SprBuseoMemo_Sheet1.RowCount = 0
        Me.SprBuseoMemo_Sheet1.ActiveColumnIndex = -1
        Me.SprBuseoMemo_Sheet1.ActiveRowIndex = -1
        Me.SprBuseoMemo_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.SprBuseoMemo_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.SprBuseoMemo_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SprBuseoMemo_Sheet1.ColumnFooter.DefaultStyle.Locked = False
        Me.SprBuseoMemo_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnHeaderDefaultEnhanced"
        Me.SprBuseoMemo_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SprBuseoMemo_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.SprBuseoMemo_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.SprBuseoMemo_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SprBuseoMemo_Sheet1.ColumnFooterSheetCornerStyle.Locked = False
        Me.SprBuseoMemo_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerFooterDefaultEnhanced"
        Me.SprBuseoMemo_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SprBuseoMemo_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = " "
        Me.SprBuseoMemo_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "작성내용"
        Me.SprBuseoMemo_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "작성일자"
        Me.SprBuseoMemo_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "표시"
        Me.SprBuseoMemo_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "ID"
        Me.SprBuseoMemo_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "User"
        Me.SprBuseoMemo_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Auto"
        Me.SprBuseoMemo_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Bu"
        Me.SprBuseoMemo_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.SprBuseoMemo_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.SprBuseoMemo_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SprBuseoMemo_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.SprBuseoMemo_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderDefaultEnhanced"
        Me.SprBuseoMemo_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SprBuseoMemo_Sheet1.ColumnHeader.Visible = False
        Me.SprBuseoMemo_Sheet1.Columns.Get(0).Label = " "
        Me.SprBuseoMemo_Sheet1.Columns.Get(0).Width = 20.0!
        Me.SprBuseoMemo_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.SprBuseoMemo_Sheet1.Columns.Get(1).Label = "작성내용"
        Me.SprBuseoMemo_Sheet1.Columns.Get(1).Tag = "작성내용"
        Me.SprBuseoMemo_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SprBuseoMemo_Sheet1.Columns.Get(1).Width = 380.0!
        Me.SprBuseoMemo_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.SprBuseoMemo_Sheet1.Columns.Get(2).Label = "작성일자"
        Me.SprBuseoMemo_Sheet1.Columns.Get(2).Tag = "작성일자"
        Me.SprBuseoMemo_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SprBuseoMemo_Sheet1.Columns.Get(2).Width = 90.0!
        checkBoxCellType5.Picture.False = CType(resources.GetObject("resource.False"), System.Drawing.Image)
        checkBoxCellType5.Picture.Indeterminate = CType(resources.GetObject("resource.Indeterminate"), System.Drawing.Image)
        checkBoxCellType5.Picture.True = CType(resources.GetObject("resource.True"), System.Drawing.Image)
        Me.SprBuseoMemo_Sheet1.Columns.Get(3).CellType = checkBoxCellType5
        Me.SprBuseoMemo_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.SprBuseoMemo_Sheet1.Columns.Get(3).Label = "표시"
        Me.SprBuseoMemo_Sheet1.Columns.Get(3).Tag = "표시"
        Me.SprBuseoMemo_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SprBuseoMemo_Sheet1.Columns.Get(3).Visible = False
        Me.SprBuseoMemo_Sheet1.Columns.Get(3).Width = 30.0!
        Me.SprBuseoMemo_Sheet1.Columns.Get(4).Label = "ID"
        Me.SprBuseoMemo_Sheet1.Columns.Get(4).Tag = "ID"
        Me.SprBuseoMemo_Sheet1.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SprBuseoMemo_Sheet1.Columns.Get(4).Visible = False
        Me.SprBuseoMemo_Sheet1.Columns.Get(4).Width = 80.0!
        Me.SprBuseoMemo_Sheet1.Columns.Get(5).Label = "User"
        Me.SprBuseoMemo_Sheet1.Columns.Get(5).Tag = "User"
        Me.SprBuseoMemo_Sheet1.Columns.Get(5).Visible = False
        Me.SprBuseoMemo_Sheet1.Columns.Get(6).Label = "Auto"
        Me.SprBuseoMemo_Sheet1.Columns.Get(6).Tag = "Auto"
        Me.SprBuseoMemo_Sheet1.Columns.Get(6).Visible = False
        Me.SprBuseoMemo_Sheet1.Columns.Get(7).Label = "Bu"
        Me.SprBuseoMemo_Sheet1.Columns.Get(7).Tag = "Bu"
        Me.SprBuseoMemo_Sheet1.Columns.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SprBuseoMemo_Sheet1.Columns.Get(7).Visible = False
        Me.SprBuseoMemo_Sheet1.Columns.Get(7).Width = 80.0!
        Me.SprBuseoMemo_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.SprBuseoMemo_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.SprBuseoMemo_Sheet1.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SprBuseoMemo_Sheet1.DefaultStyle.Locked = True
        Me.SprBuseoMemo_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.SprBuseoMemo_Sheet1.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SprBuseoMemo_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.SprBuseoMemo_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.SprBuseoMemo_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SprBuseoMemo_Sheet1.FilterBar.DefaultStyle.Locked = False
        Me.SprBuseoMemo_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarDefaultEnhanced"
        Me.SprBuseoMemo_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SprBuseoMemo_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.SprBuseoMemo_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.SprBuseoMemo_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SprBuseoMemo_Sheet1.FilterBarHeaderStyle.Locked = False
        Me.SprBuseoMemo_Sheet1.FilterBarHeaderStyle.Parent = "RowHeaderDefaultEnhanced"
        Me.SprBuseoMemo_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SprBuseoMemo_Sheet1.HorizontalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.None)
        Me.SprBuseoMemo_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.RowMode
        Me.SprBuseoMemo_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.SprBuseoMemo_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.SprBuseoMemo_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.SprBuseoMemo_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SprBuseoMemo_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.SprBuseoMemo_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefaultEnhanced"
        Me.SprBuseoMemo_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SprBuseoMemo_Sheet1.RowHeader.Visible = False
        Me.SprBuseoMemo_Sheet1.SelectionBackColor = System.Drawing.Color.White
        Me.SprBuseoMemo_Sheet1.SelectionStyle = FarPoint.Win.Spread.SelectionStyles.SelectionColors
        Me.SprBuseoMemo_Sheet1.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        Me.SprBuseoMemo_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.SprBuseoMemo_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.SprBuseoMemo_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.SprBuseoMemo_Sheet1.SheetCornerStyle.Locked = False
        Me.SprBuseoMemo_Sheet1.SheetCornerStyle.Parent = "CornerDefaultEnhanced"
        Me.SprBuseoMemo_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.SprBuseoMemo_Sheet1.VerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.None)
        Me.SprBuseoMemo_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.White
        Me.Panel2.Controls.Add(Me.Panel15)
        Me.Panel2.Controls.Add(Me.LblBuseoMyung)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(519, 66)
        Me.Panel2.TabIndex = 7
        '
        'Panel15
        '
        Me.Panel15.Controls.Add(Me.BtnMemoBuseoAlrim)
        Me.Panel15.Controls.Add(Me.btnBuseoWrite)
        Me.Panel15.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel15.Location = New System.Drawing.Point(361, 0)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Size = New System.Drawing.Size(158, 66)
        Me.Panel15.TabIndex = 6
        '
        'BtnMemoBuseoAlrim
        '
        Me.BtnMemoBuseoAlrim.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnMemoBuseoAlrim.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.BtnMemoBuseoAlrim.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.BtnMemoBuseoAlrim.Image = My.Resources.alarm_01
        Me.BtnMemoBuseoAlrim.ImageFixedSize = New System.Drawing.Size(70, 70)
        Me.BtnMemoBuseoAlrim.Location = New System.Drawing.Point(3, 4)
        Me.BtnMemoBuseoAlrim.Name = "BtnMemoBuseoAlrim"
        Me.BtnMemoBuseoAlrim.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.BtnMemoBuseoAlrim.Size = New System.Drawing.Size(70, 57)
        Me.BtnMemoBuseoAlrim.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.BtnMemoBuseoAlrim.SymbolSize = 35.0!
        Me.BtnMemoBuseoAlrim.TabIndex = 79
        Me.BtnMemoBuseoAlrim.Tooltip = "부서별메모 알림 켜기/끄기"
        '
        'btnBuseoWrite
        '
        Me.btnBuseoWrite.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnBuseoWrite.BackColor = System.Drawing.Color.Transparent
        Me.btnBuseoWrite.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnBuseoWrite.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold)
        Me.btnBuseoWrite.Image = My.Resources.write
        Me.btnBuseoWrite.Location = New System.Drawing.Point(77, 2)
        Me.btnBuseoWrite.Name = "btnBuseoWrite"
        Me.btnBuseoWrite.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.btnBuseoWrite.Size = New System.Drawing.Size(72, 60)
        Me.btnBuseoWrite.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnBuseoWrite.SymbolColor = System.Drawing.Color.White
        Me.btnBuseoWrite.SymbolSize = 12.0!
        Me.btnBuseoWrite.TabIndex = 78
        Me.btnBuseoWrite.Tooltip = "부서별메모 작성"
        '
        'LblBuseoMyung
        '
        Me.LblBuseoMyung.AutoSize = True
        Me.LblBuseoMyung.Font = New System.Drawing.Font("맑은 고딕", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.LblBuseoMyung.Location = New System.Drawing.Point(177, 5)
        Me.LblBuseoMyung.Name = "LblBuseoMyung"
        Me.LblBuseoMyung.Size = New System.Drawing.Size(0, 37)
        Me.LblBuseoMyung.TabIndex = 77
        Me.LblBuseoMyung.Tag = ""
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("맑은 고딕", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label4.Location = New System.Drawing.Point(3, 5)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(181, 37)
        Me.Label4.TabIndex = 76
        Me.Label4.Text = "부서별 메모 -"
        '
        'ImageListTab_PNG
        '
        Me.ImageListTab_PNG.ImageStream = CType(resources.GetObject("ImageListTab_PNG.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageListTab_PNG.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageListTab_PNG.Images.SetKeyName(0, "Board_Off.png")
        Me.ImageListTab_PNG.Images.SetKeyName(1, "Board_On.png")
        Me.ImageListTab_PNG.Images.SetKeyName(2, "Memo_Off.png")
        Me.ImageListTab_PNG.Images.SetKeyName(3, "Memo_On.png")
        Me.ImageListTab_PNG.Images.SetKeyName(4, "people_Off.png")
        Me.ImageListTab_PNG.Images.SetKeyName(5, "people_On.png")
        Me.ImageListTab_PNG.Images.SetKeyName(6, "Talk_off.png")
        Me.ImageListTab_PNG.Images.SetKeyName(7, "Talk_On.png")
        Me.ImageListTab_PNG.Images.SetKeyName(8, "ComList_Off.png")
        Me.ImageListTab_PNG.Images.SetKeyName(9, "ComList_On.png")
        Me.ImageListTab_PNG.Images.SetKeyName(10, "ComChat_Off.png")
        Me.ImageListTab_PNG.Images.SetKeyName(11, "ComChat_On.png")
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("맑은 고딕", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label8.Location = New System.Drawing.Point(106, 303)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(141, 30)
        Me.Label8.TabIndex = 71
        Me.Label8.Text = "로그인 계정 -"
        '
        'LblLockMent
        '
        Me.LblLockMent.AutoSize = True
        Me.LblLockMent.Font = New System.Drawing.Font("맑은 고딕", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.LblLockMent.Location = New System.Drawing.Point(65, 229)
        Me.LblLockMent.Name = "LblLockMent"
        Me.LblLockMent.Size = New System.Drawing.Size(459, 32)
        Me.LblLockMent.TabIndex = 70
        Me.LblLockMent.Text = "잠금모드 입니다. 비밀번호를 입력하세요."
        '
        'BtnUnLock
        '
        Me.BtnUnLock.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.BtnUnLock.Location = New System.Drawing.Point(112, 379)
        Me.BtnUnLock.Name = "BtnUnLock"
        Me.BtnUnLock.Size = New System.Drawing.Size(341, 40)
        Me.BtnUnLock.TabIndex = 38
        Me.BtnUnLock.Text = "확인"
        Me.BtnUnLock.UseVisualStyleBackColor = True
        '
        'TxtPassword
        '
        '
        '
        '
        Me.TxtPassword.Border.Class = "TextBoxBorder"
        Me.TxtPassword.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TxtPassword.Location = New System.Drawing.Point(112, 348)
        Me.TxtPassword.Name = "TxtPassword"
        Me.TxtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(9679)
        Me.TxtPassword.PreventEnterBeep = True
        Me.TxtPassword.Size = New System.Drawing.Size(341, 21)
        Me.TxtPassword.TabIndex = 36
        Me.TxtPassword.WatermarkText = " 비밀번호"
        '
        'CmsMemo
        '
        Me.CmsMemo.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TsmMemoModify, Me.TsmMemoDelete})
        Me.CmsMemo.Name = "CmsMemo"
        Me.CmsMemo.Size = New System.Drawing.Size(127, 48)
        '
        'TsmMemoModify
        '
        Me.TsmMemoModify.Name = "TsmMemoModify"
        Me.TsmMemoModify.Size = New System.Drawing.Size(126, 22)
        Me.TsmMemoModify.Text = "메모 확인"
        '
        'TsmMemoDelete
        '
        Me.TsmMemoDelete.Name = "TsmMemoDelete"
        Me.TsmMemoDelete.Size = New System.Drawing.Size(126, 22)
        Me.TsmMemoDelete.Text = "메모 삭제"
        '
        'CmsComlist
        '
        Me.CmsComlist.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TsmComChat, Me.TsmAllChoice, Me.TsmAllUnchioce})
        Me.CmsComlist.Name = "CmsComlist"
        Me.CmsComlist.Size = New System.Drawing.Size(215, 70)
        '
        'TsmComChat
        '
        Me.TsmComChat.Name = "TsmComChat"
        Me.TsmComChat.Size = New System.Drawing.Size(214, 22)
        Me.TsmComChat.Text = "체크한 사용자와 채팅하기"
        '
        'TsmAllChoice
        '
        Me.TsmAllChoice.Name = "TsmAllChoice"
        Me.TsmAllChoice.Size = New System.Drawing.Size(214, 22)
        Me.TsmAllChoice.Text = "전체선택"
        '
        'TsmAllUnchioce
        '
        Me.TsmAllUnchioce.Name = "TsmAllUnchioce"
        Me.TsmAllUnchioce.Size = New System.Drawing.Size(214, 22)
        Me.TsmAllUnchioce.Text = "전체해제"
        '
        'ComboItem4
        '
        Me.ComboItem4.Text = "작성일"
        '
        'ComboItem3
        '
        Me.ComboItem3.Text = "작성자"
        '
        'ComboItem2
        '
        Me.ComboItem2.Text = "제목"
        '
        'ComboItem1
        '
        Me.ComboItem1.Text = "글번호"
        '
        'NotifyIcon
        '
        Me.NotifyIcon.BalloonTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.NotifyIcon.ContextMenuStrip = Me.CmsTrayIcon
        Me.NotifyIcon.Icon = CType(resources.GetObject("NotifyIcon.Icon"), System.Drawing.Icon)
        Me.NotifyIcon.Text = "CyvaDex"
        Me.NotifyIcon.Visible = True
        '
        'CmsTrayIcon
        '
        Me.CmsTrayIcon.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TsmTrayOpen, Me.TsmLock, Me.TsmLogout, Me.tsmSetting, Me.TsmExit})
        Me.CmsTrayIcon.Name = "ContextMenuStrip2"
        Me.CmsTrayIcon.Size = New System.Drawing.Size(123, 114)
        '
        'TsmTrayOpen
        '
        Me.TsmTrayOpen.Name = "TsmTrayOpen"
        Me.TsmTrayOpen.Size = New System.Drawing.Size(122, 22)
        Me.TsmTrayOpen.Text = "열기"
        '
        'TsmLock
        '
        Me.TsmLock.Name = "TsmLock"
        Me.TsmLock.Size = New System.Drawing.Size(122, 22)
        Me.TsmLock.Text = "잠금모드"
        Me.TsmLock.Visible = False
        '
        'TsmLogout
        '
        Me.TsmLogout.Name = "TsmLogout"
        Me.TsmLogout.Size = New System.Drawing.Size(122, 22)
        Me.TsmLogout.Text = "로그아웃"
        Me.TsmLogout.Visible = False
        '
        'tsmSetting
        '
        Me.tsmSetting.Name = "tsmSetting"
        Me.tsmSetting.Size = New System.Drawing.Size(122, 22)
        Me.tsmSetting.Text = "설정"
        '
        'TsmExit
        '
        Me.TsmExit.Name = "TsmExit"
        Me.TsmExit.Size = New System.Drawing.Size(122, 22)
        Me.TsmExit.Text = "종료"
        '
        'StyleManager1
        '
        Me.StyleManager1.ManagerColorTint = System.Drawing.Color.DarkSlateGray
        Me.StyleManager1.ManagerStyle = DevComponents.DotNetBar.eStyle.Office2010Blue
        Me.StyleManager1.MetroColorParameters = New DevComponents.DotNetBar.Metro.ColorTables.MetroColorGeneratorParameters(System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(114, Byte), Integer), CType(CType(198, Byte), Integer)))
        '
        'frmMessenger
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(584, 661)
        Me.Controls.Add(Me.Panel3)
        Me.DoubleBuffered = True
        Me.EnableGlass = False
        Me.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(600, 700)
        Me.Name = "frmMessenger"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "ClickTalk"
        Me.CmsChatlist.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.TabControlClass1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.sTabUser2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.sTabUser2.ResumeLayout(False)
        Me.TabControlPanel1.ResumeLayout(False)
        CType(Me.sprUserList1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprUserList1_현재사용중, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprUserList1_중지, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControlPanel2.ResumeLayout(False)
        CType(Me.sprUserList2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprUserList2_현재사용중, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprUserList2_중지, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.Panel10.ResumeLayout(False)
        CType(Me.SprChatlist, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SprChatlist_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.Panel9.ResumeLayout(False)
        CType(Me.TabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabControlPanel3.ResumeLayout(False)
        CType(Me.SprComList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SheetView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SheetView2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControlPanel4.ResumeLayout(False)
        CType(Me.SprComBuseo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SprComBuseo_현재사용중, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SprComBuseo_중지, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FpSpread2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SheetView5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SheetView6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel16.ResumeLayout(False)
        Me.TabPage6.ResumeLayout(False)
        CType(Me.SprComChatlist, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SprComChatlist_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        Me.Panel12.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.PnlMemoList.ResumeLayout(False)
        CType(Me.SprGongtongMemo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SprGongtongMemo_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.Panel14.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.Panel13.ResumeLayout(False)
        CType(Me.SprBuseoMemo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SprBuseoMemo_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel15.ResumeLayout(False)
        Me.CmsMemo.ResumeLayout(False)
        Me.CmsComlist.ResumeLayout(False)
        Me.CmsTrayIcon.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
