' Stand-in for the Stimulsoft report engine (Stimulsoft.Report), which can't be had here. It holds
' only what the program's print jobs use: a layout file is loaded, variables and DataSets are
' registered, and Show() / Design() open a plain window (not modal) that lists the variables and
' the rows of every registered table. No page layout, no report script, no printer.
Namespace Stimulsoft.Report

    Public Enum StiReportLanguageType
        CSharp
        VB
    End Enum

    Public Class StiReport
        Private mReportFile As String
        Private mLayout As String = ""
        Private ReadOnly mVariables As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
        Private ReadOnly mDataSets As New List(Of DataSet)

        Public Property ScriptLanguage As StiReportLanguageType

        ''' <summary>The layout file given to Load, as the caller wrote it.</summary>
        Public ReadOnly Property ReportFile As String
            Get
                Return mReportFile
            End Get
        End Property

        ''' <summary>The text of the loaded layout file.</summary>
        Public ReadOnly Property Layout As String
            Get
                Return mLayout
            End Get
        End Property

        ''' <summary>The report variables; names match whatever their case, as the callers write them both ways.</summary>
        Public ReadOnly Property Variables As Dictionary(Of String, Object)
            Get
                Return mVariables
            End Get
        End Property

        ''' <summary>Every DataSet given to RegData, in order.</summary>
        Public ReadOnly Property DataSets As List(Of DataSet)
            Get
                Return mDataSets
            End Get
        End Property

        Default Public Property Item(name As String) As Object
            Get
                Dim value As Object = Nothing
                mVariables.TryGetValue(name, value)
                Return value
            End Get
            Set(value As Object)
                mVariables(name) = value
            End Set
        End Property

        ''' <summary>Reads the layout file; a missing file throws, as with the real engine.</summary>
        Public Sub Load(path As String)
            mLayout = IO.File.ReadAllText(path.Replace("\"c, IO.Path.DirectorySeparatorChar))
            mReportFile = path
        End Sub

        ''' <summary>Nothing to compile: the stand-in runs no report script.</summary>
        Public Sub Compile()
        End Sub

        ''' <summary>Adds the DataSet's tables to the report's data; a second call adds more.</summary>
        Public Sub RegData(dataSet As DataSet)
            mDataSets.Add(dataSet)
        End Sub

        ''' <summary>Opens the preview window and returns at once.</summary>
        Public Sub Show()
            Dim form As New StiReportForm(Me, False)
            form.Show()
        End Sub

        ''' <summary>Opens the designer window (layout and registered data) and returns at once.</summary>
        Public Sub Design()
            Dim form As New StiReportForm(Me, True)
            form.Show()
        End Sub

        ''' <summary>The report as text: title, variables, then each registered table with its rows.</summary>
        Public Function Render() As String
            Dim text As New Text.StringBuilder
            text.AppendLine(IO.Path.GetFileNameWithoutExtension(If(mReportFile, "").Replace("\"c, "/"c)))
            For Each pair In mVariables
                text.AppendLine(pair.Key & ": " & Convert.ToString(pair.Value))
            Next
            For Each ds In mDataSets
                For Each table As DataTable In ds.Tables
                    text.AppendLine()
                    text.AppendLine(table.TableName & " (" & table.Rows.Count & ")")
                    Dim widths(table.Columns.Count - 1) As Integer
                    For i = 0 To table.Columns.Count - 1
                        widths(i) = table.Columns(i).ColumnName.Length
                        For Each row As DataRow In table.Rows
                            widths(i) = Math.Min(40, Math.Max(widths(i), Convert.ToString(row(i)).Length))
                        Next
                    Next
                    text.AppendLine(RenderLine(table.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName), widths))
                    For Each row As DataRow In table.Rows
                        text.AppendLine(RenderLine(row.ItemArray.Select(Function(v) Convert.ToString(v)), widths))
                    Next
                Next
            Next
            Return text.ToString()
        End Function

        Private Shared Function RenderLine(cells As IEnumerable(Of String), widths() As Integer) As String
            Return String.Join(" | ", cells.Select(Function(c, i) c.Replace(vbCr, " ").Replace(vbLf, " ").PadRight(widths(i))))
        End Function
    End Class

    ''' <summary>The preview (or designer) window of a StiReport.</summary>
    Public Class StiReportForm
        Inherits Form

        Public ReadOnly Property Report As StiReport
        Public ReadOnly Property IsDesigner As Boolean
        Public ReadOnly Property Page As TextBox

        Public Sub New(report As StiReport, designer As Boolean)
            Me.Report = report
            IsDesigner = designer
            Dim file = If(report.ReportFile, "")
            Name = If(designer, "StiDesigner", "StiViewer")
            Text = If(designer, "Report Designer - ", "Report Preview - ") & IO.Path.GetFileName(file.Replace("\"c, "/"c))
            Size = New Size(900, 600)
            StartPosition = FormStartPosition.CenterScreen
            Page = New TextBox With {.Multiline = True, .ReadOnly = True, .WordWrap = False,
                .ScrollBars = ScrollBars.Both, .Dock = DockStyle.Fill, .BackColor = Color.White,
                .Font = New Font(FontFamily.GenericMonospace, 9)}
            If designer Then
                Page.Text = "Layout: " & file & vbCrLf & report.Layout & vbCrLf & vbCrLf & report.Render()
            Else
                Page.Text = report.Render()
            End If
            Controls.Add(Page)
        End Sub

        Protected Overrides Sub OnShown(e As EventArgs)
            MyBase.OnShown(e)
            Page.Select(0, 0)
        End Sub
    End Class

End Namespace
