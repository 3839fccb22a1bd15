' Stand-in for FarPoint Spread (the library can't be had here): the types and members that src/ uses, on System.Windows.Forms.
Option Strict Off

Namespace Global.FarPoint.Win.Spread
  Public Class FpSpread
    Inherits System.Windows.Forms.Control
    Implements System.ComponentModel.ISupportInitialize
    Public Sub New()
    End Sub
      Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
      End Sub
      Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
      End Sub
      Public Event [CellClick] As EventHandler(Of CellClickEventArgs)
      Public Event [CellDoubleClick] As EventHandler(Of CellClickEventArgs)
      Public Event [ButtonClicked] As EventHandler(Of EditorNotifyEventArgs)
      Public Event [LeaveCell] As EventHandler(Of LeaveCellEventArgs)
      Public Event [SelectionChanged] As EventHandler(Of SelectionChangedEventArgs)
      Public Event [TopChange] As EventHandler(Of TopChangeEventArgs)
      Public ReadOnly Property [Sheets] As FarPoint.Win.Spread.SheetViewCollection
          Get
              Return Nothing
          End Get
      End Property
      Public Property [ActiveSheetIndex] As Integer
      Public Property [HorizontalScrollBarPolicy] As FarPoint.Win.Spread.ScrollBarPolicy
      Public Property [VerticalScrollBarPolicy] As FarPoint.Win.Spread.ScrollBarPolicy
      Public ReadOnly Property [NamedStyles] As FarPoint.Win.Spread.NamedStyleCollection
          Get
              Return Nothing
          End Get
      End Property
      Public Property [TabStrip] As FarPoint.Win.Spread.SheetTabStrip
      Public Property [TabStripInsertTab] As Boolean
      Public Property [TabStripPolicy] As FarPoint.Win.Spread.TabStripPolicy
      Public Property [TabStripRatio] As Double
      Public Property [TextTipAppearance] As FarPoint.Win.Spread.TipAppearance
      Public Sub [SetActiveViewport](rowViewportIndex As Integer, activeRowIndex As Integer, activeColumnIndex As Integer)
      End Sub
      Public Property [HorizontalScrollBar] As FarPoint.Win.Spread.SpreadScrollBar
      Public Property [Skin] As FarPoint.Win.Spread.SpreadSkin
      Public Property [VerticalScrollBar] As FarPoint.Win.Spread.SpreadScrollBar
      Public Function [GetSheet](index As Integer) As FarPoint.Win.Spread.SheetView
          Return Nothing
      End Function
      Public Sub [SetViewportTopRow](rowViewportIndex As Integer, value As Integer)
      End Sub
      Public Function [GetViewportTopRow](rowViewportIndex As Integer) As Integer
          Return Nothing
      End Function
      Public Function [GetCellFromPixel](rowViewportIndex As Integer, columnViewportIndex As Integer, x As Integer, y As Integer) As FarPoint.Win.Spread.Model.CellRange
          Return Nothing
      End Function
      Public Sub [SetCursor](type As CursorType, cursor As System.Windows.Forms.Cursor)
      End Sub
      Public Property [ActiveSheet] As FarPoint.Win.Spread.SheetView
      Public Property [BorderStyle] As System.Windows.Forms.BorderStyle
      Public Sub New(legacy As LegacyBehaviors, controls As Object)
      End Sub
  End Class
  Public Class SheetView
    Implements System.ComponentModel.ISupportInitialize
      Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
      End Sub
      Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
      End Sub
      Public ReadOnly Property [Cells] As FarPoint.Win.Spread.Cells
          Get
              Return Nothing
          End Get
      End Property
      Public Property [RowCount] As Integer
      Public ReadOnly Property [Rows] As FarPoint.Win.Spread.Rows
          Get
              Return Nothing
          End Get
      End Property
      Public ReadOnly Property [Columns] As FarPoint.Win.Spread.Columns
          Get
              Return Nothing
          End Get
      End Property
      Public Property [ColumnCount] As Integer
      Public Sub [ClearRange](row As Integer, column As Integer, rowCount As Integer, columnCount As Integer, dataOnly As Boolean)
      End Sub
      Public Property [ColumnFooter] As FarPoint.Win.Spread.ColumnFooter
      Public Property [ColumnFooterSheetCornerStyle] As FarPoint.Win.Spread.StyleInfo
      Public Property [ColumnHeader] As FarPoint.Win.Spread.ColumnHeader
      Public Property [DataAutoSizeColumns] As Boolean
      Public Property [DefaultStyle] As FarPoint.Win.Spread.StyleInfo
      Public Property [FilterBar] As FarPoint.Win.Spread.FilterBar
      Public Property [FilterBarHeaderStyle] As FarPoint.Win.Spread.StyleInfo
      Public Property [RowHeader] As FarPoint.Win.Spread.RowHeader
      Public Property [SheetCornerStyle] As FarPoint.Win.Spread.StyleInfo
      Public Property [ReferenceStyle] As FarPoint.Win.Spread.Model.ReferenceStyle
      Public Sub [Reset]()
      End Sub
      Public Property [SheetName] As String
      Public Property [ActiveColumnIndex] As Integer
      Public Property [ActiveRowIndex] As Integer
      Public Property [HorizontalGridLine] As FarPoint.Win.Spread.GridLine
      Public Property [VerticalGridLine] As FarPoint.Win.Spread.GridLine
      Public Property [OperationMode] As FarPoint.Win.Spread.OperationMode
      Public Property [SelectionBackColor] As System.Drawing.Color
      Public Property [SelectionStyle] As FarPoint.Win.Spread.SelectionStyles
      Public Property [SelectionUnit] As FarPoint.Win.Spread.Model.SelectionUnit
      Public Property [ActiveSkin] As FarPoint.Win.Spread.SheetSkin
      Public Function [GetLastNonEmptyRow](flags As NonEmptyItemFlag) As Integer
          Return Nothing
      End Function
      Public Property [Protect] As Boolean
      Public Property [SelectionPolicy] As FarPoint.Win.Spread.Model.SelectionPolicy
      Public Property [Visible] As Boolean
      Public Sub [RemoveRows](row As Integer, count As Integer)
      End Sub
      Public Sub [SetRowHeight](row As Integer, height As Integer)
      End Sub
      Public Function [GetPreferredRowHeight](row As Integer) As Single
          Return Nothing
      End Function
      Public Sub [AddRows](row As Integer, count As Integer)
      End Sub
  End Class
  Public Class NamedStyle
    Public Sub New()
    End Sub
      Public Property [BackColor] As System.Drawing.Color
      Public Property [Font] As System.Drawing.Font
      Public Property [ForeColor] As System.Drawing.Color
      Public Property [HorizontalAlignment] As FarPoint.Win.Spread.CellHorizontalAlignment
      Public Property [Parent] As String
      Public Property [VerticalAlignment] As FarPoint.Win.Spread.CellVerticalAlignment
      Public Property [CellType] As FarPoint.Win.Spread.CellType.ICellType
      Public Property [Renderer] As FarPoint.Win.Spread.CellType.ICellRenderer
      Public Property [VisualStyles] As FarPoint.Win.VisualStyles
      Public Sub New(name As String)
      End Sub
      Public Sub New(name As String, parent As String)
      End Sub
  End Class
  Public Class TipAppearance
      Public Property [BackColor] As System.Drawing.Color
      Public Property [Font] As System.Drawing.Font
      Public Property [ForeColor] As System.Drawing.Color
  End Class
  Public Class FlatScrollBarRenderer
      Public Property [ArrowColor] As System.Drawing.Color
      Public Property [BackColor] As System.Drawing.Color
      Public Property [TrackBarBackColor] As System.Drawing.Color
  End Class
  Public Class FlatFocusIndicatorRenderer
    Public Sub New()
    End Sub
      Public Property [Color] As System.Drawing.Color
      Public Sub New(thickness As Integer, color As System.Drawing.Color, color2 As System.Drawing.Color)
      End Sub
  End Class
  Public Class FlatInterfaceRenderer
      Public Property [ArrowColorDisabled] As System.Drawing.Color
      Public Property [ArrowColorEnabled] As System.Drawing.Color
      Public Property [SplitBarBackgroundColor] As System.Drawing.Color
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
      Public Sub New(type As GridLineType)
      End Sub
  End Class
  Public Class Column
      Public Property [SortIndicator] As FarPoint.Win.Spread.Model.SortIndicator
      Public Property [VisualStyles] As FarPoint.Win.VisualStyles
      Public Property [Resizable] As Boolean
      Public Property [Index] As Integer
      Public Property [Visible] As Boolean
      Public Property [Width] As Single
      Public Property [Tag] As Object
      Public Property [Label] As String
      Public Property [CellType] As FarPoint.Win.Spread.CellType.ICellType
      Public Property [HorizontalAlignment] As FarPoint.Win.Spread.CellHorizontalAlignment
      Public Property [Locked] As Boolean
      Public Property [VerticalAlignment] As FarPoint.Win.Spread.CellVerticalAlignment
      Public Property [Font] As System.Drawing.Font
      Public Property [ForeColor] As System.Drawing.Color
  End Class
  Public Class Row
      Public Property [VisualStyles] As FarPoint.Win.VisualStyles
      Public Property [Visible] As Boolean
      Public Property [Tag] As Object
      Public Property [Height] As Single
  End Class
  Public Class DefaultSkins
      Public Shared ReadOnly Property [Classic] As FarPoint.Win.Spread.SheetSkin
          Get
              Return Nothing
          End Get
      End Property
      Public Shared ReadOnly Property [Default] As FarPoint.Win.Spread.SheetSkin
          Get
              Return Nothing
          End Get
      End Property
  End Class
  Public Class DefaultSpreadSkins
      Public Shared Property [Office2016Colorful] As FarPoint.Win.Spread.SpreadSkin
      Public Shared Property [Office2016White] As FarPoint.Win.Spread.SpreadSkin
  End Class
  Public Class SpreadSkin
      Public Property [ColumnFooterDefaultStyle] As FarPoint.Win.Spread.NamedStyle
      Public Property [ColumnHeaderDefaultStyle] As FarPoint.Win.Spread.NamedStyle
      Public Property [CornerDefaultStyle] As FarPoint.Win.Spread.NamedStyle
      Public Property [DefaultStyle] As FarPoint.Win.Spread.NamedStyle
      Public Property [FilterBarDefaultStyle] As FarPoint.Win.Spread.NamedStyle
      Public Property [FilterBarHeaderDefaultStyle] As FarPoint.Win.Spread.NamedStyle
      Public Property [FocusRenderer] As FarPoint.Win.Spread.FlatFocusIndicatorRenderer
      Public Property [InterfaceRenderer] As FarPoint.Win.Spread.FlatInterfaceRenderer
      Public Property [Name] As String
      Public Property [RowHeaderDefaultStyle] As FarPoint.Win.Spread.NamedStyle
      Public Property [ScrollBarRenderer] As FarPoint.Win.Spread.FlatScrollBarRenderer
      Public Property [SelectionRenderer] As FarPoint.Win.Spread.FlatSelectionRenderer
      Public Property [StatusBarSkin] As FarPoint.Win.Spread.StatusBarSkin
  End Class
  Public Class StatusBarSkin
      Public Property [BackColor] As System.Drawing.Color
      Public Property [Font] As System.Drawing.Font
      Public Property [ForeColor] As System.Drawing.Color
      Public Property [Name] As String
      Public Property [ZoomButtonHoverColor] As System.Drawing.Color
      Public Property [ZoomSliderColor] As System.Drawing.Color
      Public Property [ZoomSliderHoverColor] As System.Drawing.Color
      Public Property [ZoomSliderTrackColor] As System.Drawing.Color
  End Class
  Public Class SpreadActions
  End Class
  Public Class CellClickEventArgs
    Inherits System.EventArgs
      Public Property [Button] As System.Windows.Forms.MouseButtons
      Public Property [ColumnHeader] As Boolean
      Public Property [Column] As Integer
      Public Property [Row] As Integer
      Public Property [Cancel] As Boolean
  End Class
  Public Class EditorNotifyEventArgs
    Inherits System.EventArgs
      Public Property [Row] As Integer
      Public Property [Column] As Integer
  End Class
  Public Class LeaveCellEventArgs
    Inherits System.EventArgs
  End Class
  Public Class SelectionChangedEventArgs
    Inherits System.EventArgs
  End Class
  Public Class TopChangeEventArgs
    Inherits System.EventArgs
  End Class
  Public Enum CellHorizontalAlignment
    [Center]
    [General]
    [Left]
    [Right]
  End Enum
  Public Enum CellVerticalAlignment
    [Bottom]
    [Center]
    [General]
  End Enum
  Public Enum CursorType
    [LockedCell]
    [Normal]
  End Enum
  Public Enum GridLineType
    [None]
  End Enum
  Public Enum LegacyBehaviors
    [None]
  End Enum
  Public Enum NonEmptyItemFlag
    [Data]
  End Enum
  Public Enum OperationMode
    [ReadOnly]
    [RowMode]
    [SingleSelect]
  End Enum
  Public Enum ScrollBarPolicy
    [Always]
    [AsNeeded]
    [Never]
  End Enum
  Public Enum SelectionStyles
    [SelectionColors]
  End Enum
  Public Enum TabStripButtonPolicy
    [Always]
    [AsNeeded]
    [AutoShowAndEnabled]
  End Enum
  Public Enum TabStripPolicy
    [Always]
    [Never]
  End Enum
  Public Class Cell
      Public Property [Text] As String
      Public Property [CellType] As FarPoint.Win.Spread.CellType.ICellType
      Public Property [Value] As Object
      Public Property [ColumnSpan] As Integer
      Public Property [HorizontalAlignment] As FarPoint.Win.Spread.CellHorizontalAlignment
      Public Property [VerticalAlignment] As FarPoint.Win.Spread.CellVerticalAlignment
      Public Property [Font] As System.Drawing.Font
      Public Property [BackColor] As System.Drawing.Color
      Public Property [Tag] As Object
      Public Property [ForeColor] As System.Drawing.Color
      Public Property [Locked] As Boolean
      Public Property [ParseFormatInfo] As System.Globalization.NumberFormatInfo
      Public Property [ParseFormatString] As String
  End Class
  Public Class StyleInfo
      Public Property [BackColor] As System.Drawing.Color
      Public Property [ForeColor] As System.Drawing.Color
      Public Property [Locked] As Boolean
      Public Property [Parent] As String
      Public Property [VisualStyles] As FarPoint.Win.VisualStyles
      Public Property [HorizontalAlignment] As FarPoint.Win.Spread.CellHorizontalAlignment
      Public Property [VerticalAlignment] As FarPoint.Win.Spread.CellVerticalAlignment
      Public Property [NoteIndicatorColor] As System.Drawing.Color
  End Class
  Public Class ColumnHeader
      Public ReadOnly Property [Cells] As FarPoint.Win.Spread.Cells
          Get
              Return Nothing
          End Get
      End Property
      Public ReadOnly Property [Columns] As FarPoint.Win.Spread.Columns
          Get
              Return Nothing
          End Get
      End Property
      Public Property [DefaultStyle] As FarPoint.Win.Spread.StyleInfo
      Public ReadOnly Property [Rows] As FarPoint.Win.Spread.Rows
          Get
              Return Nothing
          End Get
      End Property
      Public Property [Visible] As Boolean
  End Class
  Public Class RowHeader
      Public ReadOnly Property [Columns] As FarPoint.Win.Spread.Columns
          Get
              Return Nothing
          End Get
      End Property
      Public Property [DefaultStyle] As FarPoint.Win.Spread.StyleInfo
      Public ReadOnly Property [Rows] As FarPoint.Win.Spread.Rows
          Get
              Return Nothing
          End Get
      End Property
      Public Property [Visible] As Boolean
  End Class
  Public Class ColumnFooter
      Public ReadOnly Property [Columns] As FarPoint.Win.Spread.Columns
          Get
              Return Nothing
          End Get
      End Property
      Public Property [DefaultStyle] As FarPoint.Win.Spread.StyleInfo
      Public ReadOnly Property [Rows] As FarPoint.Win.Spread.Rows
          Get
              Return Nothing
          End Get
      End Property
  End Class
  Public Class FilterBar
      Public Property [DefaultStyle] As FarPoint.Win.Spread.StyleInfo
  End Class
  Public Class Cells
      Default Public Overloads ReadOnly Property [Item](row As Integer, column As Integer) As FarPoint.Win.Spread.Cell
          Get
              Return Nothing
          End Get
      End Property
      Public Function [Get](row As Integer, column As Integer) As FarPoint.Win.Spread.Cell
          Return Nothing
      End Function
      Default Public Overloads ReadOnly Property [Item](row As Integer, column As Integer, row2 As Integer, column2 As Integer) As FarPoint.Win.Spread.Cell
          Get
              Return Nothing
          End Get
      End Property
  End Class
  Public Class Columns
      Default Public Overloads ReadOnly Property [Item](index As Integer) As FarPoint.Win.Spread.Column
          Get
              Return Nothing
          End Get
      End Property
      Default Public Overloads ReadOnly Property [Item](label As String) As FarPoint.Win.Spread.Column
          Get
              Return Nothing
          End Get
      End Property
      Public Function [Get](index As Integer) As FarPoint.Win.Spread.Column
          Return Nothing
      End Function
      Public ReadOnly Property [Default] As FarPoint.Win.Spread.Column
          Get
              Return Nothing
          End Get
      End Property
      Public ReadOnly Property [Count] As Integer
          Get
              Return Nothing
          End Get
      End Property
  End Class
  Public Class Rows
      Default Public ReadOnly Property [Item](index As Integer) As FarPoint.Win.Spread.Row
          Get
              Return Nothing
          End Get
      End Property
      Public Function [Get](index As Integer) As FarPoint.Win.Spread.Row
          Return Nothing
      End Function
      Public ReadOnly Property [Default] As FarPoint.Win.Spread.Row
          Get
              Return Nothing
          End Get
      End Property
      Public ReadOnly Property [Count] As Integer
          Get
              Return Nothing
          End Get
      End Property
  End Class
  Public Class SheetViewCollection
      Default Public ReadOnly Property [Item](index As Integer) As FarPoint.Win.Spread.SheetView
          Get
              Return Nothing
          End Get
      End Property
      Public ReadOnly Property [Count] As Integer
          Get
              Return Nothing
          End Get
      End Property
      Public Sub [AddRange](sheets() As SheetView)
      End Sub
  End Class
  Public Class NamedStyleCollection
      Public Sub [AddRange](styles() As NamedStyle)
      End Sub
  End Class
  Public Class SheetSkin
  End Class
  Public Class SpreadScrollBar
      Public Property [Buttons] As FarPoint.Win.Spread.FpScrollBarButtonCollection
      Public Property [Name] As String
      Public Property [Renderer] As FarPoint.Win.Spread.FlatScrollBarRenderer
  End Class
  Public Class SheetTab
      Public Property [Font] As System.Drawing.Font
  End Class
  Public Class SheetTabStrip
      Public Property [ButtonPolicy] As FarPoint.Win.Spread.TabStripButtonPolicy
      Public Property [DefaultSheetTab] As FarPoint.Win.Spread.SheetTab
  End Class
