' Stand-in for DevExpress XtraGrid: GridControl (a DataGridView with a find box and a summary
' footer), its columns, summaries and format conditions. Own code, written from the callers in src/.
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid

Namespace DevExpress.XtraGrid

    ''' <summary>Shows the rows of DataSource (DataTable, DataView, or a DataSet's first table) through MainView.</summary>
    Partial Public Class GridControl
        Inherits UserControl
        Implements ISupportInitialize

        Public Const InvalidRowHandle As Integer = Integer.MinValue
        Friend ReadOnly Grid As New DataGridView
        Friend ReadOnly Footer As New Panel
        Friend ReadOnly FindBox As New TextBox, FindPanel As New Panel
        Friend InitCount As Integer
        Private mSource As Object, mView As BaseView
        Public ReadOnly Property ViewCollection As New BaseViewCollection
        Public ReadOnly Property RepositoryItems As New RepositoryItemCollection

        Public Sub New()
            With Grid
                .Dock = DockStyle.Fill : .AutoGenerateColumns = False
                .AllowUserToAddRows = False : .AllowUserToDeleteRows = False : .AllowUserToOrderColumns = True
                .SelectionMode = DataGridViewSelectionMode.FullRowSelect : .MultiSelect = False
                .EditMode = DataGridViewEditMode.EditOnKeystrokeOrF2 : .BackgroundColor = SystemColors.Window
            End With
            Footer.Dock = DockStyle.Bottom : Footer.Height = 22 : Footer.Visible = False
            FindBox.Dock = DockStyle.Fill : FindPanel.Dock = DockStyle.Top : FindPanel.Height = FindBox.Height : FindPanel.Visible = False
            FindPanel.Controls.Add(FindBox) : FindPanel.Controls.Add(New Label With {.Text = "Find:", .Dock = DockStyle.Left, .AutoSize = True, .TextAlign = ContentAlignment.MiddleLeft})
            Controls.Add(Grid) : Controls.Add(Footer) : Controls.Add(FindPanel)
            AddHandler Grid.DataError, Sub(s, e) e.ThrowException = False
            AddHandler Grid.MouseDown, Sub(s, e) OnMouseDown(New MouseEventArgs(e.Button, e.Clicks, e.X + Grid.Left, e.Y + Grid.Top, e.Delta))
            AddHandler Grid.Click, Sub(s, e) View?.OnClick()
            AddHandler Grid.MouseDown, AddressOf GridMouseDown
            AddHandler Grid.CellFormatting, Sub(s, e) View?.FormatCell(e)
            AddHandler Grid.CellClick, Sub(s, e) View?.CellClick(e.RowIndex, e.ColumnIndex)
            AddHandler Grid.CellValueChanged, Sub(s, e) View?.GridCellValueChanged(e.RowIndex, e.ColumnIndex)
            AddHandler Grid.CurrentCellChanged, Sub(s, e) View?.GridCurrentChanged()
            AddHandler Grid.RowPostPaint, Sub(s, e) View?.PaintIndicator(e)
            AddHandler Grid.Scroll, Sub(s, e) View?.CloseEditor()
            AddHandler Grid.Scroll, Sub(s, e) Footer.Invalidate()
            AddHandler Grid.ColumnWidthChanged, Sub(s, e) Footer.Invalidate()
            AddHandler Footer.Paint, Sub(s, e) View?.PaintFooter(e.Graphics)
            AddHandler FindBox.TextChanged, Sub(s, e) View?.ApplyFind()
        End Sub

        Private mLastDown As Date, mLastPoint As Point

        ''' <summary>A second press soon after the first, near it, is a double click of the view (raised after the press is handled).</summary>
        Private Sub GridMouseDown(sender As Object, e As MouseEventArgs)
            Dim sz = SystemInformation.DoubleClickSize
            If e.Clicks >= 2 OrElse ((Date.Now - mLastDown).TotalMilliseconds <= SystemInformation.DoubleClickTime AndAlso
                Math.Abs(e.X - mLastPoint.X) <= sz.Width AndAlso Math.Abs(e.Y - mLastPoint.Y) <= sz.Height) Then
                mLastDown = Date.MinValue
                BeginInvoke(New MethodInvoker(Sub() View?.OnDoubleClick()))
            Else
                mLastDown = Date.Now : mLastPoint = e.Location
            End If
        End Sub

        Public Property DataSource As Object
            Get
                Return mSource
            End Get
            Set(value As Object)
                mSource = value
                View?.Bind()
            End Set
        End Property

        Public Property MainView As BaseView
            Get
                Return mView
            End Get
            Set(value As BaseView)
                mView = value
                If value IsNot Nothing AndAlso value.GridControl IsNot Me Then value.GridControl = Me Else View?.Bind()
            End Set
        End Property

        Friend ReadOnly Property View As GridView
            Get
                Return TryCast(mView, GridView)
            End Get
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            InitCount += 1
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            InitCount -= 1
            View?.Bind()
        End Sub
    End Class

    Partial Public Class BaseViewCollection
        Inherits System.Collections.ObjectModel.Collection(Of BaseView)

        Public Sub AddRange(views As BaseView())
            For Each v In views : Add(v) : Next
        End Sub
    End Class

    Public Enum FormatConditionEnum
        None = 0
        Equal = 1
    End Enum

    ''' <summary>Gives a cell (or its whole row) an appearance where the Column's value equals Value1.</summary>
    Partial Public Class StyleFormatCondition
        Public ReadOnly Property Appearance As New AppearanceObject
        Public Property ApplyToRow As Boolean
        Public Property Column As GridColumn
        Public Property Condition As FormatConditionEnum
        Public Property Value1 As Object

        Friend Function Matches(value As Object) As Boolean
            ' Only Equal is honoured, and any other condition matches nothing. DevExpress format
            ' conditions also include Between, Greater, Less, Expression and others.
            If Condition <> FormatConditionEnum.Equal Then Return False
            If RepositoryItem.SameValue(value, Value1) Then Return True
            Dim a = ToNumber(value), b = ToNumber(Value1)
            Return a.HasValue AndAlso b.HasValue AndAlso a.Value = b.Value
        End Function

        ''' <summary>A value as a number (True is 1), or Nothing.</summary>
        Private Shared Function ToNumber(v As Object) As Double?
            If TypeOf v Is Boolean Then Return If(CBool(v), 1, 0)
            Dim d As Double
            If v IsNot Nothing AndAlso Not IsDBNull(v) AndAlso Double.TryParse(v.ToString(), d) Then Return d
            Return Nothing
        End Function
    End Class

    Partial Public Class StyleFormatConditionCollection
        Inherits System.Collections.ObjectModel.Collection(Of StyleFormatCondition)

        Public Sub AddRange(items As StyleFormatCondition())
            For Each i In items : Add(i) : Next
        End Sub
    End Class

    Partial Public Class GridSummaryItem
        Public Property SummaryType As DevExpress.Data.SummaryItemType
        Public Property FieldName As String = ""
        Public Property DisplayFormat As String = ""
        Public Property Tag As Object
    End Class

    ''' <summary>A column footer total; SummaryValue is worked out from the rows that the view shows.</summary>
    Partial Public Class GridColumnSummaryItem
        Inherits GridSummaryItem
        Friend Column As GridColumn

        Public Sub New()
        End Sub

        Public Sub New(summaryType As DevExpress.Data.SummaryItemType, Optional fieldName As String = "",
                       Optional displayFormat As String = "", Optional tag As Object = Nothing)
            Me.SummaryType = summaryType : Me.FieldName = If(fieldName, "")
            Me.DisplayFormat = If(displayFormat, "") : Me.Tag = tag
        End Sub

        Public ReadOnly Property SummaryValue As Object
            Get
                Dim v = Column?.View, sum As Decimal = 0
                Dim f = If(FieldName <> "", FieldName, Column?.FieldName)
                Dim n = If(v Is Nothing, 0, v.RowCount)
                ' Only Count and Sum are worked out, and every other type gives Nothing, which
                ' shows as an empty footer. DevExpress also computes Min, Max and Average
                ' summaries.
                Select Case SummaryType
                    Case DevExpress.Data.SummaryItemType.Count : Return n
                    Case DevExpress.Data.SummaryItemType.Sum
                        For h = 0 To n - 1
                            Dim x = v.GetFieldValue(h, f, Column)
                            If x Is Nothing OrElse IsDBNull(x) Then Continue For
                            Try
                                sum += Convert.ToDecimal(x)
                            Catch ex As Exception
                            End Try
                        Next
                        Return sum
                End Select
                Return Nothing
            End Get
        End Property

        ''' <summary>The footer text of the summary.</summary>
        Friend Function GetDisplayText() As String
            Dim v = SummaryValue
            If v Is Nothing Then Return ""
            If DisplayFormat <> "" Then Return String.Format(DisplayFormat, v)
            If Column IsNot Nothing AndAlso Column.DisplayFormat.FormatString <> "" Then Return Column.DisplayFormat.GetDisplayText(v)
            Return v.ToString()
        End Function
    End Class

