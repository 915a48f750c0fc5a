' Builds a fixed two-column table, integer ID and text Name, holding four category rows when
' constructed.
Namespace DummyDataSource
Public Class MyDataTable
  Inherits System.Data.DataTable

    Public Sub New()
        Columns.Add("ID", GetType(Integer))
        Columns.Add("Name", GetType(String))
        ' The ID column converts string values such as "1" to Integer.
        Rows.Add("1", "Bikes")
        Rows.Add("2", "Components")
        Rows.Add("3", "Clothing")
        Rows.Add("4", "Accessories")
    End Sub
End Class
End Namespace
