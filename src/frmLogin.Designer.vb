<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLogin
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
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

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim koCulture As System.Globalization.CultureInfo = New System.Globalization.CultureInfo("ko-KR", False)
        Dim CellType11 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType12 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType13 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType14 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType15 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType16 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType17 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType18 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType19 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType20 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType21 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType22 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType23 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType24 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType25 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType26 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType27 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType28 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType29 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType30 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType31 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType32 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType33 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType34 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType35 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType36 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType37 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType38 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType39 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType40 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType41 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType42 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType43 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType44 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType45 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType46 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType47 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType48 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType49 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType50 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType51 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType52 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType53 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType54 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType55 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType56 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType57 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType58 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType59 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType60 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType61 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType62 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType63 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType64 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType65 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType66 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType67 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType68 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType69 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType70 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType71 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType72 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType73 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType74 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType75 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType76 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType77 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType78 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType79 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType80 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType81 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType82 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType83 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType84 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType85 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType86 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType87 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType88 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType89 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType90 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType91 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType92 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType93 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType94 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType95 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType96 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType97 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType98 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType99 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType100 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType101 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType102 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLogin))
        Me.Button1 = New System.Windows.Forms.Button()
        Me.spr_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.spr = New FarPoint.Win.Spread.FpSpread()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.txtPassword = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtUserID = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.BtnUserLogin = New System.Windows.Forms.Button()
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX()
        Me.txtComputerName = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.BtnComLogin = New System.Windows.Forms.Button()
        CType(Me.spr_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(919, 334)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(10, 10)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "메신저테스트" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(ID = z 로 로그인)"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'spr_Sheet1
        '
        Me.spr_Sheet1.Reset()
        Me.spr_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.spr_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.spr_Sheet1.ColumnCount = 7
        CellType11.Multiline = True
        CellType11.WordWrap = True
        Me.spr_Sheet1.Cells.Get(0, 0).CellType = CellType11
        CellType12.Multiline = True
        CellType12.WordWrap = True
        Me.spr_Sheet1.Cells.Get(0, 1).CellType = CellType12
        Me.spr_Sheet1.Cells.Get(0, 1).Tag = "1"
        Me.spr_Sheet1.Cells.Get(0, 1).Value = "2"
        CellType13.Multiline = True
        CellType13.WordWrap = True
        Me.spr_Sheet1.Cells.Get(0, 2).CellType = CellType13
        CellType14.Multiline = True
        CellType14.WordWrap = True
        Me.spr_Sheet1.Cells.Get(0, 3).CellType = CellType14
        CellType15.Multiline = True
        CellType15.WordWrap = True
        Me.spr_Sheet1.Cells.Get(0, 4).CellType = CellType15
        CellType16.Multiline = True
        CellType16.WordWrap = True
        Me.spr_Sheet1.Cells.Get(0, 5).CellType = CellType16
        CellType17.Multiline = True
        CellType17.WordWrap = True
        Me.spr_Sheet1.Cells.Get(0, 6).CellType = CellType17
        CellType18.Multiline = True
        CellType18.WordWrap = True
        Me.spr_Sheet1.Cells.Get(1, 0).CellType = CellType18
        CellType19.Multiline = True
        CellType19.WordWrap = True
        Me.spr_Sheet1.Cells.Get(1, 1).CellType = CellType19
        CellType20.Multiline = True
        CellType20.WordWrap = True
        Me.spr_Sheet1.Cells.Get(1, 2).CellType = CellType20
        CellType21.Multiline = True
        CellType21.WordWrap = True
        Me.spr_Sheet1.Cells.Get(1, 3).CellType = CellType21
        CellType22.Multiline = True
        CellType22.WordWrap = True
        Me.spr_Sheet1.Cells.Get(1, 4).CellType = CellType22
        CellType23.Multiline = True
        CellType23.WordWrap = True
        Me.spr_Sheet1.Cells.Get(1, 5).CellType = CellType23
        CellType24.Multiline = True
        CellType24.WordWrap = True
        Me.spr_Sheet1.Cells.Get(1, 6).CellType = CellType24
        CellType25.Multiline = True
        CellType25.WordWrap = True
        Me.spr_Sheet1.Cells.Get(2, 0).CellType = CellType25
        CellType26.Multiline = True
        CellType26.WordWrap = True
        Me.spr_Sheet1.Cells.Get(2, 1).CellType = CellType26
        CellType27.Multiline = True
        CellType27.WordWrap = True
        Me.spr_Sheet1.Cells.Get(2, 2).CellType = CellType27
        CellType28.Multiline = True
        CellType28.WordWrap = True
        Me.spr_Sheet1.Cells.Get(2, 3).CellType = CellType28
        CellType29.Multiline = True
        CellType29.WordWrap = True
        Me.spr_Sheet1.Cells.Get(2, 4).CellType = CellType29
        CellType30.Multiline = True
        CellType30.WordWrap = True
        Me.spr_Sheet1.Cells.Get(2, 5).CellType = CellType30
        CellType31.Multiline = True
        CellType31.WordWrap = True
        Me.spr_Sheet1.Cells.Get(2, 6).CellType = CellType31
        CellType32.Multiline = True
        CellType32.WordWrap = True
        Me.spr_Sheet1.Cells.Get(3, 0).CellType = CellType32
        CellType33.Multiline = True
        CellType33.WordWrap = True
        Me.spr_Sheet1.Cells.Get(3, 1).CellType = CellType33
        CellType34.Multiline = True
        CellType34.WordWrap = True
        Me.spr_Sheet1.Cells.Get(3, 2).CellType = CellType34
        CellType35.Multiline = True
        CellType35.WordWrap = True
        Me.spr_Sheet1.Cells.Get(3, 3).CellType = CellType35
        CellType36.Multiline = True
        CellType36.WordWrap = True
        Me.spr_Sheet1.Cells.Get(3, 4).CellType = CellType36
        CellType37.Multiline = True
        CellType37.WordWrap = True
        Me.spr_Sheet1.Cells.Get(3, 5).CellType = CellType37
        CellType38.Multiline = True
        CellType38.WordWrap = True
        Me.spr_Sheet1.Cells.Get(3, 6).CellType = CellType38
        CellType39.Multiline = True
        CellType39.WordWrap = True
        Me.spr_Sheet1.Cells.Get(4, 0).CellType = CellType39
        CellType40.Multiline = True
        CellType40.WordWrap = True
        Me.spr_Sheet1.Cells.Get(4, 1).CellType = CellType40
        CellType41.Multiline = True
        CellType41.WordWrap = True
        Me.spr_Sheet1.Cells.Get(4, 2).CellType = CellType41
        CellType42.Multiline = True
        CellType42.WordWrap = True
        Me.spr_Sheet1.Cells.Get(4, 3).CellType = CellType42
        CellType43.Multiline = True
        CellType43.WordWrap = True
        Me.spr_Sheet1.Cells.Get(4, 4).CellType = CellType43
        CellType44.Multiline = True
        CellType44.WordWrap = True
        Me.spr_Sheet1.Cells.Get(4, 5).CellType = CellType44
        CellType45.Multiline = True
        CellType45.WordWrap = True
        Me.spr_Sheet1.Cells.Get(4, 6).CellType = CellType45
        CellType46.Multiline = True
        CellType46.WordWrap = True
        Me.spr_Sheet1.Cells.Get(5, 0).CellType = CellType46
        CellType47.Multiline = True
        CellType47.WordWrap = True
        Me.spr_Sheet1.Cells.Get(5, 1).CellType = CellType47
        CellType48.Multiline = True
        CellType48.WordWrap = True
        Me.spr_Sheet1.Cells.Get(5, 2).CellType = CellType48
        CellType49.Multiline = True
        CellType49.WordWrap = True
        Me.spr_Sheet1.Cells.Get(5, 3).CellType = CellType49
        CellType50.Multiline = True
        CellType50.WordWrap = True
        Me.spr_Sheet1.Cells.Get(5, 4).CellType = CellType50
        CellType51.Multiline = True
        CellType51.WordWrap = True
        Me.spr_Sheet1.Cells.Get(5, 5).CellType = CellType51
        CellType52.Multiline = True
        CellType52.WordWrap = True
        Me.spr_Sheet1.Cells.Get(5, 6).CellType = CellType52
        CellType53.Multiline = True
        CellType53.WordWrap = True
        Me.spr_Sheet1.Cells.Get(6, 0).CellType = CellType53
        CellType54.Multiline = True
        CellType54.WordWrap = True
        Me.spr_Sheet1.Cells.Get(6, 1).CellType = CellType54
        CellType55.Multiline = True
        CellType55.WordWrap = True
        Me.spr_Sheet1.Cells.Get(6, 2).CellType = CellType55
        CellType56.Multiline = True
        CellType56.WordWrap = True
        Me.spr_Sheet1.Cells.Get(6, 3).CellType = CellType56
        CellType57.Multiline = True
        CellType57.WordWrap = True
        Me.spr_Sheet1.Cells.Get(6, 4).CellType = CellType57
        CellType58.Multiline = True
        CellType58.WordWrap = True
        Me.spr_Sheet1.Cells.Get(6, 5).CellType = CellType58
        CellType59.Multiline = True
        CellType59.WordWrap = True
        Me.spr_Sheet1.Cells.Get(6, 6).CellType = CellType59
        CellType60.Multiline = True
        CellType60.WordWrap = True
        Me.spr_Sheet1.Cells.Get(7, 0).CellType = CellType60
        CellType61.Multiline = True
        CellType61.WordWrap = True
        Me.spr_Sheet1.Cells.Get(7, 1).CellType = CellType61
        CellType62.Multiline = True
        CellType62.WordWrap = True
        Me.spr_Sheet1.Cells.Get(7, 2).CellType = CellType62
        CellType63.Multiline = True
        CellType63.WordWrap = True
        Me.spr_Sheet1.Cells.Get(7, 3).CellType = CellType63
        CellType64.Multiline = True
        CellType64.WordWrap = True
        Me.spr_Sheet1.Cells.Get(7, 4).CellType = CellType64
        CellType65.Multiline = True
        CellType65.WordWrap = True
        Me.spr_Sheet1.Cells.Get(7, 5).CellType = CellType65
        CellType66.Multiline = True
        CellType66.WordWrap = True
        Me.spr_Sheet1.Cells.Get(7, 6).CellType = CellType66
        CellType67.Multiline = True
        CellType67.WordWrap = True
        Me.spr_Sheet1.Cells.Get(8, 0).CellType = CellType67
        CellType68.Multiline = True
        CellType68.WordWrap = True
        Me.spr_Sheet1.Cells.Get(8, 1).CellType = CellType68
        CellType69.Multiline = True
        CellType69.WordWrap = True
        Me.spr_Sheet1.Cells.Get(8, 2).CellType = CellType69
        CellType70.Multiline = True
        CellType70.WordWrap = True
        Me.spr_Sheet1.Cells.Get(8, 3).CellType = CellType70
        CellType71.Multiline = True
        CellType71.WordWrap = True
        Me.spr_Sheet1.Cells.Get(8, 4).CellType = CellType71
        CellType72.Multiline = True
        CellType72.WordWrap = True
        Me.spr_Sheet1.Cells.Get(8, 5).CellType = CellType72
        CellType73.Multiline = True
        CellType73.WordWrap = True
        Me.spr_Sheet1.Cells.Get(8, 6).CellType = CellType73
        CellType74.Multiline = True
        CellType74.WordWrap = True
        Me.spr_Sheet1.Cells.Get(9, 0).CellType = CellType74
        CellType75.Multiline = True
        CellType75.WordWrap = True
        Me.spr_Sheet1.Cells.Get(9, 1).CellType = CellType75
        CellType76.Multiline = True
        CellType76.WordWrap = True
        Me.spr_Sheet1.Cells.Get(9, 2).CellType = CellType76
        CellType77.Multiline = True
        CellType77.WordWrap = True
        Me.spr_Sheet1.Cells.Get(9, 3).CellType = CellType77
        CellType78.Multiline = True
        CellType78.WordWrap = True
        Me.spr_Sheet1.Cells.Get(9, 4).CellType = CellType78
        CellType79.Multiline = True
        CellType79.WordWrap = True
        Me.spr_Sheet1.Cells.Get(9, 5).CellType = CellType79
        CellType80.Multiline = True
        CellType80.WordWrap = True
        Me.spr_Sheet1.Cells.Get(9, 6).CellType = CellType80
        CellType81.WordWrap = True
        Me.spr_Sheet1.Cells.Get(10, 0).CellType = CellType81
        CellType82.WordWrap = True
        Me.spr_Sheet1.Cells.Get(10, 1).CellType = CellType82
        CellType83.WordWrap = True
        Me.spr_Sheet1.Cells.Get(10, 2).CellType = CellType83
        CellType84.WordWrap = True
        Me.spr_Sheet1.Cells.Get(10, 3).CellType = CellType84
        CellType85.WordWrap = True
        Me.spr_Sheet1.Cells.Get(10, 4).CellType = CellType85
        CellType86.WordWrap = True
        Me.spr_Sheet1.Cells.Get(10, 5).CellType = CellType86
        CellType87.WordWrap = True
        Me.spr_Sheet1.Cells.Get(10, 6).CellType = CellType87
        CellType88.WordWrap = True
        Me.spr_Sheet1.Cells.Get(11, 0).CellType = CellType88
        CellType89.WordWrap = True
        Me.spr_Sheet1.Cells.Get(11, 1).CellType = CellType89
        CellType90.WordWrap = True
        Me.spr_Sheet1.Cells.Get(11, 2).CellType = CellType90
        CellType91.WordWrap = True
        Me.spr_Sheet1.Cells.Get(11, 3).CellType = CellType91
        CellType92.WordWrap = True
        Me.spr_Sheet1.Cells.Get(11, 4).CellType = CellType92
        CellType93.WordWrap = True
        Me.spr_Sheet1.Cells.Get(11, 5).CellType = CellType93
        CellType94.WordWrap = True
        Me.spr_Sheet1.Cells.Get(11, 6).CellType = CellType94
        CellType95.WordWrap = True
        Me.spr_Sheet1.Cells.Get(12, 0).CellType = CellType95
        CellType96.WordWrap = True
        Me.spr_Sheet1.Cells.Get(12, 1).CellType = CellType96
        CellType97.WordWrap = True
        Me.spr_Sheet1.Cells.Get(12, 2).CellType = CellType97
        CellType98.WordWrap = True
        Me.spr_Sheet1.Cells.Get(12, 3).CellType = CellType98
        CellType99.WordWrap = True
        Me.spr_Sheet1.Cells.Get(12, 4).CellType = CellType99
        CellType100.WordWrap = True
        Me.spr_Sheet1.Cells.Get(12, 5).CellType = CellType100
        CellType101.WordWrap = True
        Me.spr_Sheet1.Cells.Get(12, 6).CellType = CellType101
        Me.spr_Sheet1.Cells.Get(42, 1).ParseFormatInfo = CType(koCulture.NumberFormat.Clone(), System.Globalization.NumberFormatInfo)
        CType(Me.spr_Sheet1.Cells.Get(42, 1).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberDecimalDigits = 0
        CType(Me.spr_Sheet1.Cells.Get(42, 1).ParseFormatInfo, System.Globalization.NumberFormatInfo).NumberGroupSizes = New Integer(0) {}
        Me.spr_Sheet1.Cells.Get(42, 1).ParseFormatString = "n"
        Me.spr_Sheet1.Cells.Get(42, 1).Tag = ""
        Me.spr_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_Sheet1.ColumnFooter.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.spr_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnHeaderDefaultEnhanced"
        Me.spr_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_Sheet1.ColumnFooterSheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.spr_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerFooterDefaultEnhanced"
        Me.spr_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_Sheet1.ColumnHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.spr_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderDefaultEnhanced"
        Me.spr_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_Sheet1.Columns.Get(0).Visible = False
        CellType102.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        CellType102.DarkColor = System.Drawing.Color.White
        CellType102.Text = "취소"
        CellType102.TextColor = System.Drawing.Color.Black
        Me.spr_Sheet1.Columns.Get(6).CellType = CellType102
        Me.spr_Sheet1.Columns.Get(6).Width = 30.0!
        Me.spr_Sheet1.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_Sheet1.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.spr_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.spr_Sheet1.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_Sheet1.FilterBar.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.spr_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarDefaultEnhanced"
        Me.spr_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_Sheet1.FilterBarHeaderStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.spr_Sheet1.FilterBarHeaderStyle.Parent = "RowHeaderDefaultEnhanced"
        Me.spr_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.spr_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_Sheet1.RowHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.spr_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefaultEnhanced"
        Me.spr_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_Sheet1.SheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.spr_Sheet1.SheetCornerStyle.Parent = "CornerDefaultEnhanced"
        Me.spr_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_Sheet1.Visible = False
        Me.spr_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'spr
        '
        Me.spr.AccessibleDescription = "spr, Sheet1, Row 0, Column 0, "
        Me.spr.Location = New System.Drawing.Point(537, 623)
        Me.spr.Name = "spr"
        Me.spr.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr_Sheet1})
        Me.spr.Size = New System.Drawing.Size(10, 10)
        Me.spr.TabIndex = 1
        Me.spr.Visible = False
        Me.spr.ActiveSheetIndex = -1
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(919, 486)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(10, 10)
        Me.Button2.TabIndex = 2
        Me.Button2.Text = "메신저테스트" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(ID = abc 로 로그인)"
        Me.Button2.UseVisualStyleBackColor = True
        Me.Button2.Visible = False
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(354, 624)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(10, 10)
        Me.Button3.TabIndex = 3
        Me.Button3.Text = "GetLastNonEmptyRow(NonEmptyItemFlag.Data"
        Me.Button3.UseVisualStyleBackColor = True
        Me.Button3.Visible = False
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(354, 679)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(10, 10)
        Me.Button4.TabIndex = 4
        Me.Button4.Text = "Button4"
        Me.Button4.UseVisualStyleBackColor = True
        Me.Button4.Visible = False
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(354, 709)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(10, 10)
        Me.Button5.TabIndex = 5
        Me.Button5.Text = "Button5"
        Me.Button5.UseVisualStyleBackColor = True
        Me.Button5.Visible = False
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(354, 739)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(10, 10)
        Me.Button6.TabIndex = 6
        Me.Button6.Text = "Button6"
        Me.Button6.UseVisualStyleBackColor = True
        Me.Button6.Visible = False
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(354, 769)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(10, 10)
        Me.Button7.TabIndex = 7
        Me.Button7.Text = "Button7"
        Me.Button7.UseVisualStyleBackColor = True
        Me.Button7.Visible = False
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(919, 383)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(10, 10)
        Me.Button8.TabIndex = 8
        Me.Button8.Text = "메신저테스트" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(ID = userA 로 로그인)"
        Me.Button8.UseVisualStyleBackColor = True
        Me.Button8.Visible = False
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(919, 432)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(10, 10)
        Me.Button9.TabIndex = 9
        Me.Button9.Text = "메신저테스트" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(ID = userB 로 로그인)"
        Me.Button9.UseVisualStyleBackColor = True
        Me.Button9.Visible = False
        '
        'Button10
        '
        Me.Button10.Location = New System.Drawing.Point(354, 798)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(10, 10)
        Me.Button10.TabIndex = 10
        Me.Button10.Text = "Button10"
        Me.Button10.UseVisualStyleBackColor = True
        Me.Button10.Visible = False
        '
        'txtPassword
        '
        Me.txtPassword.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtPassword.Border.Class = "TextBoxBorder"
        Me.txtPassword.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtPassword.DisabledBackColor = System.Drawing.Color.White
        Me.txtPassword.ForeColor = System.Drawing.Color.Black
        Me.txtPassword.Location = New System.Drawing.Point(89, 39)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.PreventEnterBeep = True
        Me.txtPassword.Size = New System.Drawing.Size(227, 21)
        Me.txtPassword.TabIndex = 2
        '
        'txtUserID
        '
        Me.txtUserID.BackColor = System.Drawing.Color.White
        '
        '
        '
        Me.txtUserID.Border.Class = "TextBoxBorder"
        Me.txtUserID.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtUserID.DisabledBackColor = System.Drawing.Color.White
        Me.txtUserID.ForeColor = System.Drawing.Color.Black
        Me.txtUserID.Location = New System.Drawing.Point(89, 12)
        Me.txtUserID.Name = "txtUserID"
        Me.txtUserID.PreventEnterBeep = True
        Me.txtUserID.Size = New System.Drawing.Size(227, 21)
        Me.txtUserID.TabIndex = 1
        '
        'LabelX2
        '
        '
        '
        '
        Me.LabelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX2.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.LabelX2.ForeColor = System.Drawing.Color.White
        Me.LabelX2.Location = New System.Drawing.Point(8, 42)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(75, 18)
        Me.LabelX2.TabIndex = 8
        Me.LabelX2.Text = "비밀번호"
        Me.LabelX2.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'LabelX1
        '
        '
        '
        '
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.LabelX1.ForeColor = System.Drawing.Color.White
        Me.LabelX1.Location = New System.Drawing.Point(8, 16)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(75, 14)
        Me.LabelX1.TabIndex = 7
        Me.LabelX1.Text = "아이디"
        Me.LabelX1.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'BtnUserLogin
        '
        Me.BtnUserLogin.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.BtnUserLogin.Location = New System.Drawing.Point(8, 117)
        Me.BtnUserLogin.Name = "BtnUserLogin"
        Me.BtnUserLogin.Size = New System.Drawing.Size(308, 40)
        Me.BtnUserLogin.TabIndex = 3
        Me.BtnUserLogin.Text = "사용자 로그인"
        Me.BtnUserLogin.UseVisualStyleBackColor = True
        '
        'LabelX4
        '
        '
        '
        '
        Me.LabelX4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX4.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.LabelX4.ForeColor = System.Drawing.Color.White
        Me.LabelX4.Location = New System.Drawing.Point(8, 69)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.Size = New System.Drawing.Size(75, 18)
        Me.LabelX4.TabIndex = 9
        Me.LabelX4.Text = "컴퓨터이름"
        Me.LabelX4.TextAlignment = System.Drawing.StringAlignment.Far
        '
        'txtComputerName
        '
        Me.txtComputerName.BackColor = System.Drawing.Color.LightGray
        '
        '
        '
        Me.txtComputerName.Border.Class = "TextBoxBorder"
        Me.txtComputerName.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtComputerName.DisabledBackColor = System.Drawing.Color.White
        Me.txtComputerName.Enabled = False
        Me.txtComputerName.ForeColor = System.Drawing.Color.Black
        Me.txtComputerName.Location = New System.Drawing.Point(89, 66)
        Me.txtComputerName.Name = "txtComputerName"
        Me.txtComputerName.PreventEnterBeep = True
        Me.txtComputerName.Size = New System.Drawing.Size(227, 21)
        Me.txtComputerName.TabIndex = 22
        '
        'BtnComLogin
        '
        Me.BtnComLogin.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.BtnComLogin.Location = New System.Drawing.Point(8, 163)
        Me.BtnComLogin.Name = "BtnComLogin"
        Me.BtnComLogin.Size = New System.Drawing.Size(308, 40)
        Me.BtnComLogin.TabIndex = 4
        Me.BtnComLogin.Text = "컴퓨터 로그인"
        Me.BtnComLogin.UseVisualStyleBackColor = True
        '
        'Form2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(59, Byte), Integer), CType(CType(81, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(324, 214)
        Me.Controls.Add(Me.BtnComLogin)
        Me.Controls.Add(Me.txtComputerName)
        Me.Controls.Add(Me.LabelX4)
        Me.Controls.Add(Me.Button10)
        Me.Controls.Add(Me.LabelX1)
        Me.Controls.Add(Me.LabelX2)
        Me.Controls.Add(Me.Button9)
        Me.Controls.Add(Me.BtnUserLogin)
        Me.Controls.Add(Me.Button8)
        Me.Controls.Add(Me.txtUserID)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.txtPassword)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.spr)
        Me.Controls.Add(Me.Button1)
        Me.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "CyvaDex"
        CType(Me.spr_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents spr_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents spr As FarPoint.Win.Spread.FpSpread
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents txtPassword As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtUserID As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents BtnUserLogin As System.Windows.Forms.Button
    Friend WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtComputerName As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents BtnComLogin As System.Windows.Forms.Button
End Class
