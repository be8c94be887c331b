' Stand-in for DevExpress XtraReports (report, report designer) and XtraPrinting (printing system):
' a plain renderer. A report keeps its layout bytes as they were loaded and saves them back; when
' a layout is XML, its root's Name, Tag and DataMember attributes are read. Preview and print show
' the report's data as text tables; with no printer installed, Print writes that text to a file.
' Own code, written from the callers in src/.
Imports System.IO
Imports System.Drawing.Printing

Namespace DevExpress.XtraPrinting

    Partial Public Class PrintingSystem
        Inherits System.ComponentModel.Component
        Public Property ShowMarginsWarning As Boolean = True
    End Class

End Namespace

Namespace DevExpress.XtraReports.UI

    Partial Public Class XtraReport
        Inherits System.ComponentModel.Component

        Private mLayout As Byte()
        Public Property Name As String = ""
        Public Property Tag As Object
        Public Property DataSource As Object
        Public Property DataMember As String = ""
        Public Property ShowPrintStatusDialog As Boolean = True
        Public ReadOnly Property PrintingSystem As New DevExpress.XtraPrinting.PrintingSystem
        ''' <summary>The text file that the last Print wrote where no printer is installed.</summary>
        Public Shared Property LastOutputFile As String

        Public Shared Function FromStream(stream As Stream, loadState As Boolean) As XtraReport
            Dim ms As New MemoryStream
            stream.CopyTo(ms)
            Return New XtraReport With {.LayoutBytes = ms.ToArray()}
        End Function

        Public Shared Function FromFile(path As String, loadState As Boolean) As XtraReport
            Return New XtraReport With {.LayoutBytes = File.ReadAllBytes(path)}
        End Function

        ''' <summary>
        ''' Once a layout has been loaded, its bytes are written back unchanged, so a Name, Tag or
        ''' DataMember set afterwards is not saved. DevExpress instead serializes the report's
        ''' current state.
        ''' </summary>
        Public Sub SaveLayout(path As String)
            File.WriteAllBytes(path, LayoutBytes)
        End Sub

        Public Sub SaveLayout(stream As Stream)
            Dim b = LayoutBytes
            stream.Write(b, 0, b.Length)
        End Sub

        ''' <summary>The layout as loaded, or for a new report a small XML layout of its own settings.</summary>
        Friend Property LayoutBytes As Byte()
            Get
                If mLayout IsNot Nothing Then Return mLayout
                Dim doc As New Xml.XmlDocument
                Dim root = doc.AppendChild(doc.CreateElement("XtraReport"))
                CType(root, Xml.XmlElement).SetAttribute("Name", Name)
                CType(root, Xml.XmlElement).SetAttribute("Tag", If(Tag, "").ToString())
                CType(root, Xml.XmlElement).SetAttribute("DataMember", DataMember)
                Return Text.Encoding.UTF8.GetBytes(doc.OuterXml)
            End Get
            Set(value As Byte())
                mLayout = value
                Try
                    Dim doc As New Xml.XmlDocument
                    doc.Load(New MemoryStream(value))
                    Dim root = doc.DocumentElement
                    If root.HasAttribute("Name") Then Name = root.GetAttribute("Name")
                    If root.HasAttribute("Tag") Then Tag = root.GetAttribute("Tag")
                    If root.HasAttribute("DataMember") Then DataMember = root.GetAttribute("DataMember")
                Catch ex As Exception
                    ' Not XML: the bytes are kept as they are.
                End Try
            End Set
        End Property

        Friend Property LayoutText As String
            Get
                Return Text.Encoding.UTF8.GetString(LayoutBytes)
            End Get
            Set(value As String)
                LayoutBytes = Text.Encoding.UTF8.GetBytes(value)
            End Set
        End Property

        ''' <summary>The data source's tables: every table of a DataSet, a DataTable or a DataView.</summary>
        Private Function Tables() As List(Of DataTable)
            Dim l As New List(Of DataTable)
            ' DataMember is not consulted here, so every table of a DataSet is rendered.
            ' DevExpress uses DataMember to pick the member that the report binds to.
            If TypeOf DataSource Is DataSet Then
                l.AddRange(CType(DataSource, DataSet).Tables.Cast(Of DataTable))
            ElseIf TypeOf DataSource Is DataTable Then
                l.Add(CType(DataSource, DataTable))
            ElseIf TypeOf DataSource Is DataView Then
                l.Add(CType(DataSource, DataView).ToTable())
            End If
            Return l
        End Function

        ''' <summary>The report as plain text: its name, then each table with its columns and rows.</summary>
        Friend Function RenderText() As String
            Dim sb As New Text.StringBuilder
            Dim title = If(Tag IsNot Nothing AndAlso Tag.ToString() <> "", Tag.ToString(), Name)
            If title <> "" Then sb.Append(title & vbCrLf & vbCrLf)
            For Each t In Tables()
                sb.Append("[" & t.TableName & "]" & vbCrLf)
                sb.Append(String.Join(vbTab, t.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName)) & vbCrLf)
                For Each r As DataRow In t.Rows
                    If r.RowState = DataRowState.Deleted Then Continue For
                    sb.Append(String.Join(vbTab, r.ItemArray.Select(Function(v) If(TypeOf v Is Byte(), "(image)", Convert.ToString(v)))) & vbCrLf)
                Next
                sb.Append(vbCrLf)
            Next
            Return sb.ToString()
        End Function

        Private Shared Function HasPrinter() As Boolean
            Try
                Return PrinterSettings.InstalledPrinters.Count > 0
            Catch ex As Exception
                Return False
            End Try
        End Function

        Public Sub Print()
            Print("")
        End Sub

        ''' <summary>Prints the data as text on the printer (the default one when no name is given).</summary>
        Public Sub Print(printerName As String)
            ' This stub prints the data as plain text, not the report's layout. If no printer is
            ' installed, it writes that text to a file in the temp folder and returns without
            ' printing.
            Dim txt = RenderText()
            If Not HasPrinter() Then
                LastOutputFile = Path.Combine(Path.GetTempPath(), "report-" & Now.ToString("yyyyMMdd-HHmmss-fff") & ".txt")
                File.WriteAllText(LastOutputFile, txt)
                Return
            End If
            Dim lines = txt.Split(New String() {vbCrLf}, StringSplitOptions.None)
            Dim i = 0
            Using doc As New PrintDocument, f As New Font(FontFamily.GenericMonospace, 9)
                If printerName <> "" Then doc.PrinterSettings.PrinterName = printerName
                If Not ShowPrintStatusDialog Then doc.PrintController = New StandardPrintController
                AddHandler doc.PrintPage, Sub(s, e)
                                              Dim y As Single = e.MarginBounds.Top
                                              While i < lines.Length AndAlso y + f.Height <= e.MarginBounds.Bottom
                                                  e.Graphics.DrawString(lines(i), f, Brushes.Black, e.MarginBounds.Left, y)
                                                  y += f.Height : i += 1
                                              End While
                                              e.HasMorePages = i < lines.Length
                                          End Sub
                doc.Print()
            End Using
        End Sub

        Public Sub ShowPreview()
            MakePreview().Show()
        End Sub

        Public Sub ShowPreviewDialog()
            Using f = MakePreview()
                f.ShowDialog()
            End Using
        End Sub

        Private Function MakePreview() As Form
            ' The preview in this stub is a plain text box of RenderText output, not the
            ' DevExpress print preview of the laid-out pages.
            Dim f As New Form With {.Text = "Preview", .Size = New Size(800, 600), .StartPosition = FormStartPosition.CenterScreen}
            Dim tb As New TextBox With {.Multiline = True, .ReadOnly = True, .WordWrap = False, .ScrollBars = ScrollBars.Both,
                .Dock = DockStyle.Fill, .Font = New Font(FontFamily.GenericMonospace, 9), .Text = RenderText()}
            Dim bar As New ToolStrip
            bar.Items.Add("Print", Nothing, Sub(s, e) Print())
            f.Controls.Add(tb)
            f.Controls.Add(bar)
            Return f
        End Function
    End Class