End Namespace

Namespace DevExpress.XtraGrid.Columns

    Partial Public Class GridColumnOptions
        Public Property AllowEdit As Boolean = True
        Public Property AllowSort As Boolean = True
        Public Property FixedWidth As Boolean
    End Class

    Partial Public Class GridColumnSummaryItemCollection
        Inherits System.Collections.ObjectModel.Collection(Of GridSummaryItem)
        Friend Owner As GridColumn

        Public Sub AddRange(items As GridSummaryItem())
            For Each i In items : Add(i) : Next
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As GridSummaryItem)
            If TypeOf item Is GridColumnSummaryItem Then DirectCast(item, GridColumnSummaryItem).Column = Owner
            MyBase.InsertItem(index, item)
            Owner.Changed()
        End Sub
    End Class

    ''' <summary>A column of a GridView: the FieldName that it shows, its caption, place, width and editor.</summary>
    Partial Public Class GridColumn
        Friend View As GridView
        Friend ReadOnly Unbound As New Dictionary(Of DataRow, Object)
        Private mCaption As String = "", mField As String = "", mIndex As Integer = -1, mWidth As Integer = 75
        Private mEdit As RepositoryItem
        Public Property Name As String = ""
        Public Property MinWidth As Integer
        Public Property UnboundType As DevExpress.Data.UnboundColumnType
        Public ReadOnly Property DisplayFormat As New FormatInfo
        Public ReadOnly Property OptionsColumn As New GridColumnOptions
        Public ReadOnly Property AppearanceCell As New AppearanceObject
        Public ReadOnly Property AppearanceHeader As New AppearanceObject
        Public ReadOnly Property Summary As New GridColumnSummaryItemCollection With {.Owner = Me}

        Friend Sub Changed()
            View?.BuildColumns()
        End Sub

        Public Property Caption As String
            Get
                Return mCaption
            End Get
            Set(value As String)
                mCaption = If(value, "") : Changed()
            End Set
        End Property

        Public Property FieldName As String
            Get
                Return mField
            End Get
            Set(value As String)
                mField = If(value, "") : Changed()
            End Set
        End Property

        Public Property Width As Integer
            Get
                Return mWidth
            End Get
            Set(value As Integer)
                mWidth = value : Changed()
            End Set
        End Property

        Public Property ColumnEdit As RepositoryItem
            Get
                Return mEdit
            End Get
            Set(value As RepositoryItem)
                mEdit = value : Changed()
            End Set
        End Property

        ''' <summary>Place among the shown columns; -1 hides the column.</summary>
        Public Property VisibleIndex As Integer
            Get
                Return mIndex
            End Get
            Set(value As Integer)
                mIndex = Math.Max(-1, value)
                If View IsNot Nothing AndAlso Not View.Initializing AndAlso mIndex >= 0 Then
                    Dim shown = View.VisibleColumns().Where(Function(c) c IsNot Me).ToList()
                    shown.Insert(Math.Min(mIndex, shown.Count), Me)
                    For i = 0 To shown.Count - 1 : shown(i).mIndex = i : Next
                End If
                Changed()
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return mIndex >= 0
            End Get
            Set(value As Boolean)
                If value = Visible Then Return
                If value Then
                    VisibleIndex = If(View Is Nothing, 0, View.VisibleColumns().Count)
                Else
                    VisibleIndex = -1
                End If
            End Set
        End Property

        ''' <summary>The first summary item of the column (made when there is none).</summary>
        Public ReadOnly Property SummaryItem As GridColumnSummaryItem
            Get
                Dim s = Summary.OfType(Of GridColumnSummaryItem).FirstOrDefault()
                If s Is Nothing Then s = New GridColumnSummaryItem : Summary.Add(s)
                Return s
            End Get
        End Property

        ''' <summary>Sets the place and width that a restored layout or the user gave, without renumbering.</summary>
        Friend Sub SetLayout(index As Integer, width As Integer)
            mIndex = index : mWidth = width
        End Sub
    End Class

    Partial Public Class GridColumnCollection
        Inherits System.Collections.ObjectModel.Collection(Of GridColumn)
        Friend Owner As GridView

        Public Sub AddRange(columns As GridColumn())
            For Each c In columns : Add(c) : Next
        End Sub

        ''' <summary>The column of a field name (or, failing that, of a column name); Nothing when there is none.</summary>
        Default Public Overloads ReadOnly Property Item(fieldName As String) As GridColumn
            Get
                Return If(Me.FirstOrDefault(Function(c) String.Equals(c.FieldName, fieldName, StringComparison.OrdinalIgnoreCase)),
                          Me.FirstOrDefault(Function(c) String.Equals(c.Name, fieldName, StringComparison.OrdinalIgnoreCase)))
            End Get
        End Property

        Protected Overrides Sub InsertItem(index As Integer, item As GridColumn)
            item.View = Owner
            MyBase.InsertItem(index, item)
            Owner.BuildColumns()
        End Sub
    End Class

End Namespace
