' Stand-in for DevExpress XtraGrid views (BaseView, GridView): rows, focus, cell values, editing
' through repository items, row indicator, footer, find box, layout XML. Own code, written from
' the callers in src/.
Imports System.Xml
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Export
Imports DevExpress.XtraExport

Namespace DevExpress.XtraGrid.Views.Base

    Public Enum ShowButtonModeEnum
        [Default] = 0
        ShowAlways = 1
    End Enum

    Public Delegate Sub CellValueChangedEventHandler(sender As Object, e As CellValueChangedEventArgs)

    Partial Public Class CellValueChangedEventArgs
        Inherits EventArgs
        Public ReadOnly Property RowHandle As Integer
        Public ReadOnly Property Column As GridColumn
        Public ReadOnly Property Value As Object

        Public Sub New(rowHandle As Integer, column As GridColumn, value As Object)
            Me.RowHandle = rowHandle : Me.Column = column : Me.Value = value
        End Sub
    End Class

    ''' <summary>A view of a GridControl; SaveLayoutToXml and RestoreLayoutFromXml keep its layout in a file.</summary>
    Partial Public MustInherit Class BaseView
        Inherits Component
        Implements ISupportInitialize

        Protected mGrid As GridControl, mInit As Integer
        Public Property Name As String = ""

        Public Property GridControl As GridControl
            Get
                Return mGrid
            End Get
            Set(value As GridControl)
                mGrid = value
                If value IsNot Nothing AndAlso value.MainView Is Nothing Then value.MainView = Me
                OnGridChanged()
            End Set
        End Property

        Protected Overridable Sub OnGridChanged()
        End Sub

        ''' <summary>
        ''' This base body is empty, so only a view that overrides it, as GridView does below,
        ''' writes anything. The real BaseView saves its layout to the file here.
        ''' </summary>
        Public Overridable Sub SaveLayoutToXml(xmlFile As String)
        End Sub

        ''' <summary>
        ''' This base body is empty and reads nothing. The real BaseView loads a saved layout here.
        ''' </summary>
        Public Overridable Sub RestoreLayoutFromXml(xmlFile As String)
        End Sub

        Friend ReadOnly Property Initializing As Boolean
            Get
                Return mInit > 0 OrElse (mGrid IsNot Nothing AndAlso mGrid.InitCount > 0)
            End Get
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            mInit += 1
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            mInit -= 1
            OnGridChanged()
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraGrid.Views.Grid

    Partial Public Class GridOptionsView
        Public Property ShowFooter As Boolean
        ''' <summary>
        ''' Nothing in this stub reads this option, so no group panel is drawn and rows are never
        ''' grouped. The real GridView shows a group panel above the column headers while it is
        ''' True.
        ''' </summary>
        Public Property ShowGroupPanel As Boolean = True
        Public Property ShowAutoFilterRow As Boolean
        Public Property ColumnAutoWidth As Boolean = True
        Public Property RowAutoHeight As Boolean
        Public Property ShowColumnHeaders As Boolean = True
        Public Property ShowIndicator As Boolean = True
    End Class

    Partial Public Class GridOptionsBehavior
        Public Property Editable As Boolean = True
    End Class

    Partial Public Class GridOptionsFind
        Public Property AlwaysVisible As Boolean
    End Class

    Partial Public Class GridViewAppearances
        Public ReadOnly Property Row As New AppearanceObject
        Public ReadOnly Property FooterPanel As New AppearanceObject
    End Class

    Partial Public Class IndicatorInfo
        Public Property IsRowIndicator As Boolean = True
        Public Property DisplayText As String = ""
    End Class

    Public Delegate Sub RowIndicatorCustomDrawEventHandler(sender As Object, e As RowIndicatorCustomDrawEventArgs)

    Partial Public Class RowIndicatorCustomDrawEventArgs
        Inherits EventArgs
        Public ReadOnly Property RowHandle As Integer
        Public ReadOnly Property Info As New IndicatorInfo

        Public Sub New(rowHandle As Integer)
            Me.RowHandle = rowHandle
        End Sub
    End Class

    ''' <summary>Rows of the grid's data in a table: a row handle is the row's place in the shown (sorted,
    ''' filtered) list.</summary>
    Partial Public Class GridView
        Inherits DevExpress.XtraGrid.Views.Base.BaseView

        Public Event Click As EventHandler
        Public Event DoubleClick As EventHandler
        Public Event CustomDrawRowIndicator As RowIndicatorCustomDrawEventHandler
        Public Event CellValueChanged As DevExpress.XtraGrid.Views.Base.CellValueChangedEventHandler

        Private mData As DataView, mBaseFilter As String = "", mFocused As Integer = GridControl.InvalidRowHandle
        Private mIndicator As Integer = -1, mBuilding As Boolean, mSetting As Boolean
        Private mEditor As BaseEdit, mEdRow As Integer, mEdCol As GridColumn
        Public ReadOnly Property Columns As New GridColumnCollection With {.Owner = Me}
        Public ReadOnly Property OptionsView As New GridOptionsView
        Public ReadOnly Property OptionsBehavior As New GridOptionsBehavior
        Public ReadOnly Property OptionsFind As New GridOptionsFind
        Public ReadOnly Property Appearance As New GridViewAppearances
        Public ReadOnly Property FormatConditions As New StyleFormatConditionCollection
        Public Property RowHeight As Integer = -1
        ''' <summary>
        ''' This is stored but never read here, so it changes nothing. The real view uses it to
        ''' decide when the buttons of cell editors are shown.
        ''' </summary>
        Public Property ShowButtonMode As DevExpress.XtraGrid.Views.Base.ShowButtonModeEnum

        Public Property IndicatorWidth As Integer
            Get
                Return mIndicator
            End Get
            Set(value As Integer)
                mIndicator = value : BuildColumns()
            End Set
        End Property

        Protected Overrides Sub OnGridChanged()
            Bind()
        End Sub

        ' ---- data ----

        ''' <summary>Takes the grid's DataSource as a DataView and shows it.</summary>
        Friend Sub Bind()
            If mGrid Is Nothing OrElse Initializing OrElse mGrid.MainView IsNot Me Then Return
            CloseEditor(False)
            Dim src = mGrid.DataSource
            If TypeOf src Is DataSet Then src = If(CType(src, DataSet).Tables.Count > 0, CType(src, DataSet).Tables(0), Nothing)
            Dim dv As DataView = If(TypeOf src Is DataTable, New DataView(CType(src, DataTable)), TryCast(src, DataView))
            If mData IsNot Nothing Then RemoveHandler mData.ListChanged, AddressOf DataChanged
            mData = dv
            If dv IsNot Nothing Then
                mBaseFilter = dv.RowFilter
                AddHandler dv.ListChanged, AddressOf DataChanged
                If Columns.Count = 0 Then
                    For Each dc As DataColumn In dv.Table.Columns
                        Columns.Add(New GridColumn With {.Name = "col" & dc.ColumnName, .FieldName = dc.ColumnName, .Caption = dc.ColumnName, .VisibleIndex = Columns.Count})
                    Next
                End If
            End If
            BuildColumns()
            mGrid.Grid.DataSource = dv
            If mGrid.FindBox.Text <> "" Then ApplyFind()
            DataChanged(Nothing, Nothing)
        End Sub

        Private Sub DataChanged(sender As Object, e As ListChangedEventArgs)
            Dim n = RowCount
            If n = 0 Then
                mFocused = GridControl.InvalidRowHandle
            ElseIf mFocused < 0 Then
                mFocused = 0
            ElseIf mFocused >= n Then
                mFocused = n - 1
            End If
            If mGrid IsNot Nothing Then mGrid.Footer.Invalidate()
        End Sub

        Public ReadOnly Property RowCount As Integer
            Get
                Return If(mData Is Nothing, 0, mData.Count)
            End Get
        End Property

        Private Function IsValidRow(rowHandle As Integer) As Boolean
            Return mData IsNot Nothing AndAlso rowHandle >= 0 AndAlso rowHandle < mData.Count
        End Function

        Private Function HasField(field As String) As Boolean
            Return mData IsNot Nothing AndAlso field <> "" AndAlso mData.Table.Columns.Contains(field)
        End Function

        ''' <summary>Value of a field in a row; an unbound column's own value where the data has no such field.</summary>
        Friend Function GetFieldValue(rowHandle As Integer, field As String, column As GridColumn) As Object
            If Not IsValidRow(rowHandle) Then Return Nothing
            Dim row = mData(rowHandle).Row
            If HasField(field) Then Return row(field)
            Dim v As Object = Nothing
            If column IsNot Nothing Then column.Unbound.TryGetValue(row, v)
            Return v
        End Function

        Public Function GetRowCellValue(rowHandle As Integer, column As GridColumn) As Object
            If column Is Nothing Then Return Nothing
            Return GetFieldValue(rowHandle, column.FieldName, column)
        End Function

        Public Sub SetRowCellValue(rowHandle As Integer, column As GridColumn, value As Object)
            If column Is Nothing OrElse Not IsValidRow(rowHandle) Then Return
            Dim row = mData(rowHandle).Row
            mSetting = True
            Try
                If HasField(column.FieldName) Then
                    row(column.FieldName) = If(value Is Nothing OrElse (TypeOf value Is String AndAlso CStr(value) = "" AndAlso
                        mData.Table.Columns(column.FieldName).DataType IsNot GetType(String)), DBNull.Value, value)
                Else
                    column.Unbound(row) = value
                    mGrid?.Grid.Invalidate()
                End If
            Finally
                mSetting = False
            End Try
            mGrid?.Footer.Invalidate()
            RaiseEvent CellValueChanged(Me, New DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs(rowHandle, column, value))
        End Sub

        Public Property FocusedRowHandle As Integer
            Get
                Return mFocused
            End Get
            Set(value As Integer)
                Dim n = RowCount
                ' Any value, negative ones included, is clamped into 0 to RowCount - 1 while rows
                ' exist. So this stub has no group rows and no way to leave focus empty over a
                ' non-empty view. The real GridView uses negative handles for group rows.
                mFocused = If(n = 0, GridControl.InvalidRowHandle, Math.Max(0, Math.Min(value, n - 1)))
                SyncCurrent()
                SyncBindings()
            End Set
        End Property

        ''' <summary>Handles of the selected rows: the focused row (one row is selected at a time).</summary>
        Public Function GetSelectedRows() As Integer()
            ' This gives at most one handle, the focused row. The real GridView gives every
            ' selected row when multiple selection is turned on in its options.
            Return If(IsValidRow(mFocused), New Integer() {mFocused}, New Integer() {})
        End Function

        ' ---- columns and look ----

        Friend Function VisibleColumns() As List(Of GridColumn)
            Return Columns.Where(Function(c) c.VisibleIndex >= 0).OrderBy(Function(c) c.VisibleIndex).ToList()
        End Function

        Private Function CanEdit(c As GridColumn) As Boolean
            Return OptionsBehavior.Editable AndAlso c.OptionsColumn.AllowEdit AndAlso (c.ColumnEdit Is Nothing OrElse Not c.ColumnEdit.ReadOnly)
        End Function

        Private Function IsCheckColumn(c As GridColumn) As Boolean
            If c.ColumnEdit IsNot Nothing Then Return TypeOf c.ColumnEdit Is RepositoryItemCheckEdit
            Return HasField(c.FieldName) AndAlso mData.Table.Columns(c.FieldName).DataType Is GetType(Boolean)
        End Function

        Private Function IsChecked(c As GridColumn, v As Object) As Boolean
            If TypeOf c.ColumnEdit Is RepositoryItemCheckEdit Then Return DirectCast(c.ColumnEdit, RepositoryItemCheckEdit).IsChecked(v)
            Return TypeOf v Is Boolean AndAlso CBool(v)
        End Function

        ''' <summary>The text that a cell shows: DisplayFormat, else the column editor's text.</summary>
        Friend Function GetDisplayText(c As GridColumn, v As Object) As String
            If v Is Nothing OrElse IsDBNull(v) Then Return If(c.ColumnEdit Is Nothing, "", c.ColumnEdit.GetDisplayText(v))
            If c.DisplayFormat.FormatType <> FormatType.None AndAlso c.DisplayFormat.FormatString <> "" Then Return c.DisplayFormat.GetDisplayText(v)
            If c.ColumnEdit IsNot Nothing Then Return c.ColumnEdit.GetDisplayText(v)
            If IsCheckColumn(c) Then Return If(IsChecked(c, v), "Yes", "No")
            Return v.ToString()
        End Function

        Private Shared Sub ApplyAppearance(a As AppearanceObject, s As DataGridViewCellStyle)
            If a.Font IsNot Nothing Then s.Font = a.Font
            If Not a.ForeColor.IsEmpty Then s.ForeColor = a.ForeColor : s.SelectionForeColor = a.ForeColor
            If Not a.BackColor.IsEmpty AndAlso a.BackColor.A > 0 Then s.BackColor = a.BackColor
            Select Case a.TextOptions.HAlignment
                Case HorzAlignment.Near : s.Alignment = DataGridViewContentAlignment.MiddleLeft
                Case HorzAlignment.Center : s.Alignment = DataGridViewContentAlignment.MiddleCenter
                Case HorzAlignment.Far : s.Alignment = DataGridViewContentAlignment.MiddleRight
            End Select
        End Sub

        ''' <summary>Makes the DataGridView's columns from the shown columns and puts the view's options on it.</summary>
        Friend Sub BuildColumns()
            If mGrid Is Nothing OrElse Initializing OrElse mGrid.MainView IsNot Me OrElse mBuilding Then Return
            Dim g = mGrid.Grid
            mBuilding = True
            Try
                CloseEditor()
                Try
                    g.CurrentCell = Nothing
                Catch ex As Exception
                End Try
                g.Columns.Clear()
                For Each c In VisibleColumns()
                    Dim dc As DataGridViewColumn = If(IsCheckColumn(c), New DataGridViewCheckBoxColumn, New DataGridViewTextBoxColumn)
                    dc.Tag = c : dc.Name = c.Name
                    dc.HeaderText = If(c.Caption <> "", c.Caption, c.FieldName)
                    If HasField(c.FieldName) Then
                        dc.DataPropertyName = c.FieldName
                        Dim t = mData.Table.Columns(c.FieldName).DataType
                        If (t.IsPrimitive AndAlso t IsNot GetType(Boolean)) OrElse t Is GetType(Decimal) Then dc.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    End If
                    dc.MinimumWidth = Math.Max(2, c.MinWidth) : dc.Width = Math.Max(dc.MinimumWidth, c.Width)
                    dc.SortMode = If(c.OptionsColumn.AllowSort, DataGridViewColumnSortMode.Automatic, DataGridViewColumnSortMode.NotSortable)
                    dc.ReadOnly = Not CanEdit(c) OrElse c.ColumnEdit IsNot Nothing OrElse IsCheckColumn(c)
                    If OptionsView.ColumnAutoWidth AndAlso Not c.OptionsColumn.FixedWidth Then
                        dc.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill : dc.FillWeight = Math.Max(1, c.Width)
                    End If
                    ApplyAppearance(c.AppearanceCell, dc.DefaultCellStyle)
                    ApplyAppearance(c.AppearanceHeader, dc.HeaderCell.Style)
                    g.Columns.Add(dc)
                Next
                g.RowHeadersVisible = OptionsView.ShowIndicator
                If mIndicator > 0 Then g.RowHeadersWidth = Math.Max(4, mIndicator)
                g.ColumnHeadersVisible = OptionsView.ShowColumnHeaders
                If RowHeight > 0 Then g.RowTemplate.Height = RowHeight
                g.AutoSizeRowsMode = If(OptionsView.RowAutoHeight, DataGridViewAutoSizeRowsMode.AllCells, DataGridViewAutoSizeRowsMode.None)
                g.ReadOnly = False
                ApplyAppearance(Appearance.Row, g.DefaultCellStyle)
                mGrid.Footer.Font = If(Appearance.FooterPanel.Font, mGrid.Font)
                mGrid.Footer.Visible = OptionsView.ShowFooter
                ' This stub shows its find panel for ShowAutoFilterRow as well. The real GridView
                ' shows a separate row of per-column filter editors under the headers for that
                ' option, apart from the find panel.
                mGrid.FindPanel.Visible = OptionsFind.AlwaysVisible OrElse OptionsView.ShowAutoFilterRow
            Finally
                mBuilding = False
            End Try
            SyncCurrent()
            mGrid.Footer.Invalidate()
        End Sub

        ''' <summary>Filters the shown rows to those where a shown column holds the find box's text.</summary>
        Friend Sub ApplyFind()
            If mData Is Nothing Then Return
            Dim t = "", f = ""
            For Each ch In mGrid.FindBox.Text.Trim()
                t &= If("*%[]".Contains(ch), "[" & ch & "]", If(ch = "'"c, "''", ch.ToString()))
            Next
            If t <> "" Then
                f = String.Join(" OR ", VisibleColumns().Where(Function(c) HasField(c.FieldName)).
                    Select(Function(c) "CONVERT([" & c.FieldName.Replace("]", "\]") & "], 'System.String') LIKE '%" & t & "%'"))
            End If
            Try
                mData.RowFilter = If(f = "", mBaseFilter, If(mBaseFilter = "", f, "(" & mBaseFilter & ") AND (" & f & ")"))
            Catch ex As Exception
            End Try
        End Sub

        ' ---- events of the DataGridView ----

        Friend Sub OnClick()
            RaiseEvent Click(Me, EventArgs.Empty)
        End Sub

        Friend Sub OnDoubleClick()
            RaiseEvent DoubleClick(Me, EventArgs.Empty)
        End Sub

        Private Function ColumnAt(index As Integer) As GridColumn
            If index < 0 OrElse index >= mGrid.Grid.Columns.Count Then Return Nothing
            Return TryCast(mGrid.Grid.Columns(index).Tag, GridColumn)
        End Function

        Friend Sub FormatCell(e As DataGridViewCellFormattingEventArgs)
            Dim c = ColumnAt(e.ColumnIndex)
            If c Is Nothing OrElse Not IsValidRow(e.RowIndex) Then Return
            Dim v = GetRowCellValue(e.RowIndex, c)
            If TypeOf mGrid.Grid.Columns(e.ColumnIndex) Is DataGridViewCheckBoxColumn Then e.Value = IsChecked(c, v) Else e.Value = GetDisplayText(c, v)
            e.FormattingApplied = True
            For Each f In FormatConditions
                If f.Column IsNot Nothing AndAlso (f.ApplyToRow OrElse f.Column Is c) AndAlso f.Matches(GetRowCellValue(e.RowIndex, f.Column)) Then
                    ApplyAppearance(f.Appearance, e.CellStyle)
                End If
            Next
        End Sub

        Friend Sub GridCurrentChanged()
            If mBuilding OrElse mGrid.Grid.CurrentCell Is Nothing Then Return
            Dim r = mGrid.Grid.CurrentCell.RowIndex
            If IsValidRow(r) Then mFocused = r : SyncBindings()
        End Sub

        Private Sub SyncCurrent()
            If mGrid Is Nothing OrElse mBuilding Then Return
            Dim g = mGrid.Grid
            Try
                If IsValidRow(mFocused) AndAlso mFocused < g.Rows.Count AndAlso g.Columns.Count > 0 AndAlso
                   (g.CurrentCell Is Nothing OrElse g.CurrentCell.RowIndex <> mFocused) Then
                    g.CurrentCell = g.Rows(mFocused).Cells(If(g.CurrentCell Is Nothing, 0, g.CurrentCell.ColumnIndex))
                End If
            Catch ex As Exception
            End Try
        End Sub

        Friend Sub GridCellValueChanged(row As Integer, col As Integer)
            Dim c = ColumnAt(col)
            If mBuilding OrElse mSetting OrElse c Is Nothing OrElse Not IsValidRow(row) Then Return
            Try
                mData(row).EndEdit()
            Catch ex As Exception
            End Try
            mGrid.Footer.Invalidate()
            RaiseEvent CellValueChanged(Me, New DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs(row, c, GetRowCellValue(row, c)))
        End Sub

        ''' <summary>A click on an editable cell: a check cell toggles, a cell with a column editor opens that editor.</summary>
        Friend Sub CellClick(row As Integer, col As Integer)
            Dim c = ColumnAt(col)
            If c Is Nothing OrElse Not IsValidRow(row) OrElse Not CanEdit(c) Then Return
            If IsCheckColumn(c) Then
                Dim v = GetRowCellValue(row, c), ce = TryCast(c.ColumnEdit, RepositoryItemCheckEdit)
                SetRowCellValue(row, c, If(ce Is Nothing, CObj(Not IsChecked(c, v)), If(ce.IsChecked(v), ce.ValueUnchecked, ce.ValueChecked)))
            ElseIf c.ColumnEdit IsNot Nothing Then
                CloseEditor()
                Dim ed = c.ColumnEdit.CreateEditor()
                ed.EditValue = GetRowCellValue(row, c)
                ed.Bounds = mGrid.Grid.GetCellDisplayRectangle(col, row, False)
                mEditor = ed : mEdRow = row : mEdCol = c
                mGrid.Grid.Controls.Add(ed)
                AddHandler ed.Leave, Sub() CloseEditor()
                ed.Focus()
            End If
        End Sub

        ''' <summary>Puts an open cell editor's value into its cell and removes the editor.</summary>
        Friend Sub CloseEditor(Optional commit As Boolean = True)
            Dim ed = mEditor
            If ed Is Nothing Then Return
            mEditor = Nothing
            If commit AndAlso IsValidRow(mEdRow) AndAlso Not RepositoryItem.SameValue(ed.EditValue, GetRowCellValue(mEdRow, mEdCol)) Then
                Try
                    SetRowCellValue(mEdRow, mEdCol, ed.EditValue)
                Catch ex As Exception
                End Try
            End If
            If mGrid.Grid.IsHandleCreated Then
                mGrid.Grid.BeginInvoke(New MethodInvoker(Sub()
                                                             mGrid.Grid.Controls.Remove(ed) : ed.Dispose()
                                                         End Sub))
            Else
                mGrid.Grid.Controls.Remove(ed)
            End If
        End Sub

        ''' <summary>Row numbers and the like: CustomDrawRowIndicator gives the text of each row header.</summary>
        Friend Sub PaintIndicator(e As DataGridViewRowPostPaintEventArgs)
            Dim g = mGrid.Grid
            If Not g.RowHeadersVisible Then Return
            Dim a As New RowIndicatorCustomDrawEventArgs(e.RowIndex)
            ' Only Info.DisplayText set by a handler takes effect, drawn right-aligned after the
            ' row is painted. These stub args have no Handled or Appearance, which the real event
            ' args give a handler for drawing the indicator itself.
            RaiseEvent CustomDrawRowIndicator(Me, a)
            If a.Info.DisplayText = "" Then Return
            Dim r As New Rectangle(e.RowBounds.Left, e.RowBounds.Top, g.RowHeadersWidth - 2, e.RowBounds.Height)
            TextRenderer.DrawText(e.Graphics, a.Info.DisplayText, g.Font, r, g.RowHeadersDefaultCellStyle.ForeColor,
                                  TextFormatFlags.Right Or TextFormatFlags.VerticalCenter)
        End Sub

        ''' <summary>The footer: each column's summary under the column.</summary>
        Friend Sub PaintFooter(gr As Graphics)
            Dim g = mGrid.Grid
            For i = 0 To g.Columns.Count - 1
                Dim c = ColumnAt(i)
                If c Is Nothing OrElse c.Summary.Count = 0 Then Continue For
                Dim r = g.GetColumnDisplayRectangle(i, False)
                If r.Width <= 0 Then Continue For
                TextRenderer.DrawText(gr, c.SummaryItem.GetDisplayText(), mGrid.Footer.Font, New Rectangle(r.X, 0, r.Width - 2, mGrid.Footer.Height),
                                      mGrid.Footer.ForeColor, TextFormatFlags.Right Or TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis)
            Next
        End Sub

        ' ---- layout and export ----

        ''' <summary>Takes the column order and widths that the user gave in the DataGridView.</summary>
        Private Sub TakeUserLayout()
            If mGrid Is Nothing Then Return
            For Each dc As DataGridViewColumn In mGrid.Grid.Columns
                Dim c = TryCast(dc.Tag, GridColumn)
                If c IsNot Nothing Then c.SetLayout(dc.DisplayIndex, dc.Width)
            Next
        End Sub

        ''' <summary>Writes each column's name, field, place and width to an XML file.</summary>
        Public Overrides Sub SaveLayoutToXml(xmlFile As String)
            TakeUserLayout()
            ' Only each column's name, field, visible place and width are written. The real
            ' GridView's saved layout also keeps sorting, grouping, filtering and other view
            ' options.
            Dim doc As New XmlDocument, root = doc.AppendChild(doc.CreateElement("Layout"))
            For Each c In Columns
                Dim el = DirectCast(root.AppendChild(doc.CreateElement("Column")), XmlElement)
                el.SetAttribute("Name", c.Name) : el.SetAttribute("FieldName", c.FieldName)
                el.SetAttribute("VisibleIndex", c.VisibleIndex.ToString()) : el.SetAttribute("Width", c.Width.ToString())
            Next
            Dim dir = IO.Path.GetDirectoryName(IO.Path.GetFullPath(xmlFile))
            If Not IO.Directory.Exists(dir) Then IO.Directory.CreateDirectory(dir)
            doc.Save(xmlFile)
        End Sub

        ''' <summary>Reads a file that SaveLayoutToXml wrote and puts the columns back in that order and width.</summary>
        Public Overrides Sub RestoreLayoutFromXml(xmlFile As String)
            Dim doc As New XmlDocument, index, width As Integer
            Try
                doc.Load(xmlFile)
            Catch ex As XmlException
                Return ' not a layout that SaveLayoutToXml wrote: the designer layout stays
            End Try
            For Each el As XmlElement In doc.DocumentElement.SelectNodes("Column")
                Dim c = Columns.FirstOrDefault(Function(x) x.Name = el.GetAttribute("Name") AndAlso x.FieldName = el.GetAttribute("FieldName"))
                If c IsNot Nothing AndAlso Integer.TryParse(el.GetAttribute("VisibleIndex"), index) AndAlso
                   Integer.TryParse(el.GetAttribute("Width"), width) Then c.SetLayout(index, width)
            Next
            BuildColumns()
        End Sub

        Public Function CreateExportLink(provider As IExportProvider) As BaseExportLink
            Return New GridViewExportLink(Me, provider)
        End Function

        ''' <summary>The shown table as text: captions, then each row's cell texts, then the footer if shown.</summary>
        Friend Function GetExportTable() As List(Of String())
            TakeUserLayout()
            Dim cols = VisibleColumns(), t As New List(Of String())
            t.Add(cols.Select(Function(c) If(c.Caption <> "", c.Caption, c.FieldName)).ToArray())
            For h = 0 To RowCount - 1
                Dim r = h
                t.Add(cols.Select(Function(c) GetDisplayText(c, GetRowCellValue(r, c))).ToArray())
            Next
            If OptionsView.ShowFooter AndAlso cols.Any(Function(c) c.Summary.Count > 0) Then
                t.Add(cols.Select(Function(c) If(c.Summary.Count > 0, c.SummaryItem.GetDisplayText(), "")).ToArray())
            End If
            Return t
        End Function
    End Class

End Namespace
