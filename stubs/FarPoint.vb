' Stand-in for FarPoint Spread (the library can't be had here): the types and members that src/ uses, on System.Windows.Forms.
' Written from the callers in src/. The sheet model (SheetView, Cells, Rows, Columns) and the FpSpread control behave
' as the code relies on; skins, named styles, renderers, scroll-bar looks, grid-line styles and the tab strip only
' hold their value.
Option Strict Off

Imports System.Collections.Generic
Imports System.Drawing
Imports System.Windows.Forms
Imports FarPoint.Win.Spread.CellType

Namespace Global.FarPoint.Win.Spread
  ''' <summary>
  ''' The grid control. It draws its active sheet (column header, optional row header, the rows from the top row down,
  ''' spans, check boxes, buttons and images) with a vertical and a horizontal scroll bar, and turns mouse input into
  ''' CellClick, CellDoubleClick, ButtonClicked, LeaveCell, SelectionChanged and TopChange.
  ''' </summary>
  Public Class FpSpread
    Inherits System.Windows.Forms.Control
    Implements System.ComponentModel.ISupportInitialize

    Private Enum HitArea
      None
      Header
      Cell
      RowHeader
    End Enum

    ''' <summary>
    ''' Fixed: RowHeader.Columns widths are never read, whereas Spread sizes the row header from
    ''' them.
    ''' </summary>
    Private Const RowHeaderWidth As Integer = 40
    Private ReadOnly _sheets As SheetViewCollection
    Private ReadOnly _namedStyles As New NamedStyleCollection
    Private ReadOnly _vBar As New VScrollBar With {.Visible = False, .TabStop = False}
    Private ReadOnly _hBar As New HScrollBar With {.Visible = False, .TabStop = False}
    Private _activeSheetIndex As Integer
    Private _vPolicy As ScrollBarPolicy = ScrollBarPolicy.AsNeeded
    Private _hPolicy As ScrollBarPolicy = ScrollBarPolicy.AsNeeded
    ' Layout of the active sheet, rebuilt lazily after the model changes: the shown rows, the data area (without
    ' headers and scroll bars), the place of the top row among the shown rows, and the horizontal offset in pixels.
    Private _layoutDirty As Boolean = True
    Private ReadOnly _shownRows As New List(Of Integer)
    Private _view As Rectangle
    Private _topRow As Integer
    Private _topIndex As Integer
    Private _maxTop As Integer
    Private _left As Integer
    Private _settingBars As Boolean
    Private _normalCursor As Cursor = Cursors.Default
    Private _lockedCursor As Cursor = Cursors.Default

    Public Sub New()
      SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.UserPaint Or ControlStyles.ResizeRedraw, True)
      _sheets = New SheetViewCollection(Me)
      AddHandler _vBar.ValueChanged, AddressOf VBarChanged
      AddHandler _hBar.ValueChanged, AddressOf HBarChanged
      MyBase.Controls.Add(_vBar)
      MyBase.Controls.Add(_hBar)
    End Sub

    ''' <summary>
    ''' Builds one sheet from a resource string: one column per line as "tag|label|width|visible" (width and visible optional). Each such
    ''' column gets a wrapping text cell type. Nothing (or an empty string) gives one empty sheet.
    ''' </summary>
    Public Sub New(legacy As LegacyBehaviors, resource As Object)
      Me.New()
      Dim sheet As New SheetView
      Dim text As String = If(TryCast(resource, String), "")
      For Each line In text.Split({ControlChars.Cr, ControlChars.Lf}, StringSplitOptions.RemoveEmptyEntries)
        Dim f = line.Trim().Split("|"c)
        If f.Length < 2 Then Continue For
        sheet.ColumnCount += 1
        With sheet.Columns(sheet.ColumnCount - 1)
          .Tag = f(0).Trim()
          .Label = f(1).Trim()
          If f.Length > 2 AndAlso Val(f(2)) > 0 Then .Width = CSng(Val(f(2)))
          If f.Length > 3 Then .Visible = CBool(f(3).Trim())
          .CellType = New TextCellType With {.Multiline = True, .WordWrap = True}
        End With
      Next
      _sheets.AddRange({sheet})
    End Sub

    Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
    End Sub

    Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
      Relayout()
    End Sub

    Public Event CellClick As EventHandler(Of CellClickEventArgs)
    Public Event CellDoubleClick As EventHandler(Of CellClickEventArgs)
    Public Event ButtonClicked As EventHandler(Of EditorNotifyEventArgs)
    Public Event LeaveCell As EventHandler(Of LeaveCellEventArgs)
    Public Event SelectionChanged As EventHandler(Of SelectionChangedEventArgs)
    Public Event TopChange As EventHandler(Of TopChangeEventArgs)

    Public ReadOnly Property Sheets As FarPoint.Win.Spread.SheetViewCollection
      Get
        Return _sheets
      End Get
    End Property

    ''' <summary>An index outside the sheets (the designers set -1 or set it before adding sheets) means sheet 0.</summary>
    Public Property ActiveSheetIndex As Integer
      Get
        Return If(_activeSheetIndex >= 0 AndAlso _activeSheetIndex < _sheets.Count, _activeSheetIndex, 0)
      End Get
      Set(value As Integer)
        _activeSheetIndex = value
        SheetsChanged()
      End Set
    End Property

    Public Property ActiveSheet As FarPoint.Win.Spread.SheetView
      Get
        Return If(_sheets.Count = 0, Nothing, _sheets(ActiveSheetIndex))
      End Get
      Set(value As FarPoint.Win.Spread.SheetView)
        ActiveSheetIndex = _sheets.IndexOf(value)
      End Set
    End Property

    Public Function GetSheet(index As Integer) As FarPoint.Win.Spread.SheetView
      Return _sheets(index)
    End Function

    Public Property HorizontalScrollBarPolicy As FarPoint.Win.Spread.ScrollBarPolicy
      Get
        Return _hPolicy
      End Get
      Set(value As FarPoint.Win.Spread.ScrollBarPolicy)
        _hPolicy = value
        Relayout()
      End Set
    End Property

    Public Property VerticalScrollBarPolicy As FarPoint.Win.Spread.ScrollBarPolicy
      Get
        Return _vPolicy
      End Get
      Set(value As FarPoint.Win.Spread.ScrollBarPolicy)
        _vPolicy = value
        Relayout()
      End Set
    End Property

    Public ReadOnly Property NamedStyles As FarPoint.Win.Spread.NamedStyleCollection
      Get
        Return _namedStyles
      End Get
    End Property

    Public Property TabStrip As FarPoint.Win.Spread.SheetTabStrip = New SheetTabStrip
    Public Property TabStripInsertTab As Boolean
    Public Property TabStripPolicy As FarPoint.Win.Spread.TabStripPolicy
    Public Property TabStripRatio As Double
    Public Property TextTipAppearance As FarPoint.Win.Spread.TipAppearance
    Public Property HorizontalScrollBar As FarPoint.Win.Spread.SpreadScrollBar = New SpreadScrollBar
    Public Property VerticalScrollBar As FarPoint.Win.Spread.SpreadScrollBar = New SpreadScrollBar
    Public Property Skin As FarPoint.Win.Spread.SpreadSkin
    ''' <summary>
    ''' Only stored: the stub draws no border around the control, unlike Spread, which draws the
    ''' chosen border style.
    ''' </summary>
    Public Property BorderStyle As System.Windows.Forms.BorderStyle

    ''' <summary>
    ''' The body is empty, so no viewport or active cell changes, where Spread makes the given
    ''' viewport active.
    ''' </summary>
    Public Sub SetActiveViewport(rowViewportIndex As Integer, activeRowIndex As Integer, activeColumnIndex As Integer)
    End Sub

    ''' <summary>Scrolls so that the given row (or the next shown one) is on top, as far as the rows allow.</summary>
    Public Sub SetViewportTopRow(rowViewportIndex As Integer, value As Integer)
      EnsureLayout()
      Dim k = _shownRows.BinarySearch(value)
      SetTop(If(k < 0, Not k, k))
    End Sub

    Public Function GetViewportTopRow(rowViewportIndex As Integer) As Integer
      EnsureLayout()
      Return If(_shownRows.Count = 0, 0, _shownRows(_topIndex))
    End Function

    ''' <summary>The data cell under a point of the control (the first cell of a span); Row and Column are -1 elsewhere.</summary>
    Public Function GetCellFromPixel(rowViewportIndex As Integer, columnViewportIndex As Integer, x As Integer, y As Integer) As FarPoint.Win.Spread.Model.CellRange
      Dim r, c As Integer
      If HitTest(x, y, r, c) <> HitArea.Cell Then r = -1 : c = -1
      Return New Model.CellRange With {.Row = r, .Column = c}
    End Function

    ''' <summary>The cursor shown over unlocked (Normal) or locked (LockedCell) data cells.</summary>
    Public Sub SetCursor(type As CursorType, cursor As System.Windows.Forms.Cursor)
      If type = CursorType.LockedCell Then _lockedCursor = cursor Else _normalCursor = cursor
    End Sub

    ' ---- model notifications and layout ----

    Friend Sub SheetsChanged()
      _topRow = 0
      _left = 0
      Relayout()
    End Sub

    Friend Sub ModelChanged(sheet As SheetView, layout As Boolean)
      If sheet IsNot ActiveSheet Then Return
      If layout Then _layoutDirty = True
      Invalidate()
    End Sub

    Private Sub Relayout()
      _layoutDirty = True
      Invalidate()
    End Sub

    Protected Overrides Sub OnSizeChanged(e As EventArgs)
      _layoutDirty = True
      MyBase.OnSizeChanged(e)
    End Sub

    Private Shared Function RowHeight(sheet As SheetView, r As Integer) As Integer
      Return Math.Max(0, CInt(sheet.Rows(r).Height))
    End Function

    Private Shared Function ColWidth(sheet As SheetView, c As Integer) As Integer
      Dim col = sheet.Columns(c)
      Return If(col.Visible, Math.Max(0, CInt(col.Width)), 0)
    End Function

    ''' <summary>Works out the shown rows, the data area, the scroll bars and the clamped top row and left offset.</summary>
    Private Sub EnsureLayout()
      If Not _layoutDirty Then Return
      _layoutDirty = False
      _shownRows.Clear()
      Dim sheet = ActiveSheet
      Dim contentW = 0, contentH = 0, fixedW = 0, fixedH = 0
      If sheet IsNot Nothing Then
        For r = 0 To sheet.RowCount - 1
          If sheet.Rows(r).Visible Then
            _shownRows.Add(r)
            contentH += RowHeight(sheet, r)
          End If
        Next
        For c = 0 To sheet.ColumnCount - 1
          contentW += ColWidth(sheet, c)
        Next
        If sheet.ColumnHeader.Visible Then fixedH = Math.Max(0, CInt(sheet.ColumnHeader.Rows(0).Height))
        If sheet.RowHeader.Visible Then fixedW = RowHeaderWidth
      End If
      Dim bw = SystemInformation.VerticalScrollBarWidth, bh = SystemInformation.HorizontalScrollBarHeight
      Dim size = ClientSize
      Dim needV = _vPolicy = ScrollBarPolicy.Always OrElse (_vPolicy = ScrollBarPolicy.AsNeeded AndAlso fixedH + contentH > size.Height)
      Dim needH = _hPolicy = ScrollBarPolicy.Always OrElse (_hPolicy = ScrollBarPolicy.AsNeeded AndAlso fixedW + contentW > size.Width - If(needV, bw, 0))
      If needH AndAlso Not needV AndAlso _vPolicy = ScrollBarPolicy.AsNeeded AndAlso fixedH + contentH > size.Height - bh Then needV = True
      _view = New Rectangle(fixedW, fixedH, Math.Max(0, size.Width - fixedW - If(needV, bw, 0)), Math.Max(0, size.Height - fixedH - If(needH, bh, 0)))

      ' How many rows fit at the bottom decides the last top row, so the last row can sit at the bottom edge.
      Dim fit = 0, sum = 0
      For k = _shownRows.Count - 1 To 0 Step -1
        sum += RowHeight(sheet, _shownRows(k))
        If sum > _view.Height Then Exit For
        fit += 1
      Next
      fit = Math.Max(fit, 1)
      _maxTop = Math.Max(0, _shownRows.Count - fit)
      Dim t = _shownRows.BinarySearch(_topRow)
      _topIndex = Math.Max(0, Math.Min(If(t < 0, Not t, t), _maxTop))
      _topRow = If(_shownRows.Count = 0, 0, _shownRows(_topIndex))
      _left = Math.Max(0, Math.Min(_left, contentW - Math.Max(1, _view.Width)))

      _settingBars = True
      _vBar.SetBounds(size.Width - bw, 0, bw, Math.Max(0, size.Height - If(needH, bh, 0)))
      _vBar.Minimum = 0
      _vBar.LargeChange = fit
      _vBar.Maximum = Math.Max(0, _shownRows.Count - 1)
      _vBar.Value = _topIndex
      _vBar.Enabled = _maxTop > 0
      _vBar.Visible = needV
      _hBar.SetBounds(0, size.Height - bh, Math.Max(0, size.Width - If(needV, bw, 0)), bh)
      _hBar.Minimum = 0
      _hBar.SmallChange = 20
      _hBar.LargeChange = Math.Max(1, Math.Min(_view.Width, contentW))
      _hBar.Maximum = Math.Max(0, contentW - 1)
      _hBar.Value = _left
      _hBar.Enabled = contentW > _view.Width
      _hBar.Visible = needH
      _settingBars = False
    End Sub

    ''' <summary>Makes the shown row at the given place the top row; raises TopChange when it changes.</summary>
    Private Sub SetTop(index As Integer)
      EnsureLayout()
      If _shownRows.Count = 0 Then Return
      index = Math.Max(0, Math.Min(index, _maxTop))
      If index = _topIndex Then Return
      _topIndex = index
      _topRow = _shownRows(index)
      _settingBars = True
      _vBar.Value = index
      _settingBars = False
      Invalidate()
      RaiseEvent TopChange(Me, New TopChangeEventArgs)
    End Sub

    Private Sub VBarChanged(sender As Object, e As EventArgs)
      If Not _settingBars Then SetTop(_vBar.Value)
    End Sub

    Private Sub HBarChanged(sender As Object, e As EventArgs)
      If _settingBars Then Return
      _left = _hBar.Value
      Invalidate()
    End Sub

    ' ---- mouse ----

    ''' <summary>Finds what lies under a point. Row and column are -1 where they don't apply; a data cell gives the first cell of its span.</summary>
    Private Function HitTest(x As Integer, y As Integer, ByRef row As Integer, ByRef col As Integer) As HitArea
      EnsureLayout()
      row = -1
      col = -1
      Dim sheet = ActiveSheet
      If sheet Is Nothing OrElse x >= _view.Right OrElse y >= _view.Bottom Then Return HitArea.None
      If x >= _view.Left Then
        Dim cx = _view.Left - _left
        For c = 0 To sheet.ColumnCount - 1
          Dim w = ColWidth(sheet, c)
          If x < cx + w Then col = c : Exit For
          cx += w
        Next
        If col < 0 Then Return HitArea.None
      End If
      If y < _view.Top Then Return If(col >= 0, HitArea.Header, HitArea.None)
      Dim cy = _view.Top
      For k = _topIndex To _shownRows.Count - 1
        Dim h = RowHeight(sheet, _shownRows(k))
        If y < cy + h Then row = _shownRows(k) : Exit For
        cy += h
      Next
      If row < 0 Then Return HitArea.None
      If col < 0 Then Return HitArea.RowHeader
      col = sheet.AnchorColumn(row, col)
      Return HitArea.Cell
    End Function

    ''' <summary>
    ''' A press on a data cell makes it active (LeaveCell, then SelectionChanged, when the row changes) and raises
    ''' CellClick; a left press on a check-box or button cell then raises ButtonClicked and flips a check box.
    ''' A press on a column header raises CellClick with Row -1 and ColumnHeader True. The second press of a
    ''' double click raises no CellClick; OnMouseDoubleClick raises CellDoubleClick.
    ''' </summary>
    Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
      MyBase.OnMouseDown(e)
      If CanFocus Then Focus()
      Dim sheet = ActiveSheet
      Dim r, c As Integer
      Select Case HitTest(e.X, e.Y, r, c)
        Case HitArea.Header
          If e.Clicks = 1 Then RaiseEvent CellClick(Me, New CellClickEventArgs With {.Row = -1, .Column = c, .Button = e.Button, .ColumnHeader = True})
        Case HitArea.RowHeader
          MoveActive(sheet, r, Math.Max(0, sheet.ActiveColumnIndex))
        Case HitArea.Cell
          If e.Clicks = 1 Then
            MoveActive(sheet, r, c)
            RaiseEvent CellClick(Me, New CellClickEventArgs With {.Row = r, .Column = c, .Button = e.Button})
          End If
          If e.Button = MouseButtons.Left Then PressCell(sheet, r, c)
      End Select
    End Sub

    ''' <summary>
    ''' Only raises the event: no cell editor opens here, where Spread starts editing an editable
    ''' cell on a double click.
    ''' </summary>
    Protected Overrides Sub OnMouseDoubleClick(e As MouseEventArgs)
      MyBase.OnMouseDoubleClick(e)
      Dim r, c As Integer
      Dim area = HitTest(e.X, e.Y, r, c)
      If area = HitArea.Header OrElse area = HitArea.Cell Then
        RaiseEvent CellDoubleClick(Me, New CellClickEventArgs With {.Row = r, .Column = c, .Button = e.Button, .ColumnHeader = area = HitArea.Header})
      End If
    End Sub

    Protected Overrides Sub OnMouseWheel(e As MouseEventArgs)
      MyBase.OnMouseWheel(e)
      SetTop(_topIndex - Math.Sign(e.Delta) * 3)
    End Sub

    Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
      MyBase.OnMouseMove(e)
      Dim r, c As Integer
      Dim locked = HitTest(e.X, e.Y, r, c) = HitArea.Cell AndAlso ActiveSheet.Cells(r, c).IsLocked(ActiveSheet.Columns(c))
      Dim wanted = If(locked, _lockedCursor, _normalCursor)
      If Cursor IsNot wanted Then Cursor = wanted
    End Sub

    ''' <summary>
    ''' Only a mouse press moves the active cell in this stub. Arrow keys and Tab do nothing, unlike
    ''' Spread, which moves the active cell with them.
    ''' </summary>
    Private Sub MoveActive(sheet As SheetView, r As Integer, c As Integer)
      If r = sheet.ActiveRowIndex Then
        sheet.ActiveColumnIndex = c
        Return
      End If
      RaiseEvent LeaveCell(Me, New LeaveCellEventArgs)
      sheet.ActiveRowIndex = r
      sheet.ActiveColumnIndex = c
      RaiseEvent SelectionChanged(Me, New SelectionChangedEventArgs)
    End Sub

    ''' <summary>ButtonClicked runs while a check box still holds its old value; the value flips afterwards.</summary>
    Private Sub PressCell(sheet As SheetView, r As Integer, c As Integer)
      Dim cell = sheet.Cells(r, c)
      Dim ct = If(cell.CellType, sheet.Columns(c).CellType)
      If Not (TypeOf ct Is CheckBoxCellType OrElse TypeOf ct Is ButtonCellType) Then Return
      MoveActive(sheet, r, c)
      Dim old = cell.Value
      RaiseEvent ButtonClicked(Me, New EditorNotifyEventArgs With {.Row = r, .Column = c})
      If TypeOf ct Is CheckBoxCellType Then cell.Value = Not IsChecked(old)
    End Sub

    Friend Shared Function IsChecked(value As Object) As Boolean
      If value Is Nothing OrElse TypeOf value Is DBNull Then Return False
      Try
        Return CBool(value)
      Catch ex As Exception
        Return False
      End Try
    End Function

    ' ---- painting ----

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
      EnsureLayout()
      Dim g = e.Graphics
      g.Clear(SystemColors.Window)
      Dim sheet = ActiveSheet
      If sheet IsNot Nothing Then
        Dim y = _view.Top
        For k = _topIndex To _shownRows.Count - 1
          If y >= _view.Bottom Then Exit For
          Dim r = _shownRows(k)
          Dim h = RowHeight(sheet, r)
          If h > 0 Then
            PaintRow(g, sheet, r, y, h)
            If _view.Left > 0 Then PaintHeader(g, New Rectangle(0, y, _view.Left, h), New Rectangle(0, _view.Top, _view.Left, _view.Height), CStr(r + 1))
          End If
          y += h
        Next
        If _view.Top > 0 Then
          Dim x = _view.Left - _left
          For c = 0 To sheet.ColumnCount - 1
            Dim w = ColWidth(sheet, c)
            If w > 0 Then PaintHeader(g, New Rectangle(x, 0, w, _view.Top), New Rectangle(_view.Left, 0, _view.Width, _view.Top), sheet.Columns(c).Label)
            x += w
          Next
          If _view.Left > 0 Then PaintHeader(g, New Rectangle(0, 0, _view.Left, _view.Top), New Rectangle(0, 0, _view.Left, _view.Top), "")
        End If
      End If
      MyBase.OnPaint(e)
    End Sub

    Private Sub PaintHeader(g As Graphics, rc As Rectangle, clip As Rectangle, text As String)
      g.SetClip(clip)
      Using b As New SolidBrush(Color.FromArgb(240, 240, 240)), p As New Pen(Color.FromArgb(200, 200, 200))
        g.FillRectangle(b, rc)
        g.DrawLine(p, rc.Right - 1, rc.Top, rc.Right - 1, rc.Bottom - 1)
        g.DrawLine(p, rc.Left, rc.Bottom - 1, rc.Right - 1, rc.Bottom - 1)
      End Using
      TextRenderer.DrawText(g, text, Font, rc, SystemColors.ControlText, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter Or TextFormatFlags.SingleLine Or TextFormatFlags.NoPrefix Or TextFormatFlags.EndEllipsis)
      g.ResetClip()
    End Sub

    ''' <summary>Paints one row; a cell with ColumnSpan n covers the next n - 1 columns, hidden ones taking no room.</summary>
    Private Sub PaintRow(g As Graphics, sheet As SheetView, r As Integer, y As Integer, h As Integer)
      Dim rw = sheet.Rows(r)
      Dim x = _view.Left - _left
      Dim skipTo = 0
      For c = 0 To sheet.ColumnCount - 1
        Dim w = ColWidth(sheet, c)
        If c >= skipTo Then
          Dim cell = rw.Peek(c)
          Dim span = If(cell Is Nothing, 1, Math.Max(1, cell.ColumnSpan))
          skipTo = c + span
          Dim sw = 0
          For k = c To Math.Min(c + span, sheet.ColumnCount) - 1
            sw += ColWidth(sheet, k)
          Next
          If sw > 0 AndAlso x < _view.Right AndAlso x + sw > _view.Left Then
            Dim rc As New Rectangle(x, y, sw, h)
            g.SetClip(Rectangle.Intersect(rc, _view))
            PaintCell(g, rc, sheet, r, sheet.Columns(c), If(cell, New Cell(Nothing)))
          End If
        End If
        x += w
      Next
      g.ResetClip()
    End Sub

    Private Sub PaintCell(g As Graphics, rc As Rectangle, sheet As SheetView, r As Integer, col As Column, cell As Cell)
      Fill(g, If(cell.BackColor.IsEmpty, SystemColors.Window, cell.BackColor), rc)
      If r = sheet.ActiveRowIndex Then Fill(g, If(sheet.SelectionBackColor.IsEmpty, Color.FromArgb(70, 51, 153, 255), sheet.SelectionBackColor), rc)
      Using p As New Pen(Color.FromArgb(218, 220, 221))
        If sheet.HorizontalGridLine Is Nothing Then g.DrawLine(p, rc.Left, rc.Bottom - 1, rc.Right - 1, rc.Bottom - 1)
        If sheet.VerticalGridLine Is Nothing Then g.DrawLine(p, rc.Right - 1, rc.Top, rc.Right - 1, rc.Bottom - 1)
      End Using
      Dim ct = If(cell.CellType, col.CellType)
      Dim fnt = If(cell.Font, If(col.Font, Me.Font))
      Dim fore = If(Not cell.ForeColor.IsEmpty, cell.ForeColor, If(Not col.ForeColor.IsEmpty, col.ForeColor, ForeColor))
      Dim ha = If(cell.HorizontalAlignment <> CellHorizontalAlignment.General, cell.HorizontalAlignment, col.HorizontalAlignment)
      Dim va = If(cell.VerticalAlignment <> CellVerticalAlignment.General, cell.VerticalAlignment, col.VerticalAlignment)
      Dim inner = Rectangle.Inflate(rc, -2, -1)
      Dim chk = TryCast(ct, CheckBoxCellType)
      Dim btn = TryCast(ct, ButtonCellType)
      Dim img = TryCast(cell.Value, Image)
      If chk IsNot Nothing Then
        Dim isOn = IsChecked(cell.Value)
        Dim pic = If(isOn, chk.Picture.True, chk.Picture.False)
        Dim box = If(pic Is Nothing, New Size(13, 13), pic.Size)
        Dim caption = If(chk.Caption, "")
        Dim textW = If(caption = "", 0, TextRenderer.MeasureText(caption, fnt).Width + 3)
        If ha = CellHorizontalAlignment.General Then ha = If(caption = "", CellHorizontalAlignment.Center, CellHorizontalAlignment.Left)
        Dim spot = Align(inner, New Size(box.Width + textW, box.Height), ha, va)
        If pic Is Nothing Then
          ControlPaint.DrawCheckBox(g, New Rectangle(spot.Location, box), If(isOn, ButtonState.Checked, ButtonState.Normal) Or ButtonState.Flat)
        Else
          g.DrawImage(pic, spot.X, spot.Y, box.Width, box.Height)
        End If
        If textW > 0 Then TextRenderer.DrawText(g, caption, fnt, New Rectangle(spot.X + box.Width + 3, rc.Top, Math.Max(0, inner.Right - spot.X - box.Width - 3), rc.Height), fore, TextFormatFlags.VerticalCenter Or TextFormatFlags.SingleLine Or TextFormatFlags.NoPrefix Or TextFormatFlags.EndEllipsis)
      ElseIf btn IsNot Nothing Then
        Dim face = Rectangle.Inflate(rc, -1, -1)
        ControlPaint.DrawButton(g, face, ButtonState.Normal)
        TextRenderer.DrawText(g, If(String.IsNullOrEmpty(btn.Text), cell.Text, btn.Text), fnt, face, SystemColors.ControlText, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter Or TextFormatFlags.SingleLine Or TextFormatFlags.NoPrefix)
      ElseIf img IsNot Nothing Then
        Dim spot = Align(inner, img.Size, If(ha = CellHorizontalAlignment.General, CellHorizontalAlignment.Center, ha), va)
        g.DrawImage(img, spot.X, spot.Y, img.Width, img.Height)
      Else
        Dim txt = RichTextCellType.Shown(ct, cell.Text)
        If txt = "" Then Return
        Dim flags = WrapFlags(ct) Or If(va = CellVerticalAlignment.Bottom, TextFormatFlags.Bottom, TextFormatFlags.VerticalCenter)
        Select Case ha
          Case CellHorizontalAlignment.Right : flags = flags Or TextFormatFlags.Right
          Case CellHorizontalAlignment.Center : flags = flags Or TextFormatFlags.HorizontalCenter
          Case CellHorizontalAlignment.General : If IsNumeric(cell.Value) AndAlso Not TypeOf cell.Value Is String AndAlso Not TypeOf cell.Value Is Boolean Then flags = flags Or TextFormatFlags.Right
        End Select
        TextRenderer.DrawText(g, txt, fnt, inner, fore, flags)
      End If
    End Sub

    ''' <summary>Text layout of a cell type: WordWrap wraps, Multiline keeps line breaks, anything else is one line.</summary>
    Friend Shared Function WrapFlags(ct As ICellType) As TextFormatFlags
      Dim wrap = False, multi = False
      Dim tc = TryCast(ct, TextCellType)
      If tc IsNot Nothing Then wrap = tc.WordWrap : multi = tc.Multiline
      Dim rt = TryCast(ct, RichTextCellType)
      If rt IsNot Nothing Then wrap = rt.WordWrap : multi = rt.Multiline
      If wrap Then Return TextFormatFlags.NoPrefix Or TextFormatFlags.WordBreak
      If multi Then Return TextFormatFlags.NoPrefix
      Return TextFormatFlags.NoPrefix Or TextFormatFlags.SingleLine Or TextFormatFlags.EndEllipsis
    End Function

    Private Shared Function Align(area As Rectangle, size As Size, ha As CellHorizontalAlignment, va As CellVerticalAlignment) As Rectangle
      Dim x = area.Left, y = area.Top + (area.Height - size.Height) \ 2
      If ha = CellHorizontalAlignment.Center Then x = area.Left + (area.Width - size.Width) \ 2
      If ha = CellHorizontalAlignment.Right Then x = area.Right - size.Width
      If va = CellVerticalAlignment.Bottom Then y = area.Bottom - size.Height
      Return New Rectangle(New Point(x, y), size)
    End Function

    Private Shared Sub Fill(g As Graphics, color As Color, rc As Rectangle)
      If color.A = 0 Then Return
      Using b As New SolidBrush(color)
        g.FillRectangle(b, rc)
      End Using
    End Sub
  End Class

  ''' <summary>
  ''' One sheet: rows and columns, the active cell and the row operations. Rows are stored on demand, so cells may be
  ''' reached beyond RowCount (the designers do); lowering RowCount drops the rows past it. A negative row or column
  ''' gives a loose cell that belongs to no sheet.
  ''' </summary>
  Public Class SheetView
    Implements System.ComponentModel.ISupportInitialize

    Friend Const DefaultRowHeight As Single = 20
    Friend Owner As FpSpread
    Private ReadOnly _cells As FarPoint.Win.Spread.Cells
    Private ReadOnly _rows As FarPoint.Win.Spread.Rows
    Private ReadOnly _columns As FarPoint.Win.Spread.Columns
    Private _rowCount As Integer
    Private _activeRow As Integer
    Private _activeColumn As Integer

    Public Sub New()
      _cells = New FarPoint.Win.Spread.Cells(Me, False)
      _rows = New FarPoint.Win.Spread.Rows(Me, False)
      _columns = New FarPoint.Win.Spread.Columns()
      ColumnHeader = New FarPoint.Win.Spread.ColumnHeader(Me)
    End Sub

    Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
    End Sub

    Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
      Touch(True)
    End Sub

    Friend Sub Touch(Optional layout As Boolean = False)
      If Owner IsNot Nothing Then Owner.ModelChanged(Me, layout)
    End Sub

    Public ReadOnly Property Cells As FarPoint.Win.Spread.Cells
      Get
        Return _cells
      End Get
    End Property

    Public ReadOnly Property Rows As FarPoint.Win.Spread.Rows
      Get
        Return _rows
      End Get
    End Property

    Public ReadOnly Property Columns As FarPoint.Win.Spread.Columns
      Get
        Return _columns
      End Get
    End Property

    Public Property RowCount As Integer
      Get
        Return _rowCount
      End Get
      Set(value As Integer)
        _rowCount = Math.Max(0, value)
        If _rows.List.Count > _rowCount Then _rows.List.RemoveRange(_rowCount, _rows.List.Count - _rowCount)
        If _activeRow >= _rowCount Then _activeRow = _rowCount - 1
        Touch(True)
      End Set
    End Property

    Public Property ColumnCount As Integer
      Get
        Return _columns.List.Count
      End Get
      Set(value As Integer)
        Dim list = _columns.List
        value = Math.Max(0, value)
        While list.Count < value
          list.Add(New Column(Me, list.Count))
        End While
        If list.Count > value Then list.RemoveRange(value, list.Count - value)
        Touch(True)
      End Set
    End Property

    Public Property ActiveRowIndex As Integer
      Get
        Return _activeRow
      End Get
      Set(value As Integer)
        _activeRow = value
        Touch()
      End Set
    End Property

    Public Property ActiveColumnIndex As Integer
      Get
        Return _activeColumn
      End Get
      Set(value As Integer)
        _activeColumn = value
        Touch()
      End Set
    End Property

    ''' <summary>dataOnly clears values and keeps formatting; otherwise the cells are reset.</summary>
    Public Sub ClearRange(row As Integer, column As Integer, rowCount As Integer, columnCount As Integer, dataOnly As Boolean)
      For r = Math.Max(0, row) To Math.Min(row + rowCount, _rows.List.Count) - 1
        Dim map = _rows.List(r).CellMap
        For c = Math.Max(0, column) To column + columnCount - 1
          Dim cell As Cell = Nothing
          If Not map.TryGetValue(c, cell) Then Continue For
          If dataOnly Then cell.Value = Nothing Else map.Remove(c)
        Next
      Next
      Touch()
    End Sub

    ''' <summary>The last row below RowCount with a value that is not Nothing, DBNull or ""; -1 when there is none.</summary>
    Public Function GetLastNonEmptyRow(flags As NonEmptyItemFlag) As Integer
      For r = Math.Min(_rowCount, _rows.List.Count) - 1 To 0 Step -1
        For Each cell In _rows.List(r).CellMap.Values
          Dim v = cell.Value
          If v IsNot Nothing AndAlso Not TypeOf v Is DBNull AndAlso Not (TypeOf v Is String AndAlso CStr(v) = "") Then Return r
        Next
      Next
      Return -1
    End Function

    Public Sub AddRows(row As Integer, count As Integer)
      If row < 0 OrElse count <= 0 Then Return
      _rows.Ensure(row)
      For i = 1 To count
        _rows.List.Insert(row, New Row(Me))
      Next
      _rowCount += count
      If _activeRow >= row Then _activeRow += count
      Touch(True)
    End Sub

    Public Sub RemoveRows(row As Integer, count As Integer)
      If row < 0 OrElse row >= _rowCount OrElse count <= 0 Then Return
      count = Math.Min(count, _rowCount - row)
      If row < _rows.List.Count Then _rows.List.RemoveRange(row, Math.Min(count, _rows.List.Count - row))
      _rowCount -= count
      If _activeRow >= row + count Then
        _activeRow -= count
      ElseIf _activeRow >= row Then
        _activeRow = Math.Min(row, _rowCount - 1)
      End If
      Touch(True)
    End Sub

    Public Sub SetRowHeight(row As Integer, height As Integer)
      Rows(row).Height = height
    End Sub

    ''' <summary>
    ''' The height the row needs: the tallest cell, measuring text in the cell's font across its (spanned) width,
    ''' wrapped where its cell type wraps, and images at their height; an empty row gives the default height.
    ''' </summary>
    Public Function GetPreferredRowHeight(row As Integer) As Single
      Dim best = 0
      Dim baseFont = If(Owner IsNot Nothing, Owner.Font, Control.DefaultFont)
      Dim rw = Rows(row)
      Dim skipTo = 0
      For c = 0 To ColumnCount - 1
        If c < skipTo Then Continue For
        Dim cell = rw.Peek(c)
        Dim span = If(cell Is Nothing, 1, Math.Max(1, cell.ColumnSpan))
        skipTo = c + span
        If cell Is Nothing Then Continue For
        Dim width = 0
        For k = c To Math.Min(c + span, ColumnCount) - 1
          If Columns(k).Visible Then width += CInt(Columns(k).Width)
        Next
        If width <= 0 Then Continue For
        Dim col = Columns(c)
        Dim ct = If(cell.CellType, col.CellType)
        Dim h As Integer
        If TypeOf cell.Value Is Image Then
          h = DirectCast(cell.Value, Image).Height
        Else
          Dim text = If(TypeOf ct Is CheckBoxCellType, DirectCast(ct, CheckBoxCellType).Caption, RichTextCellType.Shown(ct, cell.Text))
          If String.IsNullOrEmpty(text) Then Continue For
          h = TextRenderer.MeasureText(text, If(cell.Font, If(col.Font, baseFont)), New Size(Math.Max(1, width - 4), 0), FpSpread.WrapFlags(ct)).Height
        End If
        best = Math.Max(best, h + 4)
      Next
      Return If(best > 0, best, DefaultRowHeight)
    End Function

    ''' <summary>The first column of the span that covers the given cell (the column itself when no span does).</summary>
    Friend Function AnchorColumn(row As Integer, column As Integer) As Integer
      For Each kv In Rows(row).CellMap
        If kv.Key < column AndAlso kv.Key + kv.Value.ColumnSpan > column Then Return kv.Key
      Next
      Return column
    End Function

    Public Property ColumnHeader As FarPoint.Win.Spread.ColumnHeader
    Public Property RowHeader As FarPoint.Win.Spread.RowHeader = New FarPoint.Win.Spread.RowHeader
    Public Property ColumnFooter As FarPoint.Win.Spread.ColumnFooter = New FarPoint.Win.Spread.ColumnFooter
    Public Property FilterBar As FarPoint.Win.Spread.FilterBar = New FarPoint.Win.Spread.FilterBar
    ''' <summary>
    ''' DefaultStyle and the other StyleInfo properties are only stored. Cells fall back to their
    ''' column and then the control, never to these, whereas Spread uses them for cells that set
    ''' nothing themselves.
    ''' </summary>
    Public Property DefaultStyle As FarPoint.Win.Spread.StyleInfo = New StyleInfo
    Public Property ColumnFooterSheetCornerStyle As FarPoint.Win.Spread.StyleInfo = New StyleInfo
    Public Property FilterBarHeaderStyle As FarPoint.Win.Spread.StyleInfo = New StyleInfo
    Public Property SheetCornerStyle As FarPoint.Win.Spread.StyleInfo = New StyleInfo
    Public Property DataAutoSizeColumns As Boolean
    Public Property ReferenceStyle As FarPoint.Win.Spread.Model.ReferenceStyle
    Public Property SheetName As String
    ''' <summary>Nothing draws grid lines; the designers set GridLineType.None, which hides them.</summary>
    Public Property HorizontalGridLine As FarPoint.Win.Spread.GridLine
    Public Property VerticalGridLine As FarPoint.Win.Spread.GridLine
    ''' <summary>
    ''' OperationMode and the Selection properties below are only stored. The stub always marks the
    ''' whole active row and has no multi-cell selection, whichever mode is set, unlike Spread,
    ''' whose selection follows them.
    ''' </summary>
    Public Property OperationMode As FarPoint.Win.Spread.OperationMode
    ''' <summary>Fills the active row; Empty gives a light blue, Transparent shows nothing.</summary>
    Public Property SelectionBackColor As System.Drawing.Color
    Public Property SelectionStyle As FarPoint.Win.Spread.SelectionStyles
    Public Property SelectionUnit As FarPoint.Win.Spread.Model.SelectionUnit
    Public Property SelectionPolicy As FarPoint.Win.Spread.Model.SelectionPolicy
    Public Property ActiveSkin As FarPoint.Win.Spread.SheetSkin
    ''' <summary>
    ''' Only stored: the stub edits nothing, so locking only picks the cursor chosen by SetCursor,
    ''' whereas a protected Spread sheet keeps locked cells from being edited.
    ''' </summary>
    Public Property Protect As Boolean
    Public Property Visible As Boolean = True

    ''' <summary>
    ''' The body is empty: the sheet keeps its rows, columns, values and formats, unlike Spread,
    ''' where Reset returns the sheet to its defaults.
    ''' </summary>
    Public Sub Reset()
    End Sub
  End Class

  ''' <summary>One cell. Properties left unset fall back to the column, then to the control, when painting.</summary>
  Public Class Cell
    Friend ReadOnly Sheet As SheetView
    Private _value As Object
    Private _cellType As ICellType
    Private _span As Integer = 1
    Private _hAlign As CellHorizontalAlignment
    Private _vAlign As CellVerticalAlignment
    Private _font As Font
    Private _backColor As Color
    Private _foreColor As Color
    Private _locked As Boolean?

    Friend Sub New(sheet As SheetView)
      Me.Sheet = sheet
    End Sub

    Private Sub Touch()
      If Sheet IsNot Nothing Then Sheet.Touch()
    End Sub

    Public Property Value As Object
      Get
        Return _value
      End Get
      Set(value As Object)
        _value = value
        Touch()
      End Set
    End Property

    ''' <summary>The value as text ("" for Nothing, DBNull and images); setting it stores the string as the value.</summary>
    Public Property Text As String
      Get
        If _value Is Nothing OrElse TypeOf _value Is DBNull OrElse TypeOf _value Is Image Then Return ""
        Return Convert.ToString(_value)
      End Get
      Set(value As String)
        Me.Value = value
      End Set
    End Property

    ''' <summary>The cell's own type; Nothing when the cell uses its column's.</summary>
    Public Property CellType As FarPoint.Win.Spread.CellType.ICellType
      Get
        Return _cellType
      End Get
      Set(value As FarPoint.Win.Spread.CellType.ICellType)
        _cellType = value
        Touch()
      End Set
    End Property

    Public Property ColumnSpan As Integer
      Get
        Return _span
      End Get
      Set(value As Integer)
        _span = Math.Max(1, value)
        Touch()
      End Set
    End Property

    Public Property HorizontalAlignment As FarPoint.Win.Spread.CellHorizontalAlignment
      Get
        Return _hAlign
      End Get
      Set(value As FarPoint.Win.Spread.CellHorizontalAlignment)
        _hAlign = value
        Touch()
      End Set
    End Property

    Public Property VerticalAlignment As FarPoint.Win.Spread.CellVerticalAlignment
      Get
        Return _vAlign
      End Get
      Set(value As FarPoint.Win.Spread.CellVerticalAlignment)
        _vAlign = value
        Touch()
      End Set
    End Property

    Public Property Font As System.Drawing.Font
      Get
        Return _font
      End Get
      Set(value As System.Drawing.Font)
        _font = value
        Touch()
      End Set
    End Property

    Public Overridable Property BackColor As System.Drawing.Color
      Get
        Return _backColor
      End Get
      Set(value As System.Drawing.Color)
        _backColor = value
        Touch()
      End Set
    End Property

    Public Property ForeColor As System.Drawing.Color
      Get
        Return _foreColor
      End Get
      Set(value As System.Drawing.Color)
        _foreColor = value
        Touch()
      End Set
    End Property

    Public Property Locked As Boolean
      Get
        Return _locked.GetValueOrDefault()
      End Get
      Set(value As Boolean)
        _locked = value
      End Set
    End Property

    Friend Function IsLocked(column As Column) As Boolean
      Return If(_locked, column.Locked)
    End Function

    Public Property Tag As Object
    Public Property ParseFormatInfo As System.Globalization.NumberFormatInfo
    Public Property ParseFormatString As String
  End Class

  ''' <summary>What Cells(r, c, r2, c2) returns: setting BackColor sets it on every cell of the range.</summary>
  Friend Class RangeCell
    Inherits Cell
    Private ReadOnly _members As List(Of Cell)

    Friend Sub New(members As List(Of Cell))
      MyBase.New(Nothing)
      _members = members
    End Sub

    Public Overrides Property BackColor As Color
      Get
        Return If(_members.Count = 0, Color.Empty, _members(0).BackColor)
      End Get
      Set(value As Color)
        For Each member In _members
          member.BackColor = value
        Next
      End Set
    End Property
  End Class

  ''' <summary>The cells of a sheet, or of its column header, where cell (0, c) is column c's label.</summary>
  Public Class Cells
    Private ReadOnly _sheet As SheetView
    Private ReadOnly _header As Boolean

    Friend Sub New(sheet As SheetView, header As Boolean)
      _sheet = sheet
      _header = header
    End Sub

    Default Public Overloads ReadOnly Property Item(row As Integer, column As Integer) As FarPoint.Win.Spread.Cell
      Get
        If _header Then Return If(column >= 0 AndAlso column < _sheet.ColumnCount, _sheet.Columns(column).HeaderCell, New Cell(Nothing))
        If row < 0 OrElse column < 0 Then Return New Cell(Nothing)
        Return _sheet.Rows(row).CellAt(column)
      End Get
    End Property

    Public Function [Get](row As Integer, column As Integer) As FarPoint.Win.Spread.Cell
      Return Item(row, column)
    End Function

    ''' <summary>
    ''' Only BackColor reaches the cells of the range. Value, Font, CellType, the alignments and the
    ''' other properties set on the returned cell stay on it alone, while in Spread a range cell
    ''' applies them to every cell.
    ''' </summary>
    Default Public Overloads ReadOnly Property Item(row As Integer, column As Integer, row2 As Integer, column2 As Integer) As FarPoint.Win.Spread.Cell
      Get
        Dim members As New List(Of Cell)
        For r = Math.Max(0, row) To row2
          For c = Math.Max(0, column) To column2
            members.Add(Item(r, c))
          Next
        Next
        Return New RangeCell(members)
      End Get
    End Property
  End Class

  Public Class Column
    Friend ReadOnly Sheet As SheetView
    ''' <summary>The column-header cell; its value is the label.</summary>
    Friend ReadOnly HeaderCell As Cell
    Private _visible As Boolean = True
    Private _width As Single = 60

    Friend Sub New(sheet As SheetView, index As Integer)
      Me.Sheet = sheet
      Me.Index = index
      HeaderCell = New Cell(sheet)
    End Sub

    Public Property Index As Integer

    Public Property Label As String
      Get
        Return HeaderCell.Text
      End Get
      Set(value As String)
        HeaderCell.Value = value
      End Set
    End Property

    Public Property Visible As Boolean
      Get
        Return _visible
      End Get
      Set(value As Boolean)
        _visible = value
        If Sheet IsNot Nothing Then Sheet.Touch(True)
      End Set
    End Property

    Public Property Width As Single
      Get
        Return _width
      End Get
      Set(value As Single)
        _width = value
        If Sheet IsNot Nothing Then Sheet.Touch(True)
      End Set
    End Property

    Public Property Tag As Object
    Public Property CellType As FarPoint.Win.Spread.CellType.ICellType
    Public Property HorizontalAlignment As FarPoint.Win.Spread.CellHorizontalAlignment
    Public Property VerticalAlignment As FarPoint.Win.Spread.CellVerticalAlignment
    Public Property Locked As Boolean
    Public Property Font As System.Drawing.Font
    Public Property ForeColor As System.Drawing.Color
    ''' <summary>
    ''' Resizable and SortIndicator are only stored: a column border cannot be dragged and the
    ''' header shows no sort arrow, unlike Spread.
    ''' </summary>
    Public Property SortIndicator As FarPoint.Win.Spread.Model.SortIndicator
    Public Property VisualStyles As FarPoint.Win.VisualStyles
    Public Property Resizable As Boolean
  End Class

  ''' <summary>Columns by position, or by name: Columns("x") is the first column whose Tag is "x", Nothing if none.</summary>
  Public Class Columns
    Friend ReadOnly List As New List(Of Column)
    Private ReadOnly _default As New Column(Nothing, -1)

    Default Public Overloads ReadOnly Property Item(index As Integer) As FarPoint.Win.Spread.Column
      Get
        Return If(index >= 0 AndAlso index < List.Count, List(index), New Column(Nothing, index))
      End Get
    End Property

    Default Public Overloads ReadOnly Property Item(label As String) As FarPoint.Win.Spread.Column
      Get
        For Each col In List
          If col.Tag IsNot Nothing AndAlso CStr(col.Tag) = label Then Return col
        Next
        Return Nothing
      End Get
    End Property

    Public Function [Get](index As Integer) As FarPoint.Win.Spread.Column
      Return Item(index)
    End Function

    Public ReadOnly Property [Default] As FarPoint.Win.Spread.Column
      Get
        Return _default
      End Get
    End Property

    Public ReadOnly Property Count As Integer
      Get
        Return List.Count
      End Get
    End Property
  End Class

  Public Class Row
    Friend ReadOnly Sheet As SheetView
    Friend ReadOnly CellMap As New Dictionary(Of Integer, Cell)
    Private _visible As Boolean = True
    Private _height As Single = SheetView.DefaultRowHeight

    Friend Sub New(sheet As SheetView)
      Me.Sheet = sheet
    End Sub

    Friend Function Peek(column As Integer) As Cell
      Dim cell As Cell = Nothing
      CellMap.TryGetValue(column, cell)
      Return cell
    End Function

    Friend Function CellAt(column As Integer) As Cell
      Dim cell = Peek(column)
      If cell Is Nothing Then
        cell = New Cell(Sheet)
        CellMap(column) = cell
      End If
      Return cell
    End Function

    Public Property Visible As Boolean
      Get
        Return _visible
      End Get
      Set(value As Boolean)
        _visible = value
        If Sheet IsNot Nothing Then Sheet.Touch(True)
      End Set
    End Property

    Public Property Height As Single
      Get
        Return _height
      End Get
      Set(value As Single)
        _height = value
        If Sheet IsNot Nothing Then Sheet.Touch(True)
      End Set
    End Property

    Public Property Tag As Object
    Public Property VisualStyles As FarPoint.Win.VisualStyles
  End Class

  ''' <summary>The rows of a sheet (Count is RowCount) or of a header; a row is made when first reached.</summary>
  Public Class Rows
    Friend ReadOnly List As New List(Of Row)
    Private ReadOnly _sheet As SheetView
    Private ReadOnly _header As Boolean
    Private ReadOnly _default As New Row(Nothing)

    Friend Sub New(sheet As SheetView, header As Boolean)
      _sheet = sheet
      _header = header
    End Sub

    Friend Sub Ensure(count As Integer)
      While List.Count < count
        List.Add(New Row(_sheet))
      End While
    End Sub

    Default Public ReadOnly Property Item(index As Integer) As FarPoint.Win.Spread.Row
      Get
        If index < 0 Then Return New Row(Nothing)
        Ensure(index + 1)
        Return List(index)
      End Get
    End Property

    Public Function [Get](index As Integer) As FarPoint.Win.Spread.Row
      Return Item(index)
    End Function

    Public ReadOnly Property [Default] As FarPoint.Win.Spread.Row
      Get
        Return _default
      End Get
    End Property

    Public ReadOnly Property Count As Integer
      Get
        Return If(_header OrElse _sheet Is Nothing, List.Count, _sheet.RowCount)
      End Get
    End Property
  End Class

  ''' <summary>The column header: its Columns are the sheet's own columns, its cell (0, c) is column c's label.</summary>
  Public Class ColumnHeader
    Private ReadOnly _sheet As SheetView
    Private ReadOnly _cells As FarPoint.Win.Spread.Cells
    Private ReadOnly _rows As FarPoint.Win.Spread.Rows

    Friend Sub New(sheet As SheetView)
      _sheet = sheet
      _cells = New FarPoint.Win.Spread.Cells(sheet, True)
      _rows = New FarPoint.Win.Spread.Rows(sheet, True)
    End Sub

    Public ReadOnly Property Cells As FarPoint.Win.Spread.Cells
      Get
        Return _cells
      End Get
    End Property

    Public ReadOnly Property Columns As FarPoint.Win.Spread.Columns
      Get
        Return _sheet.Columns
      End Get
    End Property

    Public ReadOnly Property Rows As FarPoint.Win.Spread.Rows
      Get
        Return _rows
      End Get
    End Property

    Public Property DefaultStyle As FarPoint.Win.Spread.StyleInfo = New StyleInfo
    Public Property Visible As Boolean = True
  End Class

  ''' <summary>The columns and rows of the row header and the column footer.</summary>
  Public Class HeaderArea
    Public ReadOnly Property Columns As New FarPoint.Win.Spread.Columns
    Public ReadOnly Property Rows As New FarPoint.Win.Spread.Rows(Nothing, True)
    Public Property DefaultStyle As FarPoint.Win.Spread.StyleInfo = New StyleInfo
  End Class

  ''' <summary>Shown as a numbered column 40 pixels wide when Visible.</summary>
  Public Class RowHeader
    Inherits HeaderArea
    Public Property Visible As Boolean = True
  End Class

  Public Class ColumnFooter
    Inherits HeaderArea
  End Class

  Public Class FilterBar
    Public Property DefaultStyle As FarPoint.Win.Spread.StyleInfo = New StyleInfo
  End Class

  Public Class SheetViewCollection
    Private ReadOnly _owner As FpSpread
    Private ReadOnly _list As New List(Of SheetView)

    Friend Sub New(owner As FpSpread)
      _owner = owner
    End Sub

    Default Public ReadOnly Property Item(index As Integer) As FarPoint.Win.Spread.SheetView
      Get
        Return _list(index)
      End Get
    End Property

    Public ReadOnly Property Count As Integer
      Get
        Return _list.Count
      End Get
    End Property

    Public Sub AddRange(sheets() As SheetView)
      For Each sheet In sheets
        sheet.Owner = _owner
        _list.Add(sheet)
      Next
      _owner.SheetsChanged()
    End Sub

    Friend Function IndexOf(sheet As SheetView) As Integer
      Return _list.IndexOf(sheet)
    End Function
  End Class

  ' ---- event arguments ----

  Public Class CellClickEventArgs
    Inherits System.EventArgs
    Public Property Button As System.Windows.Forms.MouseButtons
    Public Property ColumnHeader As Boolean
    Public Property Column As Integer
    Public Property Row As Integer
    ''' <summary>
    ''' Never read: the stub has already moved the active cell when CellClick is raised, so setting
    ''' Cancel stops nothing, as it can in Spread.
    ''' </summary>
    Public Property Cancel As Boolean
  End Class

  Public Class EditorNotifyEventArgs
    Inherits System.EventArgs
    Public Property Row As Integer
    Public Property Column As Integer
  End Class

  ''' <summary>
  ''' This class, SelectionChangedEventArgs and TopChangeEventArgs carry no data here. Spread's give
  ''' the cells or rows involved, so handlers must read ActiveRowIndex, ActiveColumnIndex or
  ''' GetViewportTopRow instead.
  ''' </summary>
  Public Class LeaveCellEventArgs
    Inherits System.EventArgs
  End Class

  Public Class SelectionChangedEventArgs
    Inherits System.EventArgs
  End Class

  Public Class TopChangeEventArgs
    Inherits System.EventArgs
  End Class

  ' ---- holders: styles, skins, renderers, scroll-bar looks, grid lines, tab strip ----

  Public Class StyleInfo
    Public Property BackColor As System.Drawing.Color
    Public Property ForeColor As System.Drawing.Color
    Public Property Locked As Boolean
    Public Property Parent As String
    Public Property VisualStyles As FarPoint.Win.VisualStyles
    Public Property HorizontalAlignment As FarPoint.Win.Spread.CellHorizontalAlignment
    Public Property VerticalAlignment As FarPoint.Win.Spread.CellVerticalAlignment
    Public Property NoteIndicatorColor As System.Drawing.Color
  End Class

  Public Class NamedStyle
    Public Sub New()
    End Sub

    Public Sub New(name As String)
    End Sub

    ''' <summary>
    ''' The name and parent are dropped, leaving Parent Nothing, whereas Spread's constructors set
    ''' the style's name and parent.
    ''' </summary>
    Public Sub New(name As String, parent As String)
    End Sub

    Public Property BackColor As System.Drawing.Color
    Public Property Font As System.Drawing.Font
    Public Property ForeColor As System.Drawing.Color
    Public Property HorizontalAlignment As FarPoint.Win.Spread.CellHorizontalAlignment
    Public Property Parent As String
    Public Property VerticalAlignment As FarPoint.Win.Spread.CellVerticalAlignment
    Public Property CellType As FarPoint.Win.Spread.CellType.ICellType
    Public Property Renderer As FarPoint.Win.Spread.CellType.ICellRenderer
    Public Property VisualStyles As FarPoint.Win.VisualStyles
  End Class

  Public Class NamedStyleCollection
    Private ReadOnly _list As New List(Of NamedStyle)

    ''' <summary>
    ''' The styles are kept, but nothing looks them up, so no cell or header takes its colours, font
    ''' or alignment from them, unlike Spread.
    ''' </summary>
    Public Sub AddRange(styles() As NamedStyle)
      _list.AddRange(styles)
    End Sub
  End Class

  Public Class TipAppearance
    Public Property BackColor As System.Drawing.Color
    Public Property Font As System.Drawing.Font
    Public Property ForeColor As System.Drawing.Color
  End Class

  Public Class FlatScrollBarRenderer
    Public Property ArrowColor As System.Drawing.Color
    Public Property BackColor As System.Drawing.Color
    Public Property TrackBarBackColor As System.Drawing.Color
  End Class

  Public Class FlatFocusIndicatorRenderer
    Public Sub New()
    End Sub

    Public Sub New(thickness As Integer, color As System.Drawing.Color, color2 As System.Drawing.Color)
      Me.Color = color
    End Sub

    Public Property Color As System.Drawing.Color
  End Class

  Public Class FlatInterfaceRenderer
    Public Property ArrowColorDisabled As System.Drawing.Color
    Public Property ArrowColorEnabled As System.Drawing.Color
    Public Property SplitBarBackgroundColor As System.Drawing.Color
  End Class

  Public Class FlatSelectionRenderer
  End Class

  Public Class FpScrollBarButtonCollection
    Public Sub New()
    End Sub

    Public Sub New(buttons As String)
    End Sub
  End Class

  Public Class GridLine
    Public Sub New()
    End Sub

    ''' <summary>
    ''' The type is ignored: in this stub any GridLine set on a sheet hides that sheet's lines,
    ''' whatever its type, while Spread draws lines of the given type.
    ''' </summary>
    Public Sub New(type As GridLineType)
    End Sub
  End Class

  Public Class DefaultSkins
    Public Shared ReadOnly Property Classic As FarPoint.Win.Spread.SheetSkin = New SheetSkin
    Public Shared ReadOnly Property [Default] As FarPoint.Win.Spread.SheetSkin = New SheetSkin
  End Class

  Public Class DefaultSpreadSkins
    Public Shared Property Office2016Colorful As FarPoint.Win.Spread.SpreadSkin = New SpreadSkin
    Public Shared Property Office2016White As FarPoint.Win.Spread.SpreadSkin = New SpreadSkin
  End Class

  Public Class SpreadSkin
    Public Property ColumnFooterDefaultStyle As FarPoint.Win.Spread.NamedStyle
    Public Property ColumnHeaderDefaultStyle As FarPoint.Win.Spread.NamedStyle
    Public Property CornerDefaultStyle As FarPoint.Win.Spread.NamedStyle
    Public Property DefaultStyle As FarPoint.Win.Spread.NamedStyle
    Public Property FilterBarDefaultStyle As FarPoint.Win.Spread.NamedStyle
    Public Property FilterBarHeaderDefaultStyle As FarPoint.Win.Spread.NamedStyle
    Public Property FocusRenderer As FarPoint.Win.Spread.FlatFocusIndicatorRenderer
    Public Property InterfaceRenderer As FarPoint.Win.Spread.FlatInterfaceRenderer
    Public Property Name As String
    Public Property RowHeaderDefaultStyle As FarPoint.Win.Spread.NamedStyle
    Public Property ScrollBarRenderer As FarPoint.Win.Spread.FlatScrollBarRenderer
    Public Property SelectionRenderer As FarPoint.Win.Spread.FlatSelectionRenderer
    Public Property StatusBarSkin As FarPoint.Win.Spread.StatusBarSkin
  End Class

  Public Class StatusBarSkin
    Public Property BackColor As System.Drawing.Color
    Public Property Font As System.Drawing.Font
    Public Property ForeColor As System.Drawing.Color
    Public Property Name As String
    Public Property ZoomButtonHoverColor As System.Drawing.Color
    Public Property ZoomSliderColor As System.Drawing.Color
    Public Property ZoomSliderHoverColor As System.Drawing.Color
    Public Property ZoomSliderTrackColor As System.Drawing.Color
  End Class

  Public Class SheetSkin
  End Class

  Public Class SpreadActions
  End Class

  Public Class SpreadScrollBar
    Public Property Buttons As FarPoint.Win.Spread.FpScrollBarButtonCollection
    Public Property Name As String
    Public Property Renderer As FarPoint.Win.Spread.FlatScrollBarRenderer
  End Class

  Public Class SheetTab
    Public Property Font As System.Drawing.Font
  End Class

  Public Class SheetTabStrip
    Public Property ButtonPolicy As FarPoint.Win.Spread.TabStripButtonPolicy
    Public Property DefaultSheetTab As FarPoint.Win.Spread.SheetTab = New SheetTab
  End Class

  ' ---- enums (General and AsNeeded come first, being the defaults) ----

  Public Enum CellHorizontalAlignment
    General
    Left
    Center
    Right
  End Enum

  Public Enum CellVerticalAlignment
    General
    Center
    Bottom
  End Enum

  Public Enum CursorType
    Normal
    LockedCell
  End Enum

  Public Enum GridLineType
    None
  End Enum

  Public Enum LegacyBehaviors
    None
  End Enum

  ''' <summary>Data is 1: the code also passes the number 1.</summary>
  Public Enum NonEmptyItemFlag
    Data = 1
  End Enum

  Public Enum OperationMode
    [ReadOnly]
    RowMode
    SingleSelect
  End Enum

  Public Enum ScrollBarPolicy
    AsNeeded
    Always
    Never
  End Enum

  Public Enum SelectionStyles
    SelectionColors
  End Enum

  Public Enum TabStripButtonPolicy
    Always
    AsNeeded
    AutoShowAndEnabled
  End Enum

  Public Enum TabStripPolicy
    Always
    Never
  End Enum
End Namespace

Namespace Global.FarPoint.Win.Spread.CellType
  Public Interface ICellType
  End Interface

  Public Interface ICellRenderer
  End Interface

  ''' <summary>Read-only text; WordWrap wraps, Multiline keeps line breaks.</summary>
  Public Class TextCellType
    Implements ICellType, ICellRenderer
    Public Property [Static] As Boolean
    Public Property MaxLength As Integer
    Public Property Multiline As Boolean
    Public Property WordWrap As Boolean
  End Class

  ''' <summary>Shows the text of an RTF value (any other value as it is), wrapped like TextCellType.</summary>
  Public Class RichTextCellType
    Implements ICellType, ICellRenderer
    Public Property WordWrap As Boolean
    Public Property [ReadOnly] As Boolean
    Public Property MaxLength As Integer
    Public Property Multiline As Boolean

    ''' <summary>The text a cell of the given type shows: the text of an RTF value in a RichTextCellType.</summary>
    Friend Shared Function Shown(ct As ICellType, text As String) As String
      If Not TypeOf ct Is RichTextCellType OrElse Not text.StartsWith("{\rtf") Then Return text
      Using box As New RichTextBox With {.Rtf = text}
        Return box.Text
      End Using
    End Function
  End Class

  Public Class GeneralCellType
    Implements ICellType, ICellRenderer
    Public Property BackgroundImage As FarPoint.Win.Picture
  End Class

  ''' <summary>Value True or False (Nothing is False), drawn as Picture.True / Picture.False when set, then Caption.</summary>
  Public Class CheckBoxCellType
    Implements ICellType, ICellRenderer
    Public Property Caption As String
    Public Property Picture As FarPoint.Win.Spread.CellType.CheckBoxPicture = New CheckBoxPicture
  End Class

  Public Class CheckBoxPicture
    Public Property [False] As System.Drawing.Image
    Public Property [True] As System.Drawing.Image
    Public Property Indeterminate As System.Drawing.Image
  End Class

  ''' <summary>A push button showing Text (the cell text when Text is empty).</summary>
  Public Class ButtonCellType
    Implements ICellType, ICellRenderer
    Public Property Text As String
    ''' <summary>
    ''' ButtonColor2, DarkColor and TextColor are only stored: the stub draws a system-coloured
    ''' button, where Spread colours the button from them.
    ''' </summary>
    Public Property ButtonColor2 As System.Drawing.Color
    Public Property DarkColor As System.Drawing.Color
    Public Property TextColor As System.Drawing.Color
  End Class

  ''' <summary>Draws an Image value at its own size (RenderStyle.Normal), centred unless aligned otherwise.</summary>
  Public Class ImageCellType
    Implements ICellType, ICellRenderer
    Public Property Style As FarPoint.Win.RenderStyle
    ''' <summary>
    ''' Only stored, like Style and TransparencyTolerance: no colour is made transparent and the
    ''' image is never stretched, unlike Spread.
    ''' </summary>
    Public Property TransparencyColor As System.Drawing.Color
    Public Property TransparencyTolerance As Integer
  End Class

  Public Class FilterBarCellType
    Implements ICellType, ICellRenderer
    Public Property FormatString As String
  End Class

  Public Class FlatColumnHeaderRenderer
    Implements ICellRenderer
    Public Property ActiveFontStyle As System.Drawing.FontStyle
    Public Property BackColor As System.Drawing.Color
    Public Property BackColor2 As System.Drawing.Color
    Public Property DarkColor As System.Drawing.Color
    Public Property Font As System.Drawing.Font
    Public Property ForeColor As System.Drawing.Color
    Public Property HorizontalAlignment As FarPoint.Win.HorizontalAlignment
    Public Property LightColor As System.Drawing.Color
    Public Property Name As String
    Public Property TextRotationAngle As Double
    Public Property VerticalAlignment As FarPoint.Win.VerticalAlignment
  End Class

  Public Class FlatColumnFooterRenderer
    Inherits FlatColumnHeaderRenderer
  End Class

  Public Class FlatRowHeaderRenderer
    Inherits FlatColumnHeaderRenderer
  End Class

  Public Class FlatFilterBarHeaderRenderer
    Implements ICellRenderer
    Public Property BackColor As System.Drawing.Color
    Public Property BackColor2 As System.Drawing.Color
    Public Property DarkColor As System.Drawing.Color
    Public Property Font As System.Drawing.Font
    Public Property ForeColor As System.Drawing.Color
    Public Property HorizontalAlignment As FarPoint.Win.HorizontalAlignment
    Public Property LightColor As System.Drawing.Color
    Public Property Name As String
    Public Property TextRotationAngle As Double
    Public Property VerticalAlignment As FarPoint.Win.VerticalAlignment
  End Class

  Public Class FlatCornerHeaderRenderer
    Implements ICellRenderer
  End Class

  Public Class FlatCornerFooterRenderer
    Implements ICellRenderer
  End Class
End Namespace

Namespace Global.FarPoint.Win
  Public Class ComplexBorderSide
    Public Sub New()
    End Sub

    Public Sub New(style As ComplexBorderSideStyle, color As System.Drawing.Color)
    End Sub
  End Class

  Public Class Picture
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Every argument is dropped, so a Picture built this way, such as a
    ''' GeneralCellType.BackgroundImage, shows nothing here, whereas Spread draws the image.
    ''' </summary>
    Public Sub New(image As System.Drawing.Image, style As RenderStyle, transparencyColor As System.Drawing.Color, transparencyTolerance As Integer, hAlign As HorizontalAlignment, vAlign As VerticalAlignment)
    End Sub
  End Class

  Public Enum ComplexBorderSideStyle
    None
  End Enum

  Public Enum HorizontalAlignment
    Center
    Left
  End Enum

  Public Enum RenderStyle
    Normal
  End Enum

  Public Enum VerticalAlignment
    Center
    Top
  End Enum

  Public Enum VisualStyles
    Auto
    Off
  End Enum
End Namespace

Namespace Global.FarPoint.Win.Spread.Model
  Public Enum ReferenceStyle
    A1
    R1C1
  End Enum

  Public Enum SelectionPolicy
    [Single]
  End Enum

  Public Enum SelectionUnit
    Row
  End Enum

  Public Enum SortIndicator
    Ascending
    Descending
    None
  End Enum

  Public Class CellRange
    Public Property Row As Integer
    Public Property Column As Integer
  End Class
End Namespace
