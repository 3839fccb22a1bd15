<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmChatSo
    Inherits DevComponents.DotNetBar.OfficeForm

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmChatSo))
        Me.TabSo = New DevComponents.DotNetBar.TabControl()
        Me.TabControlPanel1 = New DevComponents.DotNetBar.TabControlPanel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.TxtSo = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.BtnExit = New DevComponents.DotNetBar.ButtonX()
        Me.BtnCancel = New DevComponents.DotNetBar.ButtonX()
        Me.BtnDelete = New DevComponents.DotNetBar.ButtonX()
        Me.BtnSave = New DevComponents.DotNetBar.ButtonX()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.TxtName = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX()
        Me.TxtCode = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.TabReg = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabControlPanel2 = New DevComponents.DotNetBar.TabControlPanel()
        Me.SprList = New FarPoint.Win.Spread.FpSpread(FarPoint.Win.Spread.LegacyBehaviors.None, resources.GetObject("TabControlPanel2.Controls"))
        Me.TabSearch = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.ChkAll = New System.Windows.Forms.CheckBox()
        Me.SprList_Sheet1 = Me.SprList.GetSheet(0)
        CType(Me.TabSo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabSo.SuspendLayout()
        Me.TabControlPanel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.TabControlPanel2.SuspendLayout()
        CType(Me.SprList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabSo
        '
        Me.TabSo.BackColor = System.Drawing.Color.White
        Me.TabSo.CanReorderTabs = True
        Me.TabSo.ColorScheme.TabBackground = System.Drawing.Color.White
        Me.TabSo.ColorScheme.TabBackground2 = System.Drawing.Color.Empty
        Me.TabSo.ColorScheme.TabItemBackground = System.Drawing.Color.White
        Me.TabSo.Controls.Add(Me.TabControlPanel2)
        Me.TabSo.Controls.Add(Me.TabControlPanel1)
        Me.TabSo.Controls.Add(Me.ChkAll)
        Me.TabSo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabSo.FixedTabSize = New System.Drawing.Size(0, 27)
        Me.TabSo.ForeColor = System.Drawing.Color.Black
        Me.TabSo.Location = New System.Drawing.Point(0, 0)
        Me.TabSo.Name = "TabSo"
        Me.TabSo.SelectedTabFont = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold)
        Me.TabSo.SelectedTabIndex = 0
        Me.TabSo.Size = New System.Drawing.Size(635, 445)
        Me.TabSo.Style = DevComponents.DotNetBar.eTabStripStyle.Office2007Document
        Me.TabSo.TabIndex = 2
        Me.TabSo.TabLayoutType = DevComponents.DotNetBar.eTabLayoutType.FixedWithNavigationBox
        Me.TabSo.Tabs.Add(Me.TabReg)
        Me.TabSo.Tabs.Add(Me.TabSearch)
        Me.TabSo.Text = "TabControl1"
        '
        'TabControlPanel1
        '
        Me.TabControlPanel1.CanvasColor = System.Drawing.Color.Transparent
        Me.TabControlPanel1.Controls.Add(Me.Panel1)
        Me.TabControlPanel1.Controls.Add(Me.Panel6)
        Me.TabControlPanel1.DisabledBackColor = System.Drawing.Color.Empty
        Me.TabControlPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel1.Location = New System.Drawing.Point(0, 32)
        Me.TabControlPanel1.Name = "TabControlPanel1"
        Me.TabControlPanel1.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel1.Size = New System.Drawing.Size(635, 413)
        Me.TabControlPanel1.Style.BackColor1.Color = System.Drawing.Color.White
        Me.TabControlPanel1.Style.BackColor2.Color = System.Drawing.Color.White
        Me.TabControlPanel1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel1.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(172, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.TabControlPanel1.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
            Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel1.Style.GradientAngle = -90
        Me.TabControlPanel1.TabIndex = 1
        Me.TabControlPanel1.TabItem = Me.TabReg
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.TxtSo)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(1, 39)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(633, 373)
        Me.Panel1.TabIndex = 7
        '
        'TxtSo
        '
        '
        '
        '
        Me.TxtSo.Border.Class = "TextBoxBorder"
        Me.TxtSo.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TxtSo.DisabledBackColor = System.Drawing.Color.White
        Me.TxtSo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TxtSo.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.TxtSo.Location = New System.Drawing.Point(0, 0)
        Me.TxtSo.Multiline = True
        Me.TxtSo.Name = "TxtSo"
        Me.TxtSo.PreventEnterBeep = True
        Me.TxtSo.Size = New System.Drawing.Size(545, 373)
        Me.TxtSo.TabIndex = 1
        Me.TxtSo.WatermarkText = "내용"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.BtnExit)
        Me.Panel2.Controls.Add(Me.BtnCancel)
        Me.Panel2.Controls.Add(Me.BtnDelete)
        Me.Panel2.Controls.Add(Me.BtnSave)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel2.Location = New System.Drawing.Point(545, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(88, 373)
        Me.Panel2.TabIndex = 73
        '
        'BtnExit
        '
        Me.BtnExit.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnExit.BackColor = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.BtnExit.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.BtnExit.CustomColorName = "MyColors1"
        Me.BtnExit.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold)
        Me.BtnExit.Location = New System.Drawing.Point(3, 144)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(80, 40)
        Me.BtnExit.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.BtnExit.Symbol = ChrW(&HF011)
        Me.BtnExit.SymbolColor = System.Drawing.Color.Red
        Me.BtnExit.SymbolSize = 14.0!
        Me.BtnExit.TabIndex = 75
        Me.BtnExit.Text = "종료(&X)"
        Me.BtnExit.TextColor = System.Drawing.Color.White
        '
        'BtnCancel
        '
        Me.BtnCancel.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnCancel.BackColor = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.BtnCancel.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.BtnCancel.CustomColorName = "MyColors1"
        Me.BtnCancel.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold)
        Me.BtnCancel.Location = New System.Drawing.Point(3, 98)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(80, 40)
        Me.BtnCancel.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.BtnCancel.Symbol = ChrW(&HF0E2)
        Me.BtnCancel.SymbolSize = 14.0!
        Me.BtnCancel.TabIndex = 74
        Me.BtnCancel.Text = "취소(&C)"
        Me.BtnCancel.TextColor = System.Drawing.Color.White
        '
        'BtnDelete
        '
        Me.BtnDelete.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnDelete.BackColor = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.BtnDelete.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.BtnDelete.CustomColorName = "MyColors1"
        Me.BtnDelete.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold)
        Me.BtnDelete.Location = New System.Drawing.Point(3, 52)
        Me.BtnDelete.Name = "BtnDelete"
        Me.BtnDelete.Size = New System.Drawing.Size(80, 40)
        Me.BtnDelete.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.BtnDelete.Symbol = ChrW(&HF014)
        Me.BtnDelete.SymbolSize = 14.0!
        Me.BtnDelete.TabIndex = 73
        Me.BtnDelete.Text = "삭제(&D)"
        Me.BtnDelete.TextColor = System.Drawing.Color.White
        '
        'BtnSave
        '
        Me.BtnSave.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnSave.BackColor = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.BtnSave.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.BtnSave.CustomColorName = "MyColors1"
        Me.BtnSave.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold)
        Me.BtnSave.Location = New System.Drawing.Point(3, 6)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(80, 40)
        Me.BtnSave.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.BtnSave.Symbol = ChrW(&HF0C7)
        Me.BtnSave.SymbolSize = 14.0!
        Me.BtnSave.TabIndex = 72
        Me.BtnSave.Text = "등록(&S)"
        Me.BtnSave.TextColor = System.Drawing.Color.White
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.White
        Me.Panel6.Controls.Add(Me.LabelX1)
        Me.Panel6.Controls.Add(Me.TxtName)
        Me.Panel6.Controls.Add(Me.LabelX4)
        Me.Panel6.Controls.Add(Me.TxtCode)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel6.Location = New System.Drawing.Point(1, 1)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(633, 38)
        Me.Panel6.TabIndex = 6
        '
        'LabelX1
        '
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.Location = New System.Drawing.Point(210, 9)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(58, 23)
        Me.LabelX1.SymbolSize = 12.0!
        Me.LabelX1.TabIndex = 74
        Me.LabelX1.Text = "약속명칭"
        '
        'TxtName
        '
        '
        '
        '
        Me.TxtName.Border.Class = "TextBoxBorder"
        Me.TxtName.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TxtName.DisabledBackColor = System.Drawing.Color.White
        Me.TxtName.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.TxtName.Location = New System.Drawing.Point(274, 9)
        Me.TxtName.Name = "TxtName"
        Me.TxtName.PreventEnterBeep = True
        Me.TxtName.Size = New System.Drawing.Size(215, 21)
        Me.TxtName.TabIndex = 73
        '
        'LabelX4
        '
        Me.LabelX4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX4.Location = New System.Drawing.Point(9, 9)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.Size = New System.Drawing.Size(58, 23)
        Me.LabelX4.SymbolSize = 12.0!
        Me.LabelX4.TabIndex = 72
        Me.LabelX4.Text = "약속코드"
        '
        'TxtCode
        '
        '
        '
        '
        Me.TxtCode.Border.Class = "TextBoxBorder"
        Me.TxtCode.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TxtCode.DisabledBackColor = System.Drawing.Color.White
        Me.TxtCode.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.TxtCode.Location = New System.Drawing.Point(73, 9)
        Me.TxtCode.Name = "TxtCode"
        Me.TxtCode.PreventEnterBeep = True
        Me.TxtCode.Size = New System.Drawing.Size(131, 21)
        Me.TxtCode.TabIndex = 1
        '
        'TabReg
        '
        Me.TabReg.AttachedControl = Me.TabControlPanel1
        Me.TabReg.BackColor = System.Drawing.Color.White
        Me.TabReg.BackColor2 = System.Drawing.Color.White
        Me.TabReg.BorderColor = System.Drawing.Color.White
        Me.TabReg.Name = "TabReg"
        Me.TabReg.Text = "등  록"
        '
        'TabControlPanel2
        '
        Me.TabControlPanel2.Controls.Add(Me.SprList)
        Me.TabControlPanel2.DisabledBackColor = System.Drawing.Color.Empty
        Me.TabControlPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel2.Location = New System.Drawing.Point(0, 32)
        Me.TabControlPanel2.Name = "TabControlPanel2"
        Me.TabControlPanel2.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel2.Size = New System.Drawing.Size(635, 413)
        Me.TabControlPanel2.Style.BackColor1.Color = System.Drawing.Color.White
        Me.TabControlPanel2.Style.BackColor2.Color = System.Drawing.Color.White
        Me.TabControlPanel2.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel2.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(172, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.TabControlPanel2.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
            Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel2.Style.GradientAngle = -90
        Me.TabControlPanel2.TabIndex = 5
        Me.TabControlPanel2.TabItem = Me.TabSearch
        '
        'SprList
        '
        Me.SprList.AccessibleDescription = "Book1, Sheet1"
        Me.SprList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SprList.Font = New System.Drawing.Font("맑은 고딕", 11.0!)
        Me.SprList.Location = New System.Drawing.Point(1, 1)
        Me.SprList.Name = "SprList"
        Me.SprList.Size = New System.Drawing.Size(633, 411)
        Me.SprList.TabIndex = 5
        '
        'TabSearch
        '
        Me.TabSearch.AttachedControl = Me.TabControlPanel2
        Me.TabSearch.BackColor = System.Drawing.Color.White
        Me.TabSearch.BackColor2 = System.Drawing.Color.White
        Me.TabSearch.BorderColor = System.Drawing.Color.White
        Me.TabSearch.Name = "TabSearch"
        Me.TabSearch.Text = "조  회"
        '
        'ChkAll
        '
        Me.ChkAll.AutoSize = True
        Me.ChkAll.Location = New System.Drawing.Point(167, 10)
        Me.ChkAll.Name = "ChkAll"
        Me.ChkAll.Size = New System.Drawing.Size(124, 16)
        Me.ChkAll.TabIndex = 9
        Me.ChkAll.Text = "약속코드 전체보기"
        Me.ChkAll.UseVisualStyleBackColor = True
        Me.ChkAll.Visible = False
        '
        'frmChatSo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(635, 445)
        Me.Controls.Add(Me.TabSo)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmChatSo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "약속코드"
        CType(Me.TabSo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabSo.ResumeLayout(False)
        Me.TabSo.PerformLayout()
        Me.TabControlPanel1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.TabControlPanel2.ResumeLayout(False)
        CType(Me.SprList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabSo As DevComponents.DotNetBar.TabControl
    Friend WithEvents TabControlPanel1 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents TabReg As DevComponents.DotNetBar.TabItem
    Friend WithEvents TabControlPanel2 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents SprList As FarPoint.Win.Spread.FpSpread
    Friend WithEvents TabSearch As DevComponents.DotNetBar.TabItem
    Friend WithEvents Panel1 As Panel
    Friend WithEvents TxtSo As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents Panel6 As Panel
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtName As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtCode As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents BtnSave As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ChkAll As CheckBox
    Friend WithEvents Panel2 As Panel
    Friend WithEvents BtnExit As DevComponents.DotNetBar.ButtonX
    Friend WithEvents BtnCancel As DevComponents.DotNetBar.ButtonX
    Friend WithEvents BtnDelete As DevComponents.DotNetBar.ButtonX
    Friend WithEvents SprList_Sheet1 As FarPoint.Win.Spread.SheetView
End Class
