' Stand-in for DevExpress XtraGrid export (BaseExportLink, GridViewExportLink) and the
' DevExpress.XtraExport providers: write the grid's shown table to xls (an XML spreadsheet),
' html, txt (tab-separated) or xml files. Own code, written from the callers in src/.
Imports System.Security
Imports DevExpress.XtraExport
Imports DevExpress.XtraGrid.Views.Grid

Namespace DevExpress.XtraExport

    ''' <summary>Writes a table of texts (first row: the captions) to a file.</summary>
    Public Interface IExportProvider
        ReadOnly Property FileName As String
        Sub Write(table As List(Of String()))
    End Interface

    Partial Public MustInherit Class ExportFileProvider
        Implements IExportProvider
        Public ReadOnly Property FileName As String Implements IExportProvider.FileName

        Protected Sub New(fileName As String)
            Me.FileName = fileName
        End Sub

        Protected MustOverride Function Render(table As List(Of String())) As String

        Public Sub Write(table As List(Of String())) Implements IExportProvider.Write
            IO.File.WriteAllText(FileName, Render(table), Text.Encoding.UTF8)
        End Sub

        Protected Shared Function Esc(s As String) As String
            Return SecurityElement.Escape(If(s, ""))
        End Function

        Protected Shared Function Rows(table As List(Of String()), rowStart As String, rowEnd As String, cell As Func(Of Integer, String, String)) As String
            Dim sb As New Text.StringBuilder
            For i = 0 To table.Count - 1
                sb.Append(rowStart)
                For Each s In table(i) : sb.Append(cell(i, s)) : Next
                sb.AppendLine(rowEnd)
            Next
            Return sb.ToString()
        End Function
    End Class

    ''' <summary>An Excel XML spreadsheet (opens in Excel and in any text editor).</summary>
    Partial Public Class ExportXlsProvider
        Inherits ExportFileProvider
        Public Sub New(fileName As String)
            MyBase.New(fileName)
        End Sub

        ''' <summary>
        ''' Writes an XML Spreadsheet document in which every cell has the String type, so numbers
        ''' and dates open in Excel as text. The DevExpress provider writes a binary xls workbook
        ''' instead.
        ''' </summary>
        Protected Overrides Function Render(table As List(Of String())) As String
            Return "<?xml version=""1.0"" encoding=""utf-8""?>" & vbCrLf & "<?mso-application progid=""Excel.Sheet""?>" & vbCrLf &
                "<Workbook xmlns=""urn:schemas-microsoft-com:office:spreadsheet"" xmlns:ss=""urn:schemas-microsoft-com:office:spreadsheet"">" & vbCrLf &
                "<Worksheet ss:Name=""Sheet1""><Table>" & vbCrLf &
                Rows(table, "<Row>", "</Row>", Function(i, s) "<Cell><Data ss:Type=""String"">" & Esc(s) & "</Data></Cell>") &
                "</Table></Worksheet></Workbook>" & vbCrLf
        End Function
    End Class

    Partial Public Class ExportHtmlProvider
        Inherits ExportFileProvider
        Public Sub New(fileName As String)
            MyBase.New(fileName)
        End Sub

        Protected Overrides Function Render(table As List(Of String())) As String
            Return "<html><head><meta charset=""utf-8""></head><body><table border=""1"" cellspacing=""0"">" & vbCrLf &
                Rows(table, "<tr>", "</tr>", Function(i, s) If(i = 0, "<th>" & Esc(s) & "</th>", "<td>" & Esc(s) & "</td>")) &
                "</table></body></html>" & vbCrLf
        End Function
    End Class

    Partial Public Class ExportTxtProvider
        Inherits ExportFileProvider
        Public Sub New(fileName As String)
            MyBase.New(fileName)
        End Sub

        Protected Overrides Function Render(table As List(Of String())) As String
            Return String.Join(vbCrLf, table.Select(Function(r) String.Join(vbTab, r.Select(Function(s) If(s, "").Replace(vbTab, " ").Replace(vbCr, " ").Replace(vbLf, " "))))) & vbCrLf
        End Function
    End Class

    Partial Public Class ExportXmlProvider
        Inherits ExportFileProvider
        Public Sub New(fileName As String)
            MyBase.New(fileName)
        End Sub

        Protected Overrides Function Render(table As List(Of String())) As String
            Dim head = table(0)
            Return "<?xml version=""1.0"" encoding=""utf-8""?>" & vbCrLf & "<Rows>" & vbCrLf &
                String.Concat(table.Skip(1).Select(Function(r) "<Row>" & String.Concat(r.Select(Function(s, j) "<Cell Column=""" & Esc(head(j)) & """>" & Esc(s) & "</Cell>")) & "</Row>" & vbCrLf)) &
                "</Rows>" & vbCrLf
        End Function
    End Class

End Namespace

Namespace DevExpress.XtraGrid.Export

    Partial Public MustInherit Class BaseExportLink
        Public MustOverride Sub ExportTo(visible As Boolean)
    End Class

    ''' <summary>Exports a GridView's shown rows and columns through a provider.</summary>
    Partial Public Class GridViewExportLink
        Inherits BaseExportLink
        Private ReadOnly mView As GridView, mProvider As IExportProvider
        ''' <summary>
        ''' Only stored, since ExportTo never reads it. In DevExpress it decides whether grouped
        ''' rows are exported expanded.
        ''' </summary>
        Public Property ExpandAll As Boolean = True

        Public Sub New(view As GridView, provider As IExportProvider)
            mView = view : mProvider = provider
        End Sub

        Public Overrides Sub ExportTo(visible As Boolean)
            mProvider.Write(mView.GetExportTable())
        End Sub
    End Class

End Namespace
