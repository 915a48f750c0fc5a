Partial Class ReportSubordinates
    ''' <summary>
    ''' Required method for telerik Reporting designer support
    ''' </summary>
    ''' <remarks>
    ''' Do not change the method contents inside the source code editor. The Telerik Reporting Designer might not be able to support such changes.
    ''' </remarks>
    Private Sub InitializeComponent()
		Me.DetailSection1 = New Telerik.Reporting.DetailSection()
		Me.textBox3 = New Telerik.Reporting.TextBox()
		Me.textBox2 = New Telerik.Reporting.TextBox()
		Me.textBox1 = New Telerik.Reporting.TextBox()
		Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand()
		Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
		Me.SqlDataAdapter1 = New System.Data.SqlClient.SqlDataAdapter()
		CType(Me, System.ComponentModel.ISupportInitialize).BeginInit
		' 
		' DetailSection1
		' 
		Me.DetailSection1.Height = New Telerik.Reporting.Drawing.Unit(0.58333331346511841R, Telerik.Reporting.Drawing.UnitType.Inch)
		Me.DetailSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.textBox3, Me.textBox2, Me.textBox1})
		Me.DetailSection1.Name = "DetailSection1"
		' 
		' textBox3
		' 
		Me.textBox3.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(3R, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(0.33333334326744078R, Telerik.Reporting.Drawing.UnitType.Inch))
		Me.textBox3.Name = "textBox3"
		Me.textBox3.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(2.9166667461395264R, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(0.23958332836627965R, Telerik.Reporting.Drawing.UnitType.Inch))
		Me.textBox3.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Right
		Me.textBox3.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
		Me.textBox3.Value = "='Manager ID: ' + Fields.ManagerID"
		' 
		' textBox2
		' 
		Me.textBox2.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.58333331346511841R, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(0.33333334326744078R, Telerik.Reporting.Drawing.UnitType.Inch))
		Me.textBox2.Name = "textBox2"
		Me.textBox2.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(2.4166667461395264R, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(0.23958332836627965R, Telerik.Reporting.Drawing.UnitType.Inch))
		Me.textBox2.Style.Font.Style = System.Drawing.FontStyle.Regular
		Me.textBox2.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
		Me.textBox2.Value = "='ID: ' + Fields.EmployeeID"
		' 
		' textBox1
		' 
		Me.textBox1.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.083333335816860199R, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(0.083333335816860199R, Telerik.Reporting.Drawing.UnitType.Inch))
		Me.textBox1.Name = "textBox1"
		Me.textBox1.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(5.833333492279053R, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(0.23958332836627965R, Telerik.Reporting.Drawing.UnitType.Inch))
		Me.textBox1.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
		Me.textBox1.Value = "='Name:'" & vbCrLf & "+ iif(ISNULL(Fields.FirstName, '')='', '', ' ' + Fields.FirstName)" & vbCrLf & "+ iif(ISNULL(Fields.LastName, '')='', '', ' ' + Fields.LastName)"
		' 
		' SqlSelectCommand1
		' 
		Me.SqlSelectCommand1.CommandText = "dbo.uspGetManagerEmployees"
		Me.SqlSelectCommand1.CommandType = System.Data.CommandType.StoredProcedure
		Me.SqlSelectCommand1.Connection = Me.SqlConnection1
		Me.SqlSelectCommand1.Parameters.AddRange(New System.Data.SqlClient.SqlParameter() {New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, 0), New System.Data.SqlClient.SqlParameter("@ManagerID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "", System.Data.DataRowVersion.Current, "109")})
		' 
		' SqlConnection1
		' 
		Me.SqlConnection1.ConnectionString = My.Settings.AdventureWorksTConnectionString
		Me.SqlConnection1.FireInfoMessageEventOnUserErrors = False
		' 
		' SqlDataAdapter1
		' 
		Me.SqlDataAdapter1.SelectCommand = Me.SqlSelectCommand1
		Me.SqlDataAdapter1.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "uspGetManagerEmployees", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("RecursionLevel", "RecursionLevel"), New System.Data.Common.DataColumnMapping("ManagerID", "ManagerID"), New System.Data.Common.DataColumnMapping("ManagerFirstName", "ManagerFirstName"), New System.Data.Common.DataColumnMapping("ManagerLastName", "ManagerLastName"), New System.Data.Common.DataColumnMapping("EmployeeID", "EmployeeID"), New System.Data.Common.DataColumnMapping("FirstName", "FirstName"), New System.Data.Common.DataColumnMapping("LastName", "LastName")})})
		' 
		' ReportSubordinates
		' 
		Me.DataSource = Me.SqlDataAdapter1
		Me.Filters.AddRange(New Telerik.Reporting.Data.Filter() {New Telerik.Reporting.Data.Filter("=Fields.RecursionLevel", Telerik.Reporting.Data.FilterOperator.Equal, "0")})
		Me.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.DetailSection1})
		Me.PageSettings.Landscape = False
		Me.PageSettings.Margins.Bottom = New Telerik.Reporting.Drawing.Unit(1R, Telerik.Reporting.Drawing.UnitType.Inch)
		Me.PageSettings.Margins.Left = New Telerik.Reporting.Drawing.Unit(1R, Telerik.Reporting.Drawing.UnitType.Inch)
		Me.PageSettings.Margins.Right = New Telerik.Reporting.Drawing.Unit(1R, Telerik.Reporting.Drawing.UnitType.Inch)
		Me.PageSettings.Margins.Top = New Telerik.Reporting.Drawing.Unit(1R, Telerik.Reporting.Drawing.UnitType.Inch)
		Me.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.A4
		Me.Sorting.AddRange(New Telerik.Reporting.Data.Sorting() {New Telerik.Reporting.Data.Sorting("=Fields.EmployeeID", Telerik.Reporting.Data.SortDirection.Asc)})
		Me.Style.BackgroundColor = System.Drawing.Color.White
		CType(Me, System.ComponentModel.ISupportInitialize).EndInit
	End Sub
	Friend WithEvents DetailSection1 As Telerik.Reporting.DetailSection
	Private WithEvents textBox3 As Telerik.Reporting.TextBox
	Private WithEvents textBox2 As Telerik.Reporting.TextBox
	Private WithEvents textBox1 As Telerik.Reporting.TextBox
	Friend WithEvents SqlSelectCommand1 As System.Data.SqlClient.SqlCommand
	Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
	Friend WithEvents SqlDataAdapter1 As System.Data.SqlClient.SqlDataAdapter
End Class