End Namespace

Namespace Global.FarPoint.Win.Spread.CellType
  Public Class ButtonCellType
    Implements FarPoint.Win.Spread.CellType.ICellType
    Implements FarPoint.Win.Spread.CellType.ICellRenderer
      Public Property [ButtonColor2] As System.Drawing.Color
      Public Property [Text] As String
      Public Property [DarkColor] As System.Drawing.Color
      Public Property [TextColor] As System.Drawing.Color
  End Class
  Public Class CheckBoxCellType
    Implements FarPoint.Win.Spread.CellType.ICellType
    Implements FarPoint.Win.Spread.CellType.ICellRenderer
      Public Property [Caption] As String
      Public Property [Picture] As FarPoint.Win.Spread.CellType.CheckBoxPicture
  End Class
  Public Class FilterBarCellType
    Implements FarPoint.Win.Spread.CellType.ICellType
    Implements FarPoint.Win.Spread.CellType.ICellRenderer
      Public Property [FormatString] As String
  End Class
  Public Class FlatColumnFooterRenderer
    Implements FarPoint.Win.Spread.CellType.ICellRenderer
      Public Property [ActiveFontStyle] As System.Drawing.FontStyle
      Public Property [BackColor] As System.Drawing.Color
      Public Property [BackColor2] As System.Drawing.Color
      Public Property [DarkColor] As System.Drawing.Color
      Public Property [Font] As System.Drawing.Font
      Public Property [ForeColor] As System.Drawing.Color
      Public Property [HorizontalAlignment] As FarPoint.Win.HorizontalAlignment
      Public Property [LightColor] As System.Drawing.Color
      Public Property [Name] As String
      Public Property [TextRotationAngle] As Double
      Public Property [VerticalAlignment] As FarPoint.Win.VerticalAlignment
  End Class
  Public Class FlatColumnHeaderRenderer
    Implements FarPoint.Win.Spread.CellType.ICellRenderer
      Public Property [ActiveFontStyle] As System.Drawing.FontStyle
      Public Property [BackColor] As System.Drawing.Color
      Public Property [BackColor2] As System.Drawing.Color
      Public Property [DarkColor] As System.Drawing.Color
      Public Property [Font] As System.Drawing.Font
      Public Property [ForeColor] As System.Drawing.Color
      Public Property [HorizontalAlignment] As FarPoint.Win.HorizontalAlignment
      Public Property [LightColor] As System.Drawing.Color
      Public Property [Name] As String
      Public Property [TextRotationAngle] As Double
      Public Property [VerticalAlignment] As FarPoint.Win.VerticalAlignment
  End Class
  Public Class FlatCornerFooterRenderer
    Implements FarPoint.Win.Spread.CellType.ICellRenderer
  End Class
  Public Class FlatCornerHeaderRenderer
    Implements FarPoint.Win.Spread.CellType.ICellRenderer
  End Class
  Public Class FlatFilterBarHeaderRenderer
    Implements FarPoint.Win.Spread.CellType.ICellRenderer
      Public Property [BackColor] As System.Drawing.Color
      Public Property [BackColor2] As System.Drawing.Color
      Public Property [DarkColor] As System.Drawing.Color
      Public Property [Font] As System.Drawing.Font
      Public Property [ForeColor] As System.Drawing.Color
      Public Property [HorizontalAlignment] As FarPoint.Win.HorizontalAlignment
      Public Property [LightColor] As System.Drawing.Color
      Public Property [Name] As String
      Public Property [TextRotationAngle] As Double
      Public Property [VerticalAlignment] As FarPoint.Win.VerticalAlignment
  End Class
  Public Class FlatRowHeaderRenderer
    Implements FarPoint.Win.Spread.CellType.ICellRenderer
      Public Property [ActiveFontStyle] As System.Drawing.FontStyle
      Public Property [BackColor] As System.Drawing.Color
      Public Property [BackColor2] As System.Drawing.Color
      Public Property [DarkColor] As System.Drawing.Color
      Public Property [Font] As System.Drawing.Font
      Public Property [ForeColor] As System.Drawing.Color
      Public Property [HorizontalAlignment] As FarPoint.Win.HorizontalAlignment
      Public Property [LightColor] As System.Drawing.Color
      Public Property [Name] As String
      Public Property [TextRotationAngle] As Double
      Public Property [VerticalAlignment] As FarPoint.Win.VerticalAlignment
  End Class
  Public Class GeneralCellType
    Implements FarPoint.Win.Spread.CellType.ICellType
    Implements FarPoint.Win.Spread.CellType.ICellRenderer
      Public Property [BackgroundImage] As FarPoint.Win.Picture
  End Class
  Public Class ImageCellType
    Implements FarPoint.Win.Spread.CellType.ICellType
    Implements FarPoint.Win.Spread.CellType.ICellRenderer
      Public Property [Style] As FarPoint.Win.RenderStyle
      Public Property [TransparencyColor] As System.Drawing.Color
      Public Property [TransparencyTolerance] As Integer
  End Class
  Public Class RichTextCellType
    Implements FarPoint.Win.Spread.CellType.ICellType
    Implements FarPoint.Win.Spread.CellType.ICellRenderer
      Public Property [WordWrap] As Boolean
      Public Property [ReadOnly] As Boolean
      Public Property [MaxLength] As Integer
      Public Property [Multiline] As Boolean
  End Class
  Public Class TextCellType
    Implements FarPoint.Win.Spread.CellType.ICellType
    Implements FarPoint.Win.Spread.CellType.ICellRenderer
      Public Property [Static] As Boolean
      Public Property [MaxLength] As Integer
      Public Property [Multiline] As Boolean
      Public Property [WordWrap] As Boolean
  End Class
  Public Interface ICellType
  End Interface
  Public Interface ICellRenderer
  End Interface
  Public Class CheckBoxPicture
      Public Property [False] As System.Drawing.Image
      Public Property [True] As System.Drawing.Image
      Public Property [Indeterminate] As System.Drawing.Image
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
      Public Sub New(image As System.Drawing.Image, style As RenderStyle, transparencyColor As System.Drawing.Color, transparencyTolerance As Integer, hAlign As HorizontalAlignment, vAlign As VerticalAlignment)
      End Sub
  End Class
  Public Enum ComplexBorderSideStyle
    Zz_None
  End Enum
  Public Enum HorizontalAlignment
    [Center]
    [Left]
  End Enum
  Public Enum RenderStyle
    [Normal]
  End Enum
  Public Enum VerticalAlignment
    [Center]
    [Top]
  End Enum
  Public Enum VisualStyles
    [Auto]
    [Off]
  End Enum
End Namespace

Namespace Global.FarPoint.Win.Spread.Model
  Public Enum ReferenceStyle
    [A1]
    [R1C1]
  End Enum
  Public Enum SelectionPolicy
    [Single]
  End Enum
  Public Enum SelectionUnit
    [Row]
  End Enum
  Public Enum SortIndicator
    [Ascending]
    [Descending]
    [None]
  End Enum
  Public Class CellRange
      Public Property [Row] As Integer
      Public Property [Column] As Integer
  End Class
End Namespace
