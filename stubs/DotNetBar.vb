' Stand-in for DevComponents DotNetBar (the library can't be had here): the types and members that src/ uses, on System.Windows.Forms.
Option Strict Off

Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms

Namespace Global.DevComponents.DotNetBar
  Public Class OfficeForm
    Inherits Form
    ''' <summary>
    ''' Only stored: this stub draws the plain Windows Forms frame, while DotNetBar's OfficeForm
    ''' uses these to choose how it draws its frame.
    ''' </summary>
    Public Property EnableGlass As Boolean
    Public Property EnableCustomStyle As Boolean
  End Class

  ' A borderless top-most window with a close button drawn at its top-right corner.
  Public Class Balloon
    Inherits Form
    Public Event CloseButtonClick As EventHandler
    ''' <summary>
    ''' Only stored: the stub shows the balloon at once and never animates it, unlike DotNetBar,
    ''' where AlertAnimation slides it in.
    ''' </summary>
    Public Property AlertAnimation As eAlertAnimation
    Public Property AlertAnimationDuration As Integer
    Public Property BackColor2 As Color
    Public Property BorderColor As Color
    ''' <summary>
    ''' CaptionFont and Style are only stored: every balloon here gets the same gradient, border and
    ''' drawn cross, and no caption, whatever the style.
    ''' </summary>
    Public Property CaptionFont As Font
    Public Property Style As eBallonStyle
    Public Property AutoClose As Boolean
    ' Seconds the balloon stays up when AutoClose is set.
    Public Property AutoCloseTimeOut As Integer
    Private ReadOnly _closeTimer As New System.Windows.Forms.Timer()
    Private _showWithoutFocus As Boolean

    Public Sub New()
      FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
      StartPosition = FormStartPosition.Manual
      ShowInTaskbar = False
      TopMost = True
      ResizeRedraw = True
      AddHandler _closeTimer.Tick, AddressOf CloseTimer_Tick
    End Sub

    Public Overloads Sub Show(balloonFocus As Boolean)
      _showWithoutFocus = Not balloonFocus
      Dim focused As Control = If(balloonFocus, Nothing, FocusedControl())
      Show()
      _showWithoutFocus = False
      ' Mono focuses every form it shows, so the focus is handed back.
      If focused IsNot Nothing AndAlso Not focused.IsDisposed AndAlso Not focused.Focused Then focused.Focus()
    End Sub

    Private Function FocusedControl() As Control
      For Each form As Form In Application.OpenForms
        If form IsNot Me AndAlso form.ContainsFocus Then
          Dim focused As Control = form
          While TypeOf focused Is ContainerControl AndAlso CType(focused, ContainerControl).ActiveControl IsNot Nothing
            focused = CType(focused, ContainerControl).ActiveControl
          End While
          Return focused
        End If
      Next
      Return Nothing
    End Function

    Public Sub HideBalloon()
      Hide()
    End Sub

    Protected Overrides ReadOnly Property ShowWithoutActivation As Boolean
      Get
        Return _showWithoutFocus
      End Get
    End Property

    Private ReadOnly Property CloseButtonBounds As Rectangle
      Get
        Return New Rectangle(ClientSize.Width - 18, 4, 14, 14)
      End Get
    End Property

    Protected Overrides Sub OnVisibleChanged(e As EventArgs)
      MyBase.OnVisibleChanged(e)
      _closeTimer.Stop()
      If Visible AndAlso AutoClose AndAlso AutoCloseTimeOut > 0 Then
        _closeTimer.Interval = AutoCloseTimeOut * 1000
        _closeTimer.Start()
      End If
    End Sub

    Private Sub CloseTimer_Tick(sender As Object, e As EventArgs)
      _closeTimer.Stop()
      Close()
    End Sub

    Protected Overrides Sub OnPaintBackground(e As PaintEventArgs)
      If BackColor2.IsEmpty OrElse ClientSize.Width = 0 OrElse ClientSize.Height = 0 Then
        MyBase.OnPaintBackground(e)
      Else
        Using brush As New Drawing2D.LinearGradientBrush(ClientRectangle, BackColor, BackColor2, 90.0F)
          e.Graphics.FillRectangle(brush, ClientRectangle)
        End Using
      End If
    End Sub

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
      MyBase.OnPaint(e)
      If Not BorderColor.IsEmpty Then
        Using pen As New Pen(BorderColor)
          e.Graphics.DrawRectangle(pen, 0, 0, ClientSize.Width - 1, ClientSize.Height - 1)
        End Using
      End If
      Dim box As Rectangle = CloseButtonBounds
      Using pen As New Pen(ForeColor, 2)
        e.Graphics.DrawLine(pen, box.Left + 3, box.Top + 3, box.Right - 3, box.Bottom - 3)
        e.Graphics.DrawLine(pen, box.Left + 3, box.Bottom - 3, box.Right - 3, box.Top + 3)
      End Using
    End Sub

    Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
      MyBase.OnMouseUp(e)
      If e.Button = MouseButtons.Left AndAlso CloseButtonBounds.Contains(e.Location) Then
        RaiseEvent CloseButtonClick(Me, EventArgs.Empty)
      End If
    End Sub

    Protected Overrides Sub Dispose(disposing As Boolean)
      If disposing Then _closeTimer.Dispose()
      MyBase.Dispose(disposing)
    End Sub
  End Class

  ' A Button; with SubItems, its right SubItemsExpandWidth pixels open a drop-down of the items.
  Public Class ButtonX
    Inherits Button
    Private Shared ReadOnly _toolTips As New ToolTip()
    Private _tooltip As String
    Private _textColor As Color
    Private _dropDown As ContextMenuStrip
    Private _pressedOnArrow As Boolean
    ''' <summary>
    ''' These properties, down to ImagePosition, are only stored. The stub paints a standard Button,
    ''' so no symbol glyph, colour table, shape or text alignment shows, though DotNetBar's ButtonX
    ''' draws them.
    ''' </summary>
    Public Property ColorTable As eButtonColor
    Public Property Style As eDotNetBarStyle
    Public Property Symbol As Char
    Public Property SymbolColor As Color
    Public Property SymbolSize As Single
    Public Property SymbolSet As eSymbolSet
    Public Property TextAlignment As eButtonTextAlignment
    Public Property CustomColorName As String
    Public Property Shape As RoundRectangleShapeDescriptor
    Public Property ImageFixedSize As Size
    Public Property ImagePosition As eImagePosition
    Public Property SubItems As SubItemsCollection = New SubItemsCollection()
    Public Property SubItemsExpandWidth As Integer = 14

    Public Property TextColor As Color
      Get
        Return _textColor
      End Get
      Set(value As Color)
        _textColor = value
        If Not value.IsEmpty Then ForeColor = value
      End Set
    End Property

    Public Property Tooltip As String
      Get
        Return _tooltip
      End Get
      Set(value As String)
        _tooltip = value
        _toolTips.SetToolTip(Me, value)
      End Set
    End Property

    Private ReadOnly Property ArrowBounds As Rectangle
      Get
        If SubItems.Count = 0 Then Return Rectangle.Empty
        Return New Rectangle(Width - SubItemsExpandWidth, 0, SubItemsExpandWidth, Height)
      End Get
    End Property

    Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
      _pressedOnArrow = ArrowBounds.Contains(e.Location)
      MyBase.OnMouseDown(e)
    End Sub

    Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
      MyBase.OnMouseUp(e)
      _pressedOnArrow = False
    End Sub

    Protected Overrides Sub OnClick(e As EventArgs)
      If _pressedOnArrow Then
        _pressedOnArrow = False
        ShowDropDown()
      Else
        MyBase.OnClick(e)
      End If
    End Sub

    Private Sub ShowDropDown()
      If _dropDown Is Nothing Then _dropDown = New ContextMenuStrip()
      _dropDown.Items.Clear()
      For Each item As BaseItem In SubItems
        Dim buttonItem As ButtonItem = TryCast(item, ButtonItem)
        If buttonItem IsNot Nothing Then
          _dropDown.Items.Add(buttonItem.Text, Nothing, Sub(sender, e) buttonItem.RaiseClick())
        End If
      Next
      _dropDown.Show(Me, New Point(0, Height))
    End Sub

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
      MyBase.OnPaint(e)
      Dim arrow As Rectangle = ArrowBounds
      If arrow.IsEmpty Then Return
      Dim x As Integer = arrow.Left + arrow.Width \ 2
      Dim y As Integer = arrow.Top + arrow.Height \ 2
      Using pen As New Pen(ForeColor)
        e.Graphics.DrawLine(pen, arrow.Left, arrow.Top + 4, arrow.Left, arrow.Bottom - 5)
      End Using
      Using brush As New SolidBrush(ForeColor)
        e.Graphics.FillPolygon(brush, {New Point(x - 4, y - 2), New Point(x + 4, y - 2), New Point(x, y + 2)})
      End Using
    End Sub

    Protected Overrides Sub Dispose(disposing As Boolean)
      If disposing AndAlso _dropDown IsNot Nothing Then _dropDown.Dispose()
      MyBase.Dispose(disposing)
    End Sub
  End Class

  Public Class LabelX
    Inherits Label
    Private _textAlignment As StringAlignment
    Private _textLineAlignment As StringAlignment
    ''' <summary>
    ''' Only stored, like Symbol and SymbolSize: this stub draws a plain Label, where LabelX draws
    ''' the symbol and the background style.
    ''' </summary>
    Public Property BackgroundStyle As ElementStyle = New ElementStyle()
    Public Property Symbol As Char
    Public Property SymbolSize As Single

    Public Property TextAlignment As StringAlignment
      Get
        Return _textAlignment
      End Get
      Set(value As StringAlignment)
        _textAlignment = value
        UpdateTextAlign()
      End Set
    End Property

    Public Property TextLineAlignment As StringAlignment
      Get
        Return _textLineAlignment
      End Get
      Set(value As StringAlignment)
        _textLineAlignment = value
        UpdateTextAlign()
      End Set
    End Property

    ' ContentAlignment has one bit per cell of a 3 by 3 grid, four bits per row: Near, Center, Far.
    Private Sub UpdateTextAlign()
      TextAlign = CType(1 << (CInt(_textLineAlignment) * 4 + CInt(_textAlignment)), ContentAlignment)
    End Sub
  End Class

  Public Class PanelEx
    Inherits Panel
    ''' <summary>
    ''' Only stored, like Style: this stub paints a plain Panel in BackColor, whereas PanelEx fills
    ''' and borders itself from Style's colours.
    ''' </summary>
    Public Property CanvasColor As Color
    Public Property ColorSchemeStyle As eDotNetBarStyle
    Public Property DisabledBackColor As Color
    Public Property Style As ItemStyle = New ItemStyle()
  End Class

  ' A header strip of tabs above the selected tab's AttachedControl; the other tabs' controls are hidden.
  Public Class TabControl
    Inherits Control
    Implements ISupportInitialize
    Public Event SelectedTabChanged As EventHandler(Of TabStripTabChangedEventArgs)
    Private _selectedTabIndex As Integer
    Private _fixedTabSize As Size
    Private _initializing As Boolean
    ''' <summary>
    ''' CanReorderTabs, ColorScheme, Style and TabLayoutType are only stored. Tabs here cannot be
    ''' dragged, use system colours and sit in one row with no navigation box.
    ''' </summary>
    Public Property CanReorderTabs As Boolean
    Public Property ColorScheme As TabColorScheme = New TabColorScheme()
    Public Property SelectedTabFont As Font
    Public Property Style As eTabStripStyle
    Public Property TabLayoutType As eTabLayoutType
    Public Property Tabs As TabsCollection

    Public Sub New()
      Tabs = New TabsCollection(Me)
      SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
    End Sub

    Public Sub BeginInit() Implements ISupportInitialize.BeginInit
      _initializing = True
    End Sub

    Public Sub EndInit() Implements ISupportInitialize.EndInit
      _initializing = False
      UpdateTabs()
      PerformLayout()
    End Sub

    Public Property SelectedTabIndex As Integer
      Get
        Return _selectedTabIndex
      End Get
      Set(value As Integer)
        If value = _selectedTabIndex Then Return
        _selectedTabIndex = value
        UpdateTabs()
        ' The arguments carry nothing in this stub, so a handler must read SelectedTab rather than
        ' the old and new tab that DotNetBar passes.
        If Not _initializing Then RaiseEvent SelectedTabChanged(Me, New TabStripTabChangedEventArgs())
      End Set
    End Property

    Public Property SelectedTab As TabItem
      Get
        If _selectedTabIndex >= 0 AndAlso _selectedTabIndex < Tabs.Count Then Return Tabs(_selectedTabIndex)
        Return Nothing
      End Get
      Set(value As TabItem)
        SelectedTabIndex = Tabs.IndexOf(value)
      End Set
    End Property

    ' Height of the header strip; a zero width means each tab is as wide as its text.
    Public Property FixedTabSize As Size
      Get
        Return _fixedTabSize
      End Get
      Set(value As Size)
        _fixedTabSize = value
        PerformLayout()
        Invalidate()
      End Set
    End Property

    Private ReadOnly Property HeaderHeight As Integer
      Get
        If _fixedTabSize.Height > 0 Then Return _fixedTabSize.Height
        Return Font.Height + 10
      End Get
    End Property

    Public Overrides ReadOnly Property DisplayRectangle As Rectangle
      Get
        Return New Rectangle(0, HeaderHeight, Width, Math.Max(0, Height - HeaderHeight))
      End Get
    End Property

    Private Function TabFont(index As Integer) As Font
      If index = _selectedTabIndex AndAlso SelectedTabFont IsNot Nothing Then Return SelectedTabFont
      Return Font
    End Function

    ' One header rectangle per tab, left to right; a hidden tab gets an empty one.
    Private Function HeaderBounds() As Rectangle()
      Dim bounds(Tabs.Count - 1) As Rectangle
      Dim x As Integer = 0
      For i As Integer = 0 To Tabs.Count - 1
        If Tabs(i).Visible Then
          Dim width As Integer = _fixedTabSize.Width
          If width <= 0 Then width = TextRenderer.MeasureText(If(Tabs(i).Text, ""), If(SelectedTabFont, Font)).Width + 16
          bounds(i) = New Rectangle(x, 0, width, HeaderHeight)
          x += width
        End If
      Next
      Return bounds
    End Function

    Friend Sub UpdateTabs()
      For i As Integer = 0 To Tabs.Count - 1
        Dim panel As Control = Tabs(i).AttachedControl
        If panel IsNot Nothing Then panel.Visible = (i = _selectedTabIndex AndAlso Tabs(i).Visible)
      Next
      Invalidate()
    End Sub

    ' Hiding the selected tab selects the first tab still visible.
    Friend Sub TabVisibleChanged(item As TabItem)
      If Not item.Visible AndAlso item Is SelectedTab Then
        For i As Integer = 0 To Tabs.Count - 1
          If Tabs(i).Visible Then
            SelectedTabIndex = i
            Exit For
          End If
        Next
      End If
      UpdateTabs()
    End Sub

    Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
      MyBase.OnMouseDown(e)
      Dim bounds() As Rectangle = HeaderBounds()
      For i As Integer = 0 To bounds.Length - 1
        If bounds(i).Contains(e.Location) Then
          SelectedTabIndex = i
          Exit For
        End If
      Next
    End Sub

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
      MyBase.OnPaint(e)
      Dim g As Graphics = e.Graphics
      Dim bounds() As Rectangle = HeaderBounds()
      Using border As New Pen(SystemColors.ControlDark)
        g.DrawLine(border, 0, HeaderHeight - 1, Width, HeaderHeight - 1)
        For i As Integer = 0 To Tabs.Count - 1
          If Not Tabs(i).Visible Then Continue For
          Dim r As Rectangle = bounds(i)
          If i = _selectedTabIndex Then
            g.FillRectangle(SystemBrushes.Window, r)
            g.DrawLines(border, {New Point(r.Left, r.Bottom), New Point(r.Left, r.Top), New Point(r.Right - 1, r.Top), New Point(r.Right - 1, r.Bottom)})
          Else
            r = New Rectangle(r.X, r.Y + 3, r.Width, r.Height - 4)
            g.FillRectangle(SystemBrushes.Control, r)
            g.DrawRectangle(border, r.X, r.Y, r.Width - 1, r.Height)
          End If
          TextRenderer.DrawText(g, Tabs(i).Text, TabFont(i), r, ForeColor, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis)
        Next
      End Using
    End Sub
  End Class

  Public Class TabControlPanel
    Inherits PanelEx
    Public Property TabItem As TabItem
  End Class

  Public Class BaseItem
    Inherits Component
  End Class

  Public Class TabItem
    Inherits Component
    Private _attachedControl As TabControlPanel
    Private _text As String
    Private _visible As Boolean = True
    Friend Owner As TabControl
    ''' <summary>
    ''' Only stored, like BackColor2 and BorderColor: the stub paints every tab in system colours.
    ''' </summary>
    Public Property BackColor As Color
    Public Property BackColor2 As Color
    Public Property BorderColor As Color
    Public Property Name As String

    Public Sub New()
    End Sub

    Public Sub New(container As IContainer)
      If container IsNot Nothing Then container.Add(Me)
    End Sub

    Public Property AttachedControl As TabControlPanel
      Get
        Return _attachedControl
      End Get
      Set(value As TabControlPanel)
        _attachedControl = value
        If Owner IsNot Nothing Then Owner.UpdateTabs()
      End Set
    End Property

    Public Property Text As String
      Get
        Return _text
      End Get
      Set(value As String)
        _text = value
        If Owner IsNot Nothing Then Owner.UpdateTabs()
      End Set
    End Property

    Public Property Visible As Boolean
      Get
        Return _visible
      End Get
      Set(value As Boolean)
        _visible = value
        If Owner IsNot Nothing Then Owner.TabVisibleChanged(Me)
      End Set
    End Property
  End Class

  Public Class ButtonItem
    Inherits BaseItem
    Public Event Click As EventHandler
    Public Property GlobalItem As Boolean
    Public Property Name As String
    Public Property Text As String

    Friend Sub RaiseClick()
      RaiseEvent Click(Me, EventArgs.Empty)
    End Sub
  End Class

  ' A ListBox filling the control shows the items.
  Public Class ListBoxAdv
    Inherits Control
    Private ReadOnly _list As New ListBox()
    Public Property Items As ListBoxAdvItemCollection
    Public Property AutoScroll As Boolean
    Public Property BackgroundStyle As ElementStyle = New ElementStyle()
    Public Property ContainerControlProcessDialogKey As Boolean
    Public Property DragDropSupport As Boolean
    Public Property LicenseKey As String

    Public Sub New()
      _list.Dock = DockStyle.Fill
      _list.IntegralHeight = False
      Controls.Add(_list)
      Items = New ListBoxAdvItemCollection(_list.Items)
    End Sub
  End Class

  Public Class ListBoxItem
    Inherits BaseItem
    Public Property IsSelected As Boolean
    Public Property Name As String
    Public Property Text As String
  End Class

  Public Class StyleManager
    Inherits Component
    ''' <summary>
    ''' Only stored: this stub restyles no control, while DotNetBar's StyleManager applies
    ''' ManagerStyle to the application's controls.
    ''' </summary>
    Public Property ManagerColorTint As Color
    Public Property ManagerStyle As eStyle
    Public Property MetroColorParameters As Metro.ColorTables.MetroColorGeneratorParameters

    Public Sub New()
    End Sub

    Public Sub New(container As IContainer)
      If container IsNot Nothing Then container.Add(Me)
    End Sub
  End Class

  Public Class RoundRectangleShapeDescriptor
  End Class

  Public Class TabStripTabChangedEventArgs
    Inherits EventArgs
  End Class

  Public Enum eAlertAnimation
    BottomToTop
    TopToBottom
  End Enum

  Public Enum eBallonStyle
    Office2007Alert
  End Enum

  <Flags> Public Enum eBorderSide
    Bottom = 1
    Left = 2
    Right = 4
    Top = 8
  End Enum

  Public Enum eBorderType
    SingleLine
  End Enum

  Public Enum eButtonColor
    BlueOrb
    Flat
    Magenta
    Office2007WithBackground
    OrangeWithBackground
  End Enum

  Public Enum eButtonTextAlignment
    Left
    Right
  End Enum

  Public Enum eColorSchemePart
    PanelBackground
    PanelBorder
    PanelText
  End Enum

  Public Enum eCornerType
    Square
  End Enum

  Public Enum eDotNetBarStyle
    StyleManagerControlled
    VS2005
  End Enum

  Public Enum eImagePosition
    Bottom
    Top
  End Enum

  Public Enum eStyle
    Office2010Blue
    Office2013
  End Enum

  Public Enum eSymbolSet
    Material
  End Enum

  Public Enum eTabLayoutType
    FixedWithNavigationBox
    MultiLineWithNavigationBox
  End Enum

  Public Enum eTabStripStyle
    Flat
    Office2007Document
    Office2010
    VS2005Document
  End Enum

  Public Class ColorEx
    Public Property Color As Color
    Public Property ColorSchemePart As eColorSchemePart
  End Class

  Public Class ItemStyle
    Public Property Alignment As StringAlignment
    Public Property BackColor1 As ColorEx = New ColorEx()
    Public Property BackColor2 As ColorEx = New ColorEx()
    Public Property Border As eBorderType
    Public Property BorderColor As ColorEx = New ColorEx()
    Public Property BorderSide As eBorderSide
    Public Property ForeColor As ColorEx = New ColorEx()
    Public Property GradientAngle As Integer
  End Class

  Public Class ElementStyle
    Public Property [Class] As String
    Public Property CornerType As eCornerType
  End Class

  Public Class TabColorScheme
    Public Property TabBackground As Color
    Public Property TabBackground2 As Color
    Public Property TabItemBackground As Color
  End Class

  Public Class TabsCollection
    Inherits System.Collections.ObjectModel.Collection(Of TabItem)
    Private ReadOnly _owner As TabControl

    Friend Sub New(owner As TabControl)
      _owner = owner
    End Sub

    Protected Overrides Sub InsertItem(index As Integer, item As TabItem)
      MyBase.InsertItem(index, item)
      item.Owner = _owner
      _owner.UpdateTabs()
    End Sub
  End Class

  Public Class SubItemsCollection
    Inherits System.Collections.ObjectModel.Collection(Of BaseItem)

    Public Sub AddRange(items() As BaseItem)
      For Each item As BaseItem In items
        Add(item)
      Next
    End Sub
  End Class

  Public Class ListBoxAdvItemCollection
    Private ReadOnly _items As ListBox.ObjectCollection

    Friend Sub New(items As ListBox.ObjectCollection)
      _items = items
    End Sub

    ''' <summary>
    ''' The item goes to the inner ListBox as it is. ListBoxItem does not override ToString, so the
    ''' list shows the type name rather than Text, unlike ListBoxAdv, and IsSelected is not applied.
    ''' </summary>
    Public Sub Add(item As Object)
      _items.Add(item)
    End Sub

    Public Sub Clear()
      _items.Clear()
    End Sub
  End Class
