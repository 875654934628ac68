' Stand-in for DevExpress XtraReports: the print preview. No layout engine: a plain window shows
' the report as text, band by band: header labels, one line per row of the DataSource's
' DataMember with each detail control's value, then the footer labels. The window's Tag holds the report.
Imports System.Globalization
Imports System.Text.RegularExpressions
Imports DevExpress.XtraReports.UI

Namespace DevExpress.XtraReports
    Friend Module ReportPreview
        Private ReadOnly BandOrder As Type() = {GetType(TopMarginBand), GetType(PageHeaderBand), GetType(GroupHeaderBand),
            GetType(DetailBand), GetType(GroupFooterBand), GetType(PageFooterBand), GetType(BottomMarginBand)}

        Sub Show(report As XtraReport)
            Using f As New Form With {.Text = report.GetType().Name, .Width = 1000, .Height = 650, .Tag = report}
                f.Controls.Add(New TextBox With {.Multiline = True, .ReadOnly = True, .WordWrap = False, .TabStop = False,
                    .ScrollBars = ScrollBars.Both, .Dock = DockStyle.Fill, .Text = Render(report),
                    .Font = New Font(FontFamily.GenericMonospace, 9)})
                f.ShowDialog()
            End Using
        End Sub

        ''' <summary>The report as text: bands in print order, controls in reading order.</summary>
        Function Render(report As XtraReport) As String
            Dim table As DataTable = TryCast(report.DataSource, DataTable)
            Dim ds = TryCast(report.DataSource, DataSet)
            If ds IsNot Nothing AndAlso ds.Tables.Contains(report.DataMember) Then table = ds.Tables(report.DataMember)
            Dim work = If(table Is Nothing, New DataTable, table.Copy())
            For Each cf In report.CalculatedFields
                Try
                    work.Columns.Add(cf.Name, GetType(Object), Translate(cf.Expression))
                Catch ex As Exception ' an expression DataTable cannot evaluate leaves the field out
                End Try
            Next
            Dim sorts = report.Bands.OfType(Of GroupHeaderBand).SelectMany(Function(g) g.GroupFields).
                Where(Function(g) work.Columns.Contains(g.FieldName)).
                Select(Function(g) "[" & g.FieldName & "]" & If(g.SortOrder = XRColumnSortOrder.Descending, " DESC", ""))
            Dim rows = New DataView(work, "", String.Join(",", sorts), DataViewRowState.CurrentRows).Cast(Of DataRowView).Select(Function(v) v.Row).ToList()
            Dim sb As New Text.StringBuilder
            For Each t In BandOrder
                For Each b In report.Bands.Where(Function(x) x.GetType() Is t AndAlso x.Visible)
                    If t Is GetType(DetailBand) Then
                        Dim ordered = b.Controls.OrderBy(Function(c) c.LocationFloat.X).ThenBy(Function(c) c.LocationFloat.Y) ' one line, in column order
                        For Each r In rows
                            sb.AppendLine(String.Join(" | ", ordered.Select(Function(c) ControlText(c, r, work)).Where(Function(s) s IsNot Nothing)))
                        Next
                    Else
                        AppendLines(sb, b, rows.FirstOrDefault(), work)
                    End If
                Next
            Next
            Return sb.ToString()
        End Function

        ' Controls of a band whose tops lie within 10 units of each other share a line.
        Private Sub AppendLines(sb As Text.StringBuilder, b As Band, row As DataRow, work As DataTable)
            Dim line As New List(Of String), top As Single = Single.MinValue
            For Each c In b.Controls.OrderBy(Function(x) x.LocationFloat.Y).ThenBy(Function(x) x.LocationFloat.X)
                If c.LocationFloat.Y - top > 10 Then
                    If line.Count > 0 Then sb.AppendLine(String.Join("  ", line))
                    line.Clear()
                    top = c.LocationFloat.Y
                End If
                Dim s = ControlText(c, row, work)
                If s IsNot Nothing Then line.Add(s)
            Next
            If line.Count > 0 Then sb.AppendLine(String.Join("  ", line))
        End Sub

        ' A bound control shows its row value (the first row's in a header or footer), any other its Text.
        Private Function ControlText(c As XRControl, row As DataRow, work As DataTable) As String
            If Not c.Visible OrElse TypeOf c Is XRLine Then Return Nothing
            Dim pi = TryCast(c, XRPageInfo)
            If pi IsNot Nothing Then Return String.Format(If(pi.TextFormatString, "{0}"), 1) ' one text page
            Dim text = c.Text
            Dim expr As String = Nothing, fmt = c.TextFormatString
            Dim xb = c.DataBindings.FirstOrDefault()
            Dim eb = c.ExpressionBindings.FirstOrDefault(Function(x) x.PropertyName = "Text")
            If xb IsNot Nothing Then
                expr = "[" & xb.DataMember.Substring(xb.DataMember.LastIndexOf("."c) + 1) & "]"
                If Not String.IsNullOrEmpty(xb.FormatString) Then fmt = xb.FormatString
            ElseIf eb IsNot Nothing Then
                expr = eb.Expression
            End If
            If expr IsNot Nothing Then
                Dim col = ColumnFor(expr, work)
                Dim v = If(row Is Nothing OrElse col Is Nothing, Nothing, row(col))
                text = If(v Is Nothing OrElse IsDBNull(v), "", If(String.IsNullOrEmpty(fmt), v.ToString(), String.Format(fmt, v)))
            End If
            text = text.Replace(vbCrLf, " ").Replace(vbLf, " ")
            Return If(TypeOf c Is XRCheckBox, If(DirectCast(c, XRCheckBox).Checked, "[x] ", "[ ] ") & text, text)
        End Function

        ' The column that holds an expression's value: a plain [Column], or an added expression column.
        Private Function ColumnFor(expr As String, work As DataTable) As String
            Dim m = Regex.Match(expr, "^\[([^\]]+)\]$")
            If m.Success AndAlso work.Columns.Contains(m.Groups(1).Value) Then Return m.Groups(1).Value
            Dim name = ChrW(1) & expr
            If work.Columns.Contains(name) Then Return name
            Try
                work.Columns.Add(name, GetType(Object), Translate(expr))
                Return name
            Catch ex As Exception ' not a DataColumn expression, or no such column: nothing to show
                Return Nothing
            End Try
        End Function

        ' Report expressions to DataColumn.Expression: Now(), ToSingle(x), Substring(x, 0-based start, n).
        Private Function Translate(expr As String) As String
            expr = Regex.Replace(expr, "\bNow\(\)", "#" & Now.ToString("MM/dd/yyyy HH:mm:ss", CultureInfo.InvariantCulture) & "#", RegexOptions.IgnoreCase)
            expr = Regex.Replace(expr, "\bSubstring\(([^,()]+),\s*(\d+)", Function(m) "SUBSTRING(" & m.Groups(1).Value & ", " & (CInt(m.Groups(2).Value) + 1), RegexOptions.IgnoreCase)
            Return Regex.Replace(expr, "\bToSingle\(((?:[^()]|\((?:[^()]|\([^()]*\))*\))*)\)", "CONVERT($1, 'System.Single')", RegexOptions.IgnoreCase)
        End Function
    End Module
End Namespace