End Namespace

Namespace DevExpress.XtraReports.UserDesigner

    Public Enum ReportCommand
        None = 0
        SaveFile = 1
        SaveFileAs = 2
    End Enum

    Public Enum ReportState
        None = 0
        Opened = 1
        Changed = 2
        Saved = 3
    End Enum

    Public Interface ICommandHandler
        Sub HandleCommand(command As ReportCommand, args() As Object, ByRef handled As Boolean)
        Function CanHandleCommand(command As ReportCommand) As Boolean
    End Interface

    ''' <summary>Edits a report's layout as text. Save and Save As run through the command handlers,
    ''' the last added first; unhandled, they save the layout to a file that the user picks.</summary>
    Partial Public Class XRDesignPanel
        Inherits System.Windows.Forms.UserControl

        Private ReadOnly handlers As New List(Of ICommandHandler)
        ''' <summary>
        ''' This stub edits the layout as raw text in a text box. DevExpress gives a visual designer
        ''' of bands and controls instead.
        ''' </summary>
        Private ReadOnly editor As New TextBox With {.Multiline = True, .WordWrap = False, .ScrollBars = ScrollBars.Both,
            .AcceptsReturn = True, .AcceptsTab = True, .Dock = DockStyle.Fill, .Font = New Font(FontFamily.GenericMonospace, 9)}
        Private mReport As DevExpress.XtraReports.UI.XtraReport, mLoading As Boolean
        Public Property ReportState As ReportState

        Public Sub New()
            Dim bar As New ToolStrip
            bar.Items.Add("Save", Nothing, Sub(s, e) ExecCommand(ReportCommand.SaveFile))
            bar.Items.Add("Save As", Nothing, Sub(s, e) ExecCommand(ReportCommand.SaveFileAs))
            Controls.Add(editor)
            Controls.Add(bar)
            AddHandler editor.TextChanged, Sub(s, e)
                                               If Not mLoading Then ReportState = ReportState.Changed
                                           End Sub
        End Sub

        Public ReadOnly Property Report As DevExpress.XtraReports.UI.XtraReport
            Get
                Return mReport
            End Get
        End Property

        Public Sub OpenReport(report As DevExpress.XtraReports.UI.XtraReport)
            mReport = report
            mLoading = True
            editor.Text = report.LayoutText
            mLoading = False
            ReportState = ReportState.Opened
        End Sub

        Public Sub AddCommandHandler(handler As ICommandHandler)
            handlers.Add(handler)
        End Sub

        Public Sub RemoveCommandHandler(handler As ICommandHandler)
            handlers.Remove(handler)
        End Sub

        Public Sub ExecCommand(command As ReportCommand)
            ExecCommand(command, Nothing)
        End Sub

        Public Sub ExecCommand(command As ReportCommand, args() As Object)
            If mReport IsNot Nothing AndAlso ReportState = ReportState.Changed Then mReport.LayoutText = editor.Text
            For i = handlers.Count - 1 To 0 Step -1
                Dim handled As Boolean
                If handlers(i).CanHandleCommand(command) Then handlers(i).HandleCommand(command, args, handled)
                If handled Then Return
            Next
            If mReport Is Nothing OrElse command = ReportCommand.None Then Return
            Using d As New SaveFileDialog With {.Filter = "Report layout (*.repx)|*.repx"}
                If d.ShowDialog() = DialogResult.OK Then
                    mReport.SaveLayout(d.FileName)
                    ReportState = ReportState.Saved
                End If
            End Using
        End Sub
    End Class

    ''' <summary>The designer window: a design panel; closing with unsaved changes offers to save.</summary>
    Partial Public Class XRDesignFormEx
        Inherits System.Windows.Forms.Form

        Public ReadOnly Property DesignPanel As New XRDesignPanel With {.Dock = DockStyle.Fill}

        Public Sub New()
            Text = "Report Designer"
            Size = New Size(900, 650)
            Controls.Add(DesignPanel)
        End Sub

        Public Sub OpenReport(report As DevExpress.XtraReports.UI.XtraReport)
            DesignPanel.OpenReport(report)
        End Sub

        Protected Overrides Sub OnFormClosing(e As FormClosingEventArgs)
            If DesignPanel.ReportState = ReportState.Changed Then
                Select Case MessageBox.Show("Save the changes to the report?", Text, MessageBoxButtons.YesNoCancel)
                    Case DialogResult.Yes : DesignPanel.ExecCommand(ReportCommand.SaveFile)
                    Case DialogResult.Cancel : e.Cancel = True
                End Select
            End If
            MyBase.OnFormClosing(e)
        End Sub
    End Class

End Namespace
