' Part of the plain stand-in for the reporting engine (see Reporting.vb): renders a report as text.
' The report header's items once, then the detail section's items once a row, in Items order, a
' Panel's items inside it and a SubReport's report indented within the row.
Imports System.Data
Imports System.Reflection
Imports System.Text
Imports System.Text.RegularExpressions

Namespace Telerik.Reporting
    Public Class TextRenderer
        Public Shared Function Render(report As Report) As String
            Dim output As New StringBuilder
            RenderReport(report, "", output)
            Return output.ToString()
        End Function

        Private Shared Sub RenderReport(report As Report, indent As String, output As StringBuilder)
            For Each header In report.Items.OfType(Of ReportHeaderSection)()
                RenderItems(report, header.Items, Nothing, indent, output)
            Next
            For Each detail In report.Items.OfType(Of DetailSection)()
                For Each row In Rows(report)
                    detail.OnItemDataBinding(New Processing.ReportSection With {.DataItem = row})
                    RenderItems(report, detail.Items, row, indent, output)
                Next
            Next
        End Sub

        ''' <summary>The DataSource's rows, with the report's Filters and Sorting applied.</summary>
        Private Shared Function Rows(report As Report) As List(Of DataRowView)
            Dim source = report.DataSource
            If TypeOf source Is Type Then source = Activator.CreateInstance(CType(source, Type))
            If TypeOf source Is IDataAdapter Then
                Dim data As New DataSet
                CType(source, IDataAdapter).Fill(data)
                source = data.Tables(0)
            End If
            Dim result = CType(source, DataTable).DefaultView.Cast(Of DataRowView)() _
                .Where(Function(row) report.Filters.All(Function(filter) Holds(report, filter, row))).ToList()
            ' Each Sorting's Direction is never read, so every key sorts ascending, where Telerik
            ' follows the given direction.
            For Each sorting In Enumerable.Reverse(report.Sorting)
                result = result.OrderBy(Function(row) Evaluate(report, sorting.Expression, row)).ToList()
            Next
            Return result
        End Function

        Private Shared Sub RenderItems(report As Report, items As List(Of ReportItemBase), row As DataRowView, indent As String, output As StringBuilder)
            For Each item In items
                If TypeOf item Is TextBox Then
                    Dim box = CType(item, TextBox)
                    Dim value = Evaluate(report, box.Value, row)
                    Dim line = If(box.Format Is Nothing, Text(value), String.Format(box.Format, value))
                    For Each rule In box.ConditionalFormatting
                        If rule.Filters.All(Function(filter) Holds(report, filter, row)) Then
                            ' Of a matching rule's Style, only the background colour shows, as
                            ' text after the value; its font, text colour and borders are dropped.
                            Dim color = rule.Style.BackgroundColor
                            line &= String.Format(" [background {0},{1},{2}]", color.R, color.G, color.B)
                        End If
                    Next
                    output.Append(indent).AppendLine(line)
                ElseIf TypeOf item Is SubReport Then
                    RenderReport(CType(item, SubReport).ReportSource, indent & "    ", output)
                Else
                    RenderItems(report, item.Items, row, indent, output)
                End If
            Next
        End Sub

        Private Shared Function Holds(report As Report, filter As Data.Filter, row As DataRowView) As Boolean
            ' The filter's Operator is never read, so every filter and every
            ' conditional-formatting rule tests whether the two sides' text is equal, where
            ' Telerik applies the filter's operator.
            Return Text(Evaluate(report, filter.Expression, row)) = Text(Evaluate(report, filter.Value, row))
        End Function

        ''' <summary>Text not starting with '=' is literal; after '=' it is an expression.</summary>
        Private Shared Function Evaluate(report As Report, value As String, row As DataRowView) As Object
            If value Is Nothing OrElse Not value.StartsWith("=") Then Return value
            Return New Expression(report, value.Substring(1), row).Compare()
        End Function

        Private Shared Function Text(value As Object) As String
            Return If(value Is DBNull.Value, "", Convert.ToString(value))
        End Function

        ''' <summary>The expressions the reports use: 'string' literals, Fields.Name, + (joins as
        ''' text), = and Like, IIf, IsNull, and the report class's public Shared functions.</summary>
        Private Class Expression
            Private ReadOnly report As Report, row As DataRowView, tokens As List(Of String)
            Private position As Integer

            Public Sub New(report As Report, text As String, row As DataRowView)
                Me.report = report
                Me.row = row
                tokens = Regex.Matches(text, "'[^']*'|[\w.]+|\S").Cast(Of Match)().Select(Function(m) m.Value).ToList()
            End Sub

            Private Function Peek() As String
                Return If(position < tokens.Count, tokens(position), "")
            End Function

            Private Function Take() As String
                position += 1
                Return tokens(position - 1)
            End Function

            Public Function Compare() As Object
                Dim left = Join()
                If Peek() = "=" Then
                    Take()
                    Return Text(left) = Text(Join())
                ElseIf Peek().Equals("Like", StringComparison.OrdinalIgnoreCase) Then
                    Take()
                    Dim pattern = "^" & Regex.Escape(Text(Join())).Replace("%", ".*").Replace("_", ".") & "$"
                    Return Regex.IsMatch(Text(left), pattern, RegexOptions.IgnoreCase Or RegexOptions.Singleline)
                End If
                Return left
            End Function

            Private Function Join() As Object
                Dim value = Primary()
                While Peek() = "+"
                    Take()
                    value = Text(value) & Text(Primary())
                End While
                Return value
            End Function

            Private Function Primary() As Object
                Dim token = Take()
                If token.StartsWith("'") Then Return token.Substring(1, token.Length - 2)
                If token.StartsWith("Fields.", StringComparison.OrdinalIgnoreCase) Then Return row(token.Substring(7))
                Dim arguments As New List(Of Object)
                Take()
                Do Until Peek() = ")"
                    arguments.Add(Compare())
                    If Peek() = "," Then Take()
                Loop
                Take()
                Select Case token.ToUpperInvariant()
                    Case "IIF"
                        Return If(CBool(arguments(0)), arguments(1), arguments(2))
                    Case "ISNULL"
                        Return If(arguments(0) Is DBNull.Value, arguments(1), arguments(0))
                End Select
                Return report.GetType().InvokeMember(token, BindingFlags.InvokeMethod Or BindingFlags.Public Or
                    BindingFlags.Static Or BindingFlags.IgnoreCase, Nothing, Nothing, arguments.ToArray())
            End Function
        End Class
    End Class
End Namespace
