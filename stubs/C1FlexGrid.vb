' Stand-in for the commercial grid C1.Win.C1FlexGrid: a Control hosting a DataGridView whose rows are the grid's rows one for one.
Imports System.ComponentModel
Imports System.Drawing.Printing

Namespace C1.Win.C1FlexGrid.Util.BaseControls
    Public Enum BorderStyleEnum
        Light3D = 1
    End Enum
End Namespace

Namespace C1.Win.C1FlexGrid

    <Flags()> Public Enum EditFlags
        None = 0
    End Enum

    <Flags()> Public Enum ScrollFlags
        AlwaysVisible = 1
    End Enum

    Public Enum VisualStyle
        Office2007Blue = 1
    End Enum

    Public Enum SelectionModeEnum
        Row = 1
        RowRange = 2
    End Enum

    Public Enum AllowMergingEnum
        Spill = 1
    End Enum

    <Flags()> Public Enum FileFlags
        IncludeFixedCells = 1
        SaveMergedRanges = 2
    End Enum

    <Flags()> Public Enum PrintGridFlags
        FitToPage = 1
        FitToPageWidth = 2
        ShowPageSetupDialog = 4
        ShowPreviewDialog = 8
        ExtendLastCol = 16
    End Enum

    Public Class RowColEventArgs
        Inherits EventArgs
        Public ReadOnly Row As Integer
        Public ReadOnly Col As Integer
        Public Cancel As Boolean
        Public Sub New(ByVal row As Integer, ByVal col As Integer)
            Me.Row = row
            Me.Col = col
        End Sub
    End Class

    Public Class CellRange
        Public r1 As Integer
    End Class

    Public Class CellStyle
        Private _wrap As Boolean
        Friend Owner As C1FlexGrid
        Public Property WordWrap() As Boolean
            Get
                Return _wrap
            End Get
            Set(ByVal value As Boolean)
                _wrap = value
                If Owner IsNot Nothing Then Owner.UpdateRows()
            End Set
        End Property
    End Class

    ' Editor.WordWrap is kept only (the grids that set it are read-only).
    Public Class CellStyleCollection
        Public ReadOnly Editor As New CellStyle
        Public ReadOnly Fixed As New CellStyle
    End Class

    Public Class Row
        Private ReadOnly _g As C1FlexGrid
        Private ReadOnly _r As DataGridViewRow
        Friend Sub New(ByVal g As C1FlexGrid, ByVal r As DataGridViewRow)
            _g = g
            _r = r
        End Sub
        Default Public Property Item(ByVal col As Integer) As Object
            Get
                Return _r.Cells(col).Value
            End Get
            Set(ByVal value As Object)
                _g.SetCell(_r.Index, col, value)
            End Set
        End Property
        Default Public Property Item(ByVal colName As String) As Object
            Get
                Return Item(_g.ColIndex(colName))
            End Get
            Set(ByVal value As Object)
                Item(_g.ColIndex(colName)) = value
            End Set
        End Property
        Public Property Height() As Integer
            Get
                Return _r.Height
            End Get
            Set(ByVal value As Integer)
                _r.Height = Math.Max(value, _g.Rows.MinSize)
                _g.UpdateRows()
            End Set
        End Property
        ' Kept only: cells are not drawn merged.
        Public Property AllowMerging() As Boolean
            Get
                Return _r.Tag IsNot Nothing
            End Get
            Set(ByVal value As Boolean)
                _r.Tag = If(value, CObj(True), Nothing)
            End Set
        End Property
    End Class

    Public Class Column
        Public AllowMerging As Boolean ' kept only: cells are not drawn merged
    End Class

    Public Class ColumnCollection
        Inherits List(Of Column)
    End Class

    Public Class RowCollection
        Private ReadOnly _g As C1FlexGrid
        Private ReadOnly V As DataGridView
        Private _fixed As Integer = 1
        Private _min As Integer = 2
        Private _wanted As Integer = 1
        Friend Sub New(ByVal g As C1FlexGrid)
            _g = g
            V = g.View
        End Sub

        ' With AllowAddNew the last row is the empty new row, counted here; never fewer than the fixed rows plus it.
        Public Property Count() As Integer
            Get
                Return If(V.ColumnCount = 0, _wanted, V.RowCount)
            End Get
            Set(ByVal value As Integer)
                _wanted = value
                If V.ColumnCount = 0 Then Return
                If _g.AllowAddNew Then value = Math.Max(value, _fixed + 1)
                _g.Busy += 1
                Do While V.RowCount > value
                    Drop(V.RowCount - If(_g.AllowAddNew, 2, 1))
                Loop
                Do While V.RowCount < value
                    V.Rows.Add()
                Loop
                _g.Busy -= 1
                _g.UpdateRows()
            End Set
        End Property

        Default Public ReadOnly Property Item(ByVal i As Integer) As Row
            Get
                Return New Row(_g, V.Rows(i))
            End Get
        End Property

        ' A data row at the end (before the new row when AllowAddNew).
        Public Function Add() As Row
            Dim i As Integer = V.RowCount - If(_g.AllowAddNew, 1, 0)
            V.Rows.Insert(i, 1)
            Return Item(i)
        End Function

        Public Sub Remove(ByVal i As Integer)
            If _g.AllowAddNew AndAlso i = V.RowCount - 1 Then Return
            _g.Busy += 1
            Drop(i)
            _g.Busy -= 1
            _g.UpdateRows()
        End Sub

        ' Mono keeps the current cell on a removed row (and fails on leaving it): clear it first, then put it back.
        Private Sub Drop(ByVal i As Integer)
            Dim cur As Integer = _g.Row
            If cur >= i Then V.CurrentCell = Nothing
            V.Rows.RemoveAt(i)
            If cur >= i Then _g.Row = Math.Min(If(cur > i, cur - 1, cur), V.RowCount - 1)
        End Sub

        Public Property Fixed() As Integer
            Get
                Return _fixed
            End Get
            Set(ByVal value As Integer)
                _fixed = value
                Count = Math.Max(Count, value)
            End Set
        End Property

        Public Property DefaultSize() As Integer
            Get
                Return V.RowTemplate.Height
            End Get
            Set(ByVal value As Integer)
                ' Mono draws no text in a row lower than the font height + 6.
                value = Math.Max(Math.Max(value, _min), _g.Font.Height + 6)
                V.RowTemplate.Height = value
                For Each r As DataGridViewRow In V.Rows
                    r.Height = value
                Next
                _g.UpdateRows()
            End Set
        End Property

        Public Property MinSize() As Integer
            Get
                Return _min
            End Get
            Set(ByVal value As Integer)
                _min = value
                DefaultSize = DefaultSize
            End Set
        End Property
    End Class

    Public Class C1FlexGrid
        Inherits Control
        Implements ISupportInitialize

        Friend ReadOnly View As New GridView
        Friend Busy As Integer
        Friend FixedCols As Integer
        Private _addNew As Boolean
        Private _columnInfo As String = ""
        Private _lastRow As Integer = -1

        Public ReadOnly Rows As RowCollection
        Public ReadOnly Cols As New ColumnCollection
        Public ReadOnly Styles As New CellStyleCollection
        ''' <summary>
        ''' StyleInfo, AllowMerging, EditOptions, NewRowWatermark, ScrollOptions, VisualStyle and
        ''' BorderStyle are only stored here and nothing reads them back, so the view never changes
        ''' when they are set, whereas in C1FlexGrid setting any of them changes how the grid looks
        ''' or behaves.
        ''' </summary>
        Public Property StyleInfo As String = ""
        Public Property AllowMerging As AllowMergingEnum
        Public Property EditOptions As EditFlags
        Public Property NewRowWatermark As String = ""
        Public Property ScrollOptions As ScrollFlags
        Public Property VisualStyle As VisualStyle
        Public Shadows Property BorderStyle As Util.BaseControls.BorderStyleEnum

        Public Event CellChanged As EventHandler(Of RowColEventArgs)
        Public Event BeforeEdit As EventHandler(Of RowColEventArgs)
        Public Event AfterAddRow As EventHandler(Of RowColEventArgs)
        Public Event SelChange As EventHandler

        Public Sub New()
            View.Owner = Me
            Rows = New RowCollection(Me)
            Styles.Fixed.Owner = Me
            With View
                .Dock = DockStyle.Fill
                .BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
                .SelectionMode = DataGridViewSelectionMode.FullRowSelect
                .RowHeadersVisible = False
                .AllowUserToAddRows = False
                .AllowUserToDeleteRows = False
                .ClipboardCopyMode = DataGridViewClipboardCopyMode.Disable
                .DefaultCellStyle.DataSourceNullValue = Nothing
            End With
            Controls.Add(View)
            AddHandler View.CellBeginEdit, AddressOf OnViewBeginEdit
            AddHandler View.CellValidating, AddressOf OnViewValidating
            AddHandler View.CellValueChanged, AddressOf OnViewValueChanged
            AddHandler View.CurrentCellChanged, AddressOf OnViewCurrentCellChanged
            AddHandler View.CellPainting, AddressOf OnViewCellPainting
            AddHandler View.EditingControlShowing, AddressOf OnViewEditingControlShowing
        End Sub

        ' ColumnInfo: columns joined by "|", each "Name;Caption;Width;Fixed" (Name may be empty; Fixed 1 = row-header column); captions fill row 0.
        Public Property ColumnInfo() As String
            Get
                Return _columnInfo
            End Get
            Set(ByVal value As String)
                _columnInfo = value
                Dim n As Integer = Rows.Count
                View.Columns.Clear()
                Cols.Clear()
                FixedCols = 0
                Dim captions As New List(Of String)
                For Each spec As String In value.Split("|"c)
                    Dim p() As String = (spec & ";;;").Split(";"c)
                    Dim c As New DataGridViewTextBoxColumn
                    c.Name = p(0)
                    c.SortMode = DataGridViewColumnSortMode.NotSortable
                    If Val(p(2)) > 0 Then c.Width = CInt(Val(p(2)))
                    If p(3) = "1" Then FixedCols = View.ColumnCount + 1
                    View.Columns.Add(c)
                    Cols.Add(New Column)
                    captions.Add(p(1))
                Next
                Rows.Count = Math.Max(n, Rows.Fixed)
                Busy += 1
                For i As Integer = 0 To captions.Count - 1
                    If captions(i) <> "" Then View(i, 0).Value = captions(i)
                Next
                Busy -= 1
                ExtendLastCol = ExtendLastCol
                UpdateRows()
            End Set
        End Property

        ' Fixed rows are hidden rows of the view whose texts, a line per row, are the column headers (Mono's view lets frozen rows
        ' scroll away). A fixed column is read-only, frozen and grey. With AllowAddNew a new row is always last.
        Friend Sub UpdateRows()
            If _addNew AndAlso View.ColumnCount > 0 AndAlso View.RowCount <= Rows.Fixed Then View.Rows.Add()
            Dim nf As Integer = Math.Min(Rows.Fixed, View.RowCount)
            Dim h As Integer = 0
            If View.CurrentCellAddress.Y >= 0 AndAlso View.CurrentCellAddress.Y < nf Then View.CurrentCell = Nothing
            For i As Integer = 0 To nf - 1
                View.Rows(i).Visible = False
                h += View.Rows(i).Height
            Next
            Dim wrap As DataGridViewTriState = If(Styles.Fixed.WordWrap, DataGridViewTriState.True, DataGridViewTriState.False)
            For Each c As DataGridViewColumn In View.Columns
                Dim t(nf - 1) As String
                For i As Integer = 0 To nf - 1
                    t(i) = Convert.ToString(View(c.Index, i).Value)
                Next
                c.HeaderText = String.Join(vbLf, t)
                If c.Index < FixedCols Then
                    c.ReadOnly = True
                    c.Frozen = True
                    c.DefaultCellStyle.BackColor = SystemColors.Control
                    c.DefaultCellStyle.WrapMode = wrap
                End If
            Next
            View.ColumnHeadersDefaultCellStyle.WrapMode = wrap
            View.ColumnHeadersVisible = nf > 0
            If h > 0 Then View.ColumnHeadersHeight = h
            OnViewCurrentCellChanged(Nothing, Nothing)
        End Sub

        Friend Function ColIndex(ByVal name As String) As Integer
            For Each c As DataGridViewColumn In View.Columns
                If c.Name <> "" AndAlso c.Name = name Then Return c.Index
            Next
            Throw New ArgumentException("No column named " & name)
        End Function

        ' Code writes a cell: a value put into the new row makes it a data row.
        Friend Sub SetCell(ByVal r As Integer, ByVal c As Integer, ByVal value As Object)
            Busy += 1
            Try
                View(c, r).Value = value
                If _addNew AndAlso r = View.RowCount - 1 AndAlso value IsNot Nothing Then View.Rows.Add()
            Finally
                Busy -= 1
            End Try
            If r < Rows.Fixed Then UpdateRows()
            RaiseEvent CellChanged(Me, New RowColEventArgs(r, c))
        End Sub

        Public Property AllowAddNew() As Boolean
            Get
                Return _addNew
            End Get
            Set(ByVal value As Boolean)
                _addNew = value
                UpdateRows()
            End Set
        End Property

        Public Property AllowEditing() As Boolean
            Get
                Return Not View.ReadOnly
            End Get
            Set(ByVal value As Boolean)
                View.ReadOnly = Not value
            End Set
        End Property

        ' Ctrl+C copies the selected cells.
        Public Property AutoClipboard() As Boolean
            Get
                Return View.ClipboardCopyMode <> DataGridViewClipboardCopyMode.Disable
            End Get
            Set(ByVal value As Boolean)
                View.ClipboardCopyMode = If(value, DataGridViewClipboardCopyMode.EnableWithoutHeaderText, DataGridViewClipboardCopyMode.Disable)
            End Set
        End Property

        ' The last column fills the width left over.
        Public Property ExtendLastCol() As Boolean
            Get
                Return View.ColumnCount > 0 AndAlso View.Columns(View.ColumnCount - 1).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            End Get
            Set(ByVal value As Boolean)
                If View.ColumnCount = 0 Then Return
                View.Columns(View.ColumnCount - 1).AutoSizeMode = If(value, DataGridViewAutoSizeColumnMode.Fill, DataGridViewAutoSizeColumnMode.NotSet)
            End Set
        End Property

        Public Property ScrollBars() As ScrollBars
            Get
                Return View.ScrollBars
            End Get
            Set(ByVal value As ScrollBars)
                View.ScrollBars = value
            End Set
        End Property

        Public Property SelectionMode() As SelectionModeEnum
            Get
                Return If(View.MultiSelect, SelectionModeEnum.RowRange, SelectionModeEnum.Row)
            End Get
            Set(ByVal value As SelectionModeEnum)
                View.MultiSelect = (value = SelectionModeEnum.RowRange)
            End Set
        End Property

        ' The current row, -1 when there is none; a fixed row given moves it to the first data row.
        Public Property Row() As Integer
            Get
                Return View.CurrentCellAddress.Y
            End Get
            Set(ByVal value As Integer)
                If value >= 0 Then value = Math.Max(value, Rows.Fixed)
                If value < 0 OrElse value >= View.RowCount OrElse FixedCols >= View.ColumnCount Then
                    View.CurrentCell = Nothing
                Else
                    View.CurrentCell = View.Rows(value).Cells(Math.Max(View.CurrentCellAddress.X, FixedCols))
                End If
            End Set
        End Property

        Public ReadOnly Property Selection() As CellRange
            Get
                ' Only r1 is filled, with the current row (or -1 when there is none); C1FlexGrid's
                ' CellRange also carries c1, r2 and c2, so a multi-row selection made with
                ' RowRange is not reported here.
                Return New CellRange With {.r1 = Row}
            End Get
        End Property

        Public Sub SetCellImage(ByVal row As Integer, ByVal col As Integer, ByVal img As Image)
            View(col, row).Tag = img
            View.InvalidateCell(col, row)
        End Sub

        Protected Overrides Sub OnForeColorChanged(ByVal e As EventArgs)
            MyBase.OnForeColorChanged(e)
            View.DefaultCellStyle.ForeColor = ForeColor
        End Sub

        Protected Overrides Sub OnGotFocus(ByVal e As EventArgs)
            MyBase.OnGotFocus(e)
            View.Focus()
        End Sub

        Private Sub OnViewBeginEdit(ByVal sender As Object, ByVal e As DataGridViewCellCancelEventArgs)
            Dim a As New RowColEventArgs(e.RowIndex, e.ColumnIndex)
            RaiseEvent BeforeEdit(Me, a)
            e.Cancel = a.Cancel
        End Sub

        ' Typing into the new row makes it a data row, below which a fresh new row appears (before the typed value lands).
        Private Sub OnViewValidating(ByVal sender As Object, ByVal e As DataGridViewCellValidatingEventArgs)
            If Not (_addNew AndAlso View.IsCurrentCellInEditMode AndAlso e.RowIndex = View.RowCount - 1) Then Return
            If Convert.ToString(e.FormattedValue) = "" Then Return
            View.Rows.Add()
            RaiseEvent AfterAddRow(Me, New RowColEventArgs(e.RowIndex, e.ColumnIndex))
        End Sub

        ' A handler's error is reported as an unhandled one; Mono's grid would swallow it and stay in edit mode.
        Private Sub OnViewValueChanged(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs)
            Try
                If Busy = 0 AndAlso e.RowIndex >= 0 Then RaiseEvent CellChanged(Me, New RowColEventArgs(e.RowIndex, e.ColumnIndex))
            Catch ex As Exception
                Application.OnThreadException(ex)
            End Try
        End Sub

        Private Sub OnViewCurrentCellChanged(ByVal sender As Object, ByVal e As EventArgs)
            If Busy > 0 OrElse Row = _lastRow Then Return
            _lastRow = Row
            RaiseEvent SelChange(Me, EventArgs.Empty)
        End Sub

        ' A cell image is drawn at the right end of the cell.
        Private Sub OnViewCellPainting(ByVal sender As Object, ByVal e As DataGridViewCellPaintingEventArgs)
            If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Return
            Dim img As Image = TryCast(View(e.ColumnIndex, e.RowIndex).Tag, Image)
            If img Is Nothing Then Return
            e.Paint(e.CellBounds, DataGridViewPaintParts.All)
            Dim h As Integer = Math.Min(img.Height, e.CellBounds.Height - 4)
            Dim w As Integer = img.Width * h \ Math.Max(img.Height, 1)
            e.Graphics.DrawImage(img, e.CellBounds.Right - w - 2, e.CellBounds.Top + (e.CellBounds.Height - h) \ 2, w, h)
            e.Handled = True
        End Sub

        Private Sub OnViewEditingControlShowing(ByVal sender As Object, ByVal e As DataGridViewEditingControlShowingEventArgs)
            Dim tb As TextBox = TryCast(e.Control, TextBox)
            If tb Is Nothing Then Return
            RemoveHandler tb.KeyDown, AddressOf OnEditorKeyDown
            AddHandler tb.KeyDown, AddressOf OnEditorKeyDown
        End Sub

        ' Mono's view does not end an edit on Enter or Tab.
        Private Sub OnEditorKeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
            If e.KeyCode <> Keys.Enter AndAlso e.KeyCode <> Keys.Tab Then Return
            e.Handled = True
            View.EndEdit()
        End Sub

        ' The cells as tab-separated text (one sheet, so sheetName is not written); the new row is left out.
        Public Sub SaveExcel(ByVal path As String, ByVal sheetName As String, ByVal flags As FileFlags)
            Dim all As Boolean = (flags And FileFlags.IncludeFixedCells) <> 0
            Dim sb As New System.Text.StringBuilder
            For r As Integer = If(all, 0, Rows.Fixed) To LastRow()
                Dim cells As New List(Of String)
                For c As Integer = If(all, 0, FixedCols) To View.ColumnCount - 1
                    cells.Add(Convert.ToString(View(c, r).Value).Replace(vbTab, " ").Replace(vbCr, " ").Replace(vbLf, " "))
                Next
                sb.Append(String.Join(vbTab, cells.ToArray())).Append(vbCrLf)
            Next
            System.IO.File.WriteAllText(path, sb.ToString(), System.Text.Encoding.UTF8)
        End Sub

        Private Function LastRow() As Integer
            Return View.RowCount - If(_addNew, 2, 1)
        End Function

        ''' <summary>
        ''' FitToPage is handled exactly like FitToPageWidth, so the grid is only narrowed to the
        ''' page width and its rows still run onto further pages; in C1FlexGrid, FitToPage scales
        ''' the whole grid onto a single page.
        ''' </summary>
        Public Sub PrintGrid(ByVal title As String, ByVal flags As PrintGridFlags)
            Dim doc As New PrintDocument
            doc.DocumentName = title
            Dim nextRow As Integer
            AddHandler doc.BeginPrint, Sub(s As Object, e As PrintEventArgs) nextRow = Rows.Fixed
            AddHandler doc.PrintPage, Sub(s As Object, e As PrintPageEventArgs) nextRow = PrintPage(e, title, flags, nextRow)
            If (flags And PrintGridFlags.ShowPageSetupDialog) <> 0 Then
                Using dlg As New PageSetupDialog
                    dlg.Document = doc
                    If dlg.ShowDialog() <> DialogResult.OK Then Return
                End Using
            End If
            If (flags And PrintGridFlags.ShowPreviewDialog) <> 0 Then
                Using dlg As New PrintPreviewDialog
                    dlg.Document = doc
                    dlg.ShowDialog()
                End Using
            Else
                doc.Print()
            End If
        End Sub

        ' One page: the title, the fixed rows, then data rows from first on, scaled down to the page width when the flags
        ' ask (one page or many); returns the row the next page starts with.
        Private Function PrintPage(ByVal e As PrintPageEventArgs, ByVal title As String, ByVal flags As PrintGridFlags, ByVal first As Integer) As Integer
            Dim m As Rectangle = e.MarginBounds
            Dim g As Graphics = e.Graphics
            Dim y As Single = m.Top
            Using tf As New Font(Font, FontStyle.Bold)
                g.DrawString(title, tf, Brushes.Black, m.Left, y)
                y += tf.GetHeight(g) * 1.5F
            End Using
            Dim total As Single = 0
            For Each c As DataGridViewColumn In View.Columns
                total += c.Width
            Next
            Dim s As Single = If((flags And (PrintGridFlags.FitToPage Or PrintGridFlags.FitToPageWidth)) <> 0 AndAlso total > m.Width, m.Width / total, 1)
            Dim extra As Single = If((flags And PrintGridFlags.ExtendLastCol) <> 0, Math.Max(m.Width - total * s, 0), 0)
            Dim r As Integer = If(Rows.Fixed > 0, 0, first)
            Using f As New Font(Font.FontFamily, Font.SizeInPoints * s, Font.Style), sf As New StringFormat
                sf.LineAlignment = StringAlignment.Center
                sf.Trimming = StringTrimming.EllipsisCharacter
                Do While r <= LastRow()
                    Dim h As Single = View.Rows(r).Height * s
                    If r > first AndAlso y + h > m.Bottom Then Exit Do
                    Dim x As Single = m.Left
                    For Each c As DataGridViewColumn In View.Columns
                        Dim cell As New RectangleF(x, y, c.Width * s + If(c.Index = View.ColumnCount - 1, extra, 0), h)
                        If r < Rows.Fixed OrElse c.Index < FixedCols Then g.FillRectangle(Brushes.Gainsboro, cell)
                        g.DrawRectangle(Pens.Gray, cell.X, cell.Y, cell.Width, cell.Height)
                        g.DrawString(Convert.ToString(View(c.Index, r).Value), f, Brushes.Black, cell, sf)
                        x += cell.Width
                    Next
                    y += h
                    r = If(r = Rows.Fixed - 1, first, r + 1)
                Loop
            End Using
            e.HasMorePages = r <= LastRow()
            Return r
        End Function

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ' The hosted view: fixed rows and columns never hold the current cell.
    Friend Class GridView
        Inherits DataGridView
        Friend Owner As C1FlexGrid

        Protected Overrides Function SetCurrentCellAddressCore(ByVal columnIndex As Integer, ByVal rowIndex As Integer, ByVal setAnchorCellAddress As Boolean, ByVal validateCurrentCell As Boolean, ByVal throughMouseClick As Boolean) As Boolean
            If rowIndex >= 0 Then
                rowIndex = Math.Max(rowIndex, Owner.Rows.Fixed)
                columnIndex = Math.Max(columnIndex, Owner.FixedCols)
                If rowIndex >= RowCount OrElse columnIndex >= ColumnCount Then
                    rowIndex = -1
                    columnIndex = -1
                End If
            End If
            Return MyBase.SetCurrentCellAddressCore(columnIndex, rowIndex, setAnchorCellAddress, validateCurrentCell, throughMouseClick)
        End Function
    End Class

End Namespace
