Imports Telerik.Reporting.Processing

''' <summary>
''' Renders one detail block per row from the adapter's query, with a subordinates subreport beneath
''' each block.
''' </summary>
Public Class ReportManagers
    Inherits Telerik.Reporting.Report

    Friend WithEvents DetailSection1 As Telerik.Reporting.DetailSection
    Friend WithEvents SqlSelectCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection
    ''' <summary>
    ''' Serves as the report's DataSource. Its select command's SQL text comes from the resource
    ''' file, and the result table "Table" is mapped to "Employee".
    ''' </summary>
    Friend WithEvents SqlDataAdapter1 As System.Data.SqlClient.SqlDataAdapter
    Private WithEvents textBox7 As Telerik.Reporting.TextBox
    Private WithEvents subReport1 As Telerik.Reporting.SubReport
    Private WithEvents textBox6 As Telerik.Reporting.TextBox
    Private WithEvents textBox5 As Telerik.Reporting.TextBox
    Private WithEvents textBox3 As Telerik.Reporting.TextBox
    Private WithEvents textBox2 As Telerik.Reporting.TextBox
    Private WithEvents textBox1 As Telerik.Reporting.TextBox
    ''' <summary>
    ''' One instance serves every manager row.
    ''' </summary>
    Friend WithEvents ReportSubordinates1 As ReportSubordinates

    Public Sub New()
        ' Builds the layout and sets the data source. The ItemDataBinding handler uses
        ' DetailSection1 and ReportSubordinates1, which are created here.
        Me.InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ReportManagers))
        Me.DetailSection1 = New Telerik.Reporting.DetailSection()
        Me.SqlSelectCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlDataAdapter1 = New System.Data.SqlClient.SqlDataAdapter()
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
        Me.textBox7 = New Telerik.Reporting.TextBox()
        Me.subReport1 = New Telerik.Reporting.SubReport()
        Me.textBox6 = New Telerik.Reporting.TextBox()
        Me.textBox5 = New Telerik.Reporting.TextBox()
        Me.textBox3 = New Telerik.Reporting.TextBox()
        Me.textBox2 = New Telerik.Reporting.TextBox()
        Me.textBox1 = New Telerik.Reporting.TextBox()
        Me.ReportSubordinates1 = New ReportSubordinates()
        CType(Me.ReportSubordinates1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'DetailSection1
        '
        Me.DetailSection1.Height = New Telerik.Reporting.Drawing.Unit(1.5833333730697632, Telerik.Reporting.Drawing.UnitType.Inch)
        Me.DetailSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.textBox7, Me.subReport1, Me.textBox6, Me.textBox5, Me.textBox3, Me.textBox2, Me.textBox1})
        Me.DetailSection1.Name = "DetailSection1"
        '
        'SqlSelectCommand1
        '
        Me.SqlSelectCommand1.CommandText = resources.GetString("SqlSelectCommand1.CommandText")
        Me.SqlSelectCommand1.Connection = Me.SqlConnection1
        '
        'SqlDataAdapter1
        '
        Me.SqlDataAdapter1.SelectCommand = Me.SqlSelectCommand1
        Me.SqlDataAdapter1.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Employee", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("EmployeeID", "EmployeeID"), New System.Data.Common.DataColumnMapping("ManagerID", "ManagerID"), New System.Data.Common.DataColumnMapping("Title", "Title"), New System.Data.Common.DataColumnMapping("BirthDate", "BirthDate"), New System.Data.Common.DataColumnMapping("FirstName", "FirstName"), New System.Data.Common.DataColumnMapping("MiddleName", "MiddleName"), New System.Data.Common.DataColumnMapping("LastName", "LastName")})})
        '
        'SqlConnection1
        '
        Me.SqlConnection1.ConnectionString = My.Settings.AdventureWorksTConnectionString
        Me.SqlConnection1.FireInfoMessageEventOnUserErrors = False
        '
        'textBox7
        '
        Me.textBox7.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.25, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(1.0833333730697632, Telerik.Reporting.Drawing.UnitType.Inch))
        Me.textBox7.Name = "textBox7"
        Me.textBox7.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(6.083333492279053, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(0.25, Telerik.Reporting.Drawing.UnitType.Inch))
        Me.textBox7.Style.BackgroundColor = System.Drawing.Color.FromArgb(224, 224, 224)
        Me.textBox7.Style.BorderColor.Default = System.Drawing.Color.DimGray
        Me.textBox7.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid
        Me.textBox7.Style.Font.Style = System.Drawing.FontStyle.Bold
        Me.textBox7.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.textBox7.Value = " Subordinates:"
        '
        'subReport1
        '
        Me.subReport1.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.25, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(1.3333333730697632, Telerik.Reporting.Drawing.UnitType.Inch))
        Me.subReport1.Name = "subReport1"
        Me.subReport1.ReportSource = Me.ReportSubordinates1
        Me.subReport1.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(6.083333492279053, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(0.2395833283662796, Telerik.Reporting.Drawing.UnitType.Inch))
        Me.subReport1.Style.BorderColor.Default = System.Drawing.Color.DimGray
        Me.subReport1.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid
        Me.subReport1.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.None
        Me.subReport1.Style.Font.Style = System.Drawing.FontStyle.Regular
        Me.subReport1.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        '
        'textBox6
        '
        Me.textBox6.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.25, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(0.3333333432674408, Telerik.Reporting.Drawing.UnitType.Inch))
        Me.textBox6.Name = "textBox6"
        Me.textBox6.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(6.083333492279053, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(0.2395833283662796, Telerik.Reporting.Drawing.UnitType.Inch))
        Me.textBox6.Style.Font.Style = System.Drawing.FontStyle.Regular
        Me.textBox6.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.textBox6.Value = "='Title: ' + Fields.Title"
        '
        'textBox5
        '
        Me.textBox5.Format = "{0:M}"
        Me.textBox5.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(3.3333334922790527, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(0.8333333134651184, Telerik.Reporting.Drawing.UnitType.Inch))
        Me.textBox5.Name = "textBox5"
        Me.textBox5.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(3.0, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(0.2395833283662796, Telerik.Reporting.Drawing.UnitType.Inch))
        Me.textBox5.Style.Font.Style = System.Drawing.FontStyle.Regular
        Me.textBox5.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Right
        Me.textBox5.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.textBox5.Value = "='BirthDate:: ' + Fields.BirthDate"
        '
        'textBox3
        '
        Me.textBox3.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.25, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(0.5833333134651184, Telerik.Reporting.Drawing.UnitType.Inch))
        Me.textBox3.Name = "textBox3"
        Me.textBox3.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(6.083333492279053, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(0.2395833283662796, Telerik.Reporting.Drawing.UnitType.Inch))
        Me.textBox3.Style.Font.Style = System.Drawing.FontStyle.Regular
        Me.textBox3.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.textBox3.Value = resources.GetString("textBox3.Value")
        '
        'textBox2
        '
        Me.textBox2.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.0833333358168602, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(0.0833333358168602, Telerik.Reporting.Drawing.UnitType.Inch))
        Me.textBox2.Name = "textBox2"
        Me.textBox2.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(6.25, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(0.25, Telerik.Reporting.Drawing.UnitType.Inch))
        Me.textBox2.Style.BackgroundColor = System.Drawing.Color.FromArgb(224, 224, 224)
        Me.textBox2.Style.BorderColor.Default = System.Drawing.Color.DimGray
        Me.textBox2.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid
        Me.textBox2.Style.Font.Style = System.Drawing.FontStyle.Bold
        Me.textBox2.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.textBox2.Value = " Manager:"
        '
        'textBox1
        '
        Me.textBox1.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.25, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(0.8333333134651184, Telerik.Reporting.Drawing.UnitType.Inch))
        Me.textBox1.Name = "textBox1"
        Me.textBox1.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(3.0, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(0.2395833283662796, Telerik.Reporting.Drawing.UnitType.Inch))
        Me.textBox1.Style.Font.Style = System.Drawing.FontStyle.Regular
        Me.textBox1.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.textBox1.Value = "='ID: ' + Fields.EmployeeID"
        '
        'ReportManagers
        '
        Me.DataSource = Me.SqlDataAdapter1
        Me.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.DetailSection1})
        Me.PageSettings.Landscape = False
        Me.PageSettings.Margins.Bottom = New Telerik.Reporting.Drawing.Unit(1.0, Telerik.Reporting.Drawing.UnitType.Inch)
        Me.PageSettings.Margins.Left = New Telerik.Reporting.Drawing.Unit(1.0, Telerik.Reporting.Drawing.UnitType.Inch)
        Me.PageSettings.Margins.Right = New Telerik.Reporting.Drawing.Unit(1.0, Telerik.Reporting.Drawing.UnitType.Inch)
        Me.PageSettings.Margins.Top = New Telerik.Reporting.Drawing.Unit(1.0, Telerik.Reporting.Drawing.UnitType.Inch)
        Me.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.Letter
        Me.Style.BackgroundColor = System.Drawing.Color.White
        Me.Width = New Telerik.Reporting.Drawing.Unit(6.416666507720947, Telerik.Reporting.Drawing.UnitType.Inch)
        CType(Me.ReportSubordinates1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
    End Sub

    Private Sub DetailSection1_ItemDataBinding(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DetailSection1.ItemDataBinding
        ' The sender is the processing-time section, whose DataItem holds the current row. A
        ' sender of another type is ignored.
        Dim detailSection As Telerik.Reporting.Processing.ReportSection = TryCast(sender, Telerik.Reporting.Processing.ReportSection)
        If detailSection IsNot Nothing Then
            ' A non-DataRowView item is skipped, so ManagerID keeps whatever ID was last set.
            Dim data As System.Data.DataRowView = TryCast(detailSection.DataItem, System.Data.DataRowView)
            ' Each bound row sets the subreport's ManagerID before the subreport renders.
            If data IsNot Nothing Then
                ' Fires before the section's items bind, so the shared subordinates report
                ' receives this row's ID in time. CInt throws if EmployeeID is DBNull.
                ReportSubordinates1.ManagerID = CInt(data("EmployeeID"))
            End If
        End If
    End Sub

End Class
