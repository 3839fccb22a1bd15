' Stand-in for the maker's shared library pelnodexModComSpread (the original can't be had here):
' the Spread grid helpers that src/ uses (cursor, cell borders, sorting by a clicked column
' header), written against the FarPoint stand-in in stubs/FarPoint.vb.
' SetPreferHeight lives in pelnodexModCommon.modCommon (callers that import only that module use it).
Option Strict Off

Imports FarPoint.Win.Spread

Namespace Global.pelnodexModComSpread
    Public Module modComSpread

        ' Gives every spread on the form (also inside panels) the ordinary arrow cursor.
        Public Sub SpreadSetCursor(ByVal parent As Control)
            For Each c As Control In parent.Controls
                If TypeOf c Is FpSpread Then
                    Dim spr As FpSpread = c
                    spr.SetCursor(CursorType.Normal, Cursors.Arrow)
                    spr.SetCursor(CursorType.LockedCell, Cursors.Arrow)
                End If
                If c.HasChildren Then SpreadSetCursor(c)
            Next
        End Sub

        ' Gives the cells of the range (row, col)-(row2, col2), both corners included, the border
        ' side on the chosen edges (left, top, right, bottom) and no line on the others.
        ' The FarPoint stand-in has no cell border yet; this sets Cell.Border to a
        ' FarPoint.Win.ComplexBorder(left, top, right, bottom) when both exist, else does nothing.
        Public Sub BorderSet(ByVal sheet As SheetView, ByVal row As Integer, ByVal col As Integer, ByVal row2 As Integer, ByVal col2 As Integer,
                             ByVal side As FarPoint.Win.ComplexBorderSide, ByVal left As Boolean, ByVal top As Boolean, ByVal right As Boolean, ByVal bottom As Boolean)
            Dim borderType As Type = GetType(FarPoint.Win.ComplexBorderSide).Assembly.GetType("FarPoint.Win.ComplexBorder")
            If sheet Is Nothing OrElse borderType Is Nothing OrElse GetType(Cell).GetProperty("Border") Is Nothing Then Exit Sub
            Dim none As New FarPoint.Win.ComplexBorderSide()
            Dim border As Object = Activator.CreateInstance(borderType, If(left, side, none), If(top, side, none), If(right, side, none), If(bottom, side, none))
            For r As Integer = Math.Max(0, row) To Math.Min(row2, sheet.RowCount - 1)
                For c As Integer = Math.Max(0, col) To Math.Min(col2, sheet.ColumnCount - 1)
                    CallByName(sheet.Cells(r, c), "Border", CallType.Set, border)
                Next
            Next
        End Sub

        Private ReadOnly lastSort As New System.Runtime.CompilerServices.ConditionalWeakTable(Of SheetView, String)

        ' Sorts the rows of the active sheet by the clicked column, ascending on the first click and
        ' descending on the next click on the same column (also shown by the column's SortIndicator).
        ' Numbers are compared as numbers, other text as text; rows keep their cells, tags, heights
        ' and visibility.
        Public Sub SpreadSort(ByVal spread As FpSpread, ByVal e As CellClickEventArgs)
            Dim sh As SheetView = spread.ActiveSheet
            If sh Is Nothing OrElse e.Column < 0 OrElse e.Column >= sh.ColumnCount OrElse sh.RowCount < 2 Then Exit Sub

            ' Ascending unless the last sort of this sheet was ascending on the same column.
            Dim last As String = Nothing
            lastSort.TryGetValue(sh, last)
            Dim asc As Boolean = last <> e.Column & "A"
            lastSort.Remove(sh)
            lastSort.Add(sh, e.Column & If(asc, "A", "D"))
            For c As Integer = 0 To sh.ColumnCount - 1
                sh.Columns(c).SortIndicator = FarPoint.Win.Spread.Model.SortIndicator.None
            Next
            sh.Columns(e.Column).SortIndicator = If(asc, FarPoint.Win.Spread.Model.SortIndicator.Ascending, FarPoint.Win.Spread.Model.SortIndicator.Descending)

            ' Take every row out of the sheet.
            Dim rows As New List(Of SavedRow)
            For r As Integer = 0 To sh.RowCount - 1
                Dim sr As New SavedRow
                sr.Key = sh.Cells(r, e.Column).Text & ""
                If sr.Key = "" AndAlso sh.Cells(r, e.Column).Value IsNot Nothing Then sr.Key = sh.Cells(r, e.Column).Value.ToString()
                sr.Tag = sh.Rows(r).Tag
                sr.Height = sh.Rows(r).Height
                sr.Visible = sh.Rows(r).Visible
                ReDim sr.Cells(sh.ColumnCount - 1)
                For c As Integer = 0 To sh.ColumnCount - 1
                    Dim cl As Cell = sh.Cells(r, c)
                    Dim sc As New SavedCell
                    sc.CellType = cl.CellType
                    sc.Value = cl.Value
                    sc.Tag = cl.Tag
                    sc.BackColor = cl.BackColor
                    sc.ForeColor = cl.ForeColor
                    sc.Font = cl.Font
                    sc.Locked = cl.Locked
                    sc.HAlign = cl.HorizontalAlignment
                    sc.VAlign = cl.VerticalAlignment
                    sc.ColumnSpan = cl.ColumnSpan
                    sr.Cells(c) = sc
                Next
                rows.Add(sr)
            Next

            ' OrderBy keeps the order of equal rows.
            Dim sorted As List(Of SavedRow)
            If asc Then
                sorted = rows.OrderBy(Function(x) x.Key, New SortKeyComparer).ToList()
            Else
                sorted = rows.OrderByDescending(Function(x) x.Key, New SortKeyComparer).ToList()
            End If

            ' Put them back in the new order.
            For r As Integer = 0 To sorted.Count - 1
                Dim sr As SavedRow = sorted(r)
                sh.Rows(r).Tag = sr.Tag
                sh.Rows(r).Height = sr.Height
                sh.Rows(r).Visible = sr.Visible
                For c As Integer = 0 To sr.Cells.Length - 1
                    Dim cl As Cell = sh.Cells(r, c)
                    Dim sc As SavedCell = sr.Cells(c)
                    cl.CellType = sc.CellType
                    cl.Value = sc.Value
                    cl.Tag = sc.Tag
                    cl.BackColor = sc.BackColor
                    cl.ForeColor = sc.ForeColor
                    cl.Font = sc.Font
                    cl.Locked = sc.Locked OrElse sh.Columns(c).Locked    ' an unset cell reads False: keep the column's lock
                    cl.HorizontalAlignment = sc.HAlign
                    cl.VerticalAlignment = sc.VAlign
                    cl.ColumnSpan = sc.ColumnSpan
                Next
            Next
        End Sub

        ' Same as SpreadSort (the name used for the user list).
        Public Sub SprSort(ByVal spread As FpSpread, ByVal e As CellClickEventArgs)
            SpreadSort(spread, e)
        End Sub

        Private Class SavedRow
            Public Key As String
            Public Tag As Object
            Public Height As Single
            Public Visible As Boolean
            Public Cells() As SavedCell
        End Class

        Private Class SavedCell
            Public CellType As FarPoint.Win.Spread.CellType.ICellType
            Public Value As Object
            Public Tag As Object
            Public BackColor, ForeColor As Color
            Public Font As Font
            Public Locked As Boolean
            Public HAlign As CellHorizontalAlignment
            Public VAlign As CellVerticalAlignment
            Public ColumnSpan As Integer
        End Class

        ' Both numbers: by value; otherwise by text in the current culture.
        Private Class SortKeyComparer
            Implements IComparer(Of String)
            Public Function Compare(ByVal a As String, ByVal b As String) As Integer Implements IComparer(Of String).Compare
                Dim x, y As Double
                If Double.TryParse(a, x) AndAlso Double.TryParse(b, y) Then Return x.CompareTo(y)
                Return String.Compare(a, b, StringComparison.CurrentCulture)
            End Function
        End Class

    End Module
End Namespace
