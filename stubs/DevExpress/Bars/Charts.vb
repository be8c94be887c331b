' Stand-in for DevExpress XtraCharts (chart, series, views, labels, diagram) and XtraPivotGrid
' (pivot grid and fields): plain renderers that take their data and show it in a DataGridView.
' Own code, written from the callers in src/.
Imports DevExpress.XtraBars

Namespace DevExpress.XtraCharts

    ''' <summary>Base of the parts that the designer initialises (labels, views, diagrams, series).</summary>
    Partial Public Class ChartElement
        Implements System.ComponentModel.ISupportInitialize
        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class

    Partial Public Class SeriesLabelBase
        Inherits ChartElement
        Public Property Antialiasing As Boolean
        Public Property LineVisible As Boolean
    End Class

    Partial Public Class SideBySideBarSeriesLabel
        Inherits SeriesLabelBase
    End Class

    Partial Public Class PointSeriesLabel
        Inherits SeriesLabelBase
    End Class

    Partial Public Class SeriesViewBase
        Inherits ChartElement
    End Class

    Partial Public Class LineSeriesView
        Inherits SeriesViewBase
    End Class

    Partial Public Class ScrollingRange
        Public Property SideMarginsEnabled As Boolean
    End Class

    Partial Public Class AxisRange
        Public Property SideMarginsEnabled As Boolean
        Public ReadOnly Property ScrollingRange As New ScrollingRange
    End Class

    Partial Public Class Axis
        Public ReadOnly Property Range As New AxisRange
        Public Property VisibleInPanesSerializable As String
    End Class

    Partial Public Class Diagram
        Inherits ChartElement
    End Class

    Partial Public Class XYDiagram
        Inherits Diagram
        Public ReadOnly Property AxisX As New Axis
        Public ReadOnly Property AxisY As New Axis
    End Class

    ''' <summary>A series: its values come from the ValueDataMembers columns of the chart's data,
    ''' its arguments from ArgumentDataMember.</summary>
    Partial Public Class Series
        Inherits ChartElement
        Friend Chart As ChartControl
        Private mArg As String
        Public Property Name As String
        Public Property Label As SeriesLabelBase
        Public Property View As SeriesViewBase
        Public ReadOnly Property ValueDataMembers As New ValueDataMemberCollection

        Public Sub New()
            ValueDataMembers.Notify = Sub() Chart?.ShowData()
        End Sub

        Public Property ArgumentDataMember As String
            Get
                Return mArg
            End Get
            Set(value As String)
                mArg = value
                Chart?.ShowData()
            End Set
        End Property
    End Class

    ''' <summary>A series' value columns: AddRange sets them, replacing those set before.</summary>
    Partial Public Class ValueDataMemberCollection
        Inherits BarCollection(Of String)
        Public Shadows Sub AddRange(items As IEnumerable(Of String))
            Clear()
            MyBase.AddRange(items)
        End Sub
    End Class

    Partial Public Class BorderOptions
        Public Property Visible As Boolean = True
    End Class

    ''' <summary>Shows its data source as a table: argument column, then one column per series.</summary>
    Partial Public Class ChartControl
        Inherits System.Windows.Forms.UserControl
        Implements System.ComponentModel.ISupportInitialize

        ''' <summary>
        ''' The stub draws no chart: a chart's data is shown in this read-only grid as a table, one
        ''' column for the argument and one per series value member, whereas the DevExpress
        ''' ChartControl draws the series graphically.
        ''' </summary>
        Private ReadOnly grid As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False}
        Private mData As Object
        ''' <summary>
        ''' AppearanceName, PaletteName, BorderOptions, Diagram, SeriesTemplate and each series'
        ''' Label and View are only kept in this stub; nothing reads them, whereas DevExpress uses
        ''' them to draw the chart.
        ''' </summary>
        Public Property AppearanceName As String
        Public Property PaletteName As String
        Public ReadOnly Property BorderOptions As New BorderOptions
        Public Property Diagram As Diagram
        Public ReadOnly Property Series As New BarCollection(Of Series)
        Public ReadOnly Property SeriesTemplate As New Series

        Public Sub New()
            Controls.Add(grid)
            Series.OnAdd = Sub(x) x.Chart = Me
            Series.Notify = AddressOf ShowData
        End Sub

        Public Property SeriesSerializable As Series()
            Get
                Return Series.ToArray()
            End Get
            Set(value As Series())
                Series.Clear()
                Series.AddRange(value)
            End Set
        End Property

        Public Property DataSource As Object
            Get
                Return mData
            End Get
            Set(value As Object)
                mData = value
                ShowData()
            End Set
        End Property

        ''' <summary>Shows the data again (after its series got their data members).</summary>
        Friend Sub ShowData()
            ' Only a DataTable or a DataView is shown here; any other source, such as a list or a
            ' DataSet, leaves the grid empty, although DevExpress charts also bind to those.
            Dim t As DataTable = If(TypeOf mData Is DataView, CType(mData, DataView).ToTable(), TryCast(mData, DataTable))
            grid.DataSource = Nothing
            If t Is Nothing Then Return
            Dim arg = Series.Select(Function(s) s.ArgumentDataMember).FirstOrDefault(Function(a) a <> "" AndAlso t.Columns.Contains(a))
            Dim cols = Series.SelectMany(Function(s) s.ValueDataMembers.Select(Function(v) New With {.Caption = If(s.Name, v), .Col = v})) _
                .Where(Function(c) t.Columns.Contains(c.Col)).ToList()
            If arg Is Nothing OrElse cols.Count = 0 Then
                grid.DataSource = t
                Return
            End If
            Dim shown As New DataTable
            shown.Columns.Add(arg, t.Columns(arg).DataType)
            For Each c In cols
                shown.Columns.Add(c.Caption, t.Columns(c.Col).DataType)
            Next
            For Each r As DataRow In t.Rows
                shown.Rows.Add(New Object() {r(arg)}.Concat(cols.Select(Function(c) r(c.Col))).ToArray())
            Next
            grid.DataSource = shown
        End Sub

        ''' <summary>
        ''' Empty in this stub: the data is shown again on each change to the data source or series,
        ''' not held back until EndInit.
        ''' </summary>
        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraPivotGrid

    Public Enum PivotArea
        RowArea = 0
        ColumnArea = 1
        FilterArea = 2
        DataArea = 3
    End Enum

    Public Enum PivotGroupInterval
        [Default] = 0
        DateYear = 1
        DateQuarter = 2
        DateMonth = 3
        DateDayOfWeek = 4
    End Enum

    Partial Public Class PivotGridField
        Inherits System.ComponentModel.Component
        Public Property Name As String
        Public Property FieldName As String
        Public Property Caption As String
        Public Property Area As PivotArea = PivotArea.FilterArea
        Public Property AreaIndex As Integer
        Public Property Width As Integer = 100
        Public Property GroupInterval As PivotGroupInterval
        Public Property UnboundFieldName As String

        ''' <summary>The value as this field groups it (year, quarter, month or weekday of a date).</summary>
        Friend Function Shown(v As Object) As Object
            If Not TypeOf v Is Date Then Return v
            Dim d = CDate(v)
            Select Case GroupInterval
                Case PivotGroupInterval.DateYear : Return d.Year
                Case PivotGroupInterval.DateQuarter : Return "Q" & ((d.Month - 1) \ 3 + 1)
                Case PivotGroupInterval.DateMonth : Return d.ToString("MMMM")
                Case PivotGroupInterval.DateDayOfWeek : Return d.DayOfWeek.ToString()
            End Select
            Return v
        End Function
    End Class

    ''' <summary>Shows the data plainly: rows grouped by the row, column and filter fields (in
    ''' area order, dates by their group interval), with the data fields summed, and a total row.</summary>
    Partial Public Class PivotGridControl
        Inherits System.Windows.Forms.UserControl
        Implements System.ComponentModel.ISupportInitialize

        Private ReadOnly grid As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False}
        Private mData As Object
        Public ReadOnly Property Fields As New BarCollection(Of PivotGridField)

        Public Sub New()
            Controls.Add(grid)
        End Sub

        Public Property DataSource As Object
            Get
                Return mData
            End Get
            Set(value As Object)
                mData = value
                grid.DataSource = Summary()
            End Set
        End Property

        Private Function Summary() As DataTable
            Dim t As DataTable = If(TypeOf mData Is DataView, CType(mData, DataView).ToTable(), TryCast(mData, DataTable))
            If t Is Nothing Then Return Nothing
            Dim usable = Fields.Where(Function(f) f.FieldName <> "" AndAlso t.Columns.Contains(f.FieldName)).OrderBy(Function(f) f.Area).ThenBy(Function(f) f.AreaIndex).ToList()
            ' In this stub, filter-area and column-area fields both become grouping columns beside
            ' the row fields. In DevExpress, a filter field only filters, and column fields spread
            ' their values across columns.
            Dim keys = usable.Where(Function(f) f.Area <> PivotArea.DataArea).ToList()
            Dim data = usable.Where(Function(f) f.Area = PivotArea.DataArea).ToList()
            Dim s As New DataTable
            For Each f In keys
                s.Columns.Add(If(f.Caption, f.FieldName), GetType(Object))
            Next
            For Each f In data
                s.Columns.Add(If(f.Caption, f.FieldName), GetType(Decimal))
            Next
            Dim groups As New Dictionary(Of String, DataRow)
            Dim total = s.NewRow()
            For Each r As DataRow In t.Rows
                Dim kv = keys.Select(Function(f) f.Shown(r(f.FieldName))).ToArray()
                Dim k = String.Join(ChrW(1), kv.Select(Function(v) Convert.ToString(v)))
                Dim row As DataRow = Nothing
                If Not groups.TryGetValue(k, row) Then
                    row = s.NewRow()
                    For i = 0 To kv.Length - 1
                        row(i) = kv(i)
                    Next
                    For i = 0 To data.Count - 1
                        row(keys.Count + i) = 0D
                    Next
                    groups(k) = row
                    s.Rows.Add(row)
                End If
                For i = 0 To data.Count - 1
                    Dim v = r(data(i).FieldName)
                    If IsNumeric(v) Then row(keys.Count + i) = CDec(row(keys.Count + i)) + CDec(v)
                Next
            Next
            If keys.Count > 0 Then total(0) = "Grand Total"
            For i = 0 To data.Count - 1
                Dim n = keys.Count + i
                total(n) = s.Rows.Cast(Of DataRow).Sum(Function(x) CDec(x(n)))
            Next
            s.Rows.Add(total)
            Return s
        End Function

        ''' <summary>Writes the shown table as an HTML table, which spreadsheet programs open as a sheet.</summary>
        Public Sub ExportToXls(filePath As String)
            ' Unlike DevExpress, which writes a binary Excel workbook, this stub writes an HTML
            ' table to the given path, whatever its extension.
            Dim s = Summary()
            Dim sb As New Text.StringBuilder("<html><body><table border=""1"">")
            If s IsNot Nothing Then
                sb.Append("<tr>" & String.Concat(s.Columns.Cast(Of DataColumn).Select(Function(c) "<th>" & Net.WebUtility.HtmlEncode(c.ColumnName) & "</th>")) & "</tr>")
                For Each r As DataRow In s.Rows
                    sb.Append("<tr>" & String.Concat(r.ItemArray.Select(Function(v) "<td>" & Net.WebUtility.HtmlEncode(Convert.ToString(v)) & "</td>")) & "</tr>")
                Next
            End If
            sb.Append("</table></body></html>")
            IO.File.WriteAllText(filePath, sb.ToString())
        End Sub

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
