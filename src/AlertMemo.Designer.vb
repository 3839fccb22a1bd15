<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AlertMemo
    Inherits DevComponents.DotNetBar.Balloon

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents LblText As DevComponents.DotNetBar.LabelX
    Friend WithEvents PicAlrim As System.Windows.Forms.PictureBox
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Panel2 As Panel

    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오. 
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AlertMemo))
        Me.LblText = New DevComponents.DotNetBar.LabelX()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.PicAlrim = New System.Windows.Forms.PictureBox()
        Me.Panel1.SuspendLayout()
        CType(Me.PicAlrim, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LblText
        '
        Me.LblText.BackColor = System.Drawing.Color.Transparent
        Me.LblText.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LblText.Location = New System.Drawing.Point(73, 3)
        Me.LblText.Name = "LblText"
        Me.LblText.Size = New System.Drawing.Size(180, 81)
        Me.LblText.TabIndex = 12
        Me.LblText.Text = "새로운 메모가 작성되었습니다."
        Me.LblText.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(253, 87)
        Me.Panel1.TabIndex = 14
        '
        'Panel2
        '
        Me.Panel2.Location = New System.Drawing.Point(248, 21)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(25, 66)
        Me.Panel2.TabIndex = 15
        '
        'PicAlrim
        '
        Me.PicAlrim.BackColor = System.Drawing.Color.Transparent
        Me.PicAlrim.Image = My.Resources.Resources._001
        Me.PicAlrim.InitialImage = My.Resources.Resources.talkPlus
        Me.PicAlrim.Location = New System.Drawing.Point(4, 12)
        Me.PicAlrim.Name = "PicAlrim"
        Me.PicAlrim.Size = New System.Drawing.Size(67, 66)
        Me.PicAlrim.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicAlrim.TabIndex = 13
        Me.PicAlrim.TabStop = False
        '
        'AlertMemo
        '
        Me.AlertAnimation = DevComponents.DotNetBar.eAlertAnimation.TopToBottom
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CaptionFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ClientSize = New System.Drawing.Size(273, 87)
        Me.Controls.Add(Me.LblText)
        Me.Controls.Add(Me.PicAlrim)
        Me.Controls.Add(Me.Panel1)
        Me.ForeColor = System.Drawing.Color.Black
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(0, 0)
        Me.Name = "AlertMemo"
        Me.Style = DevComponents.DotNetBar.eBallonStyle.Office2007Alert
        Me.Panel1.ResumeLayout(False)
        CType(Me.PicAlrim, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
