' A report whose shared EvaluateName turns a value into display text and gives "bikes" a special
' result.
Imports Telerik.Reporting
Imports System.Windows.Forms
Imports Telerik.Reporting.Drawing
Imports ClassLibraryVB.DummyDataSource

Partial Public Class Report1
    Inherits Telerik.Reporting.Report
    Public Sub New()
        InitializeComponent()
    End Sub
    Public Shared Function EvaluateName(ByVal name As Object) As String
        ' The compare ignores case, so "Bikes" or "BIKES" gives "Action Required"; other text,
        ' such as "Clothing", comes back unchanged.
        If (0 = String.Compare(name.ToString(), "bikes", True)) Then
            Return "Action Required"
        Else
            Return name.ToString()
        End If
    End Function
End Class