End Namespace

Namespace Global.DevComponents.DotNetBar.Controls
  Public Class TextBoxX
    Inherits TextBox
    ''' <summary>
    ''' Border, DisabledBackColor and WatermarkText are only stored: no watermark is drawn while the
    ''' box is empty, unlike TextBoxX.
    ''' </summary>
    Public Property Border As ElementStyle = New ElementStyle()
    Public Property DisabledBackColor As Color
    Public Property PreventEnterBeep As Boolean
    Public Property WatermarkText As String
  End Class

  Public Class CheckBoxX
    Inherits CheckBox
    Public Property BackgroundStyle As ElementStyle = New ElementStyle()
    Public Property Style As eDotNetBarStyle
  End Class
End Namespace

Namespace Global.DevComponents.DotNetBar.Metro.ColorTables
  Public Structure MetroColorGeneratorParameters
    Private ReadOnly _canvasColor As Color
    Private ReadOnly _baseColor As Color

    Public Sub New(canvasColor As Color, baseColor As Color)
      _canvasColor = canvasColor
      _baseColor = baseColor
    End Sub
  End Structure
End Namespace

Namespace Global.DevComponents.Editors
  Public Class ComboItem
    Inherits Component
    Public Property Text As String
  End Class
End Namespace

Namespace Global.DevComponents.Editors.ValueFormatting
  Public Class NamespaceMarker
  End Class
End Namespace
