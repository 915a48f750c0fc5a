Partial Class Report1
    #Region "Component Designer generated code"


    'Required by the Telerik Reporting Designer.
    'It can be modified using the Telerik Reporting Designer. 
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Dim FormattingRule1 As Telerik.Reporting.Drawing.FormattingRule = New Telerik.Reporting.Drawing.FormattingRule
        Me.detail = New Telerik.Reporting.DetailSection
        Me.panel1 = New Telerik.Reporting.Panel
        Me.textBox3 = New Telerik.Reporting.TextBox
        Me.textBox2 = New Telerik.Reporting.TextBox
        Me.textBox1 = New Telerik.Reporting.TextBox
        Me.reportHeaderSection1 = New Telerik.Reporting.ReportHeaderSection
        Me.textBox4 = New Telerik.Reporting.TextBox
        Me.textBox5 = New Telerik.Reporting.TextBox
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'detail
        '
        Me.detail.Height = New Telerik.Reporting.Drawing.Unit(1.9047619104385376, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.detail.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.panel1})
        Me.detail.Name = "detail"
        '
        'panel1
        '
        Me.panel1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.textBox3, Me.textBox2, Me.textBox1})
        Me.panel1.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.21164020895957947, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.21164020895957947, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.panel1.Name = "panel1"
        Me.panel1.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(14.603175163269043, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(1.4814815521240234, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.panel1.Style.BackgroundColor = System.Drawing.Color.FromArgb(255, 224, 192)
        Me.panel1.Style.BorderColor.Default = System.Drawing.Color.FromArgb(192, 64, 0)
        Me.panel1.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid
        '
        'textBox3
        '
        FormattingRule1.Filters.AddRange(New Telerik.Reporting.Data.Filter() {New Telerik.Reporting.Data.Filter("= Fields.Name", Telerik.Reporting.Data.FilterOperator.Equal, "Bikes")})
        FormattingRule1.Style.BackgroundColor = System.Drawing.Color.FromArgb(255, 128, 64)
        Me.textBox3.ConditionalFormatting.AddRange(New Telerik.Reporting.Drawing.FormattingRule() {FormattingRule1})
        Me.textBox3.Dock = System.Windows.Forms.DockStyle.Top
        Me.textBox3.Name = "textBox3"
        Me.textBox3.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(14.603175163269043, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.8465608358383179, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.textBox3.Style.Font.Style = System.Drawing.FontStyle.Bold
        Me.textBox3.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Left
        Me.textBox3.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.textBox3.Value = "=IIf(Fields.Name Like 'bikes','Item description required','Item description')"
        '
        'textBox2
        '
        Me.textBox2.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(2.539682388305664, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.8465608358383179, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.textBox2.Name = "textBox2"
        Me.textBox2.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(11.851852416992188, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.6084656119346619, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.textBox2.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.textBox2.Value = "=EvaluateName(Fields.Name)"
        '
        'textBox1
        '
        Me.textBox1.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.21164020895957947, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.8465608358383179, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.textBox1.Name = "textBox1"
        Me.textBox1.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(2.1164021492004395, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.6084656119346619, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.textBox1.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Right
        Me.textBox1.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.textBox1.Value = "=Fields.ID"
        '
        'reportHeaderSection1
        '
        Me.reportHeaderSection1.Height = New Telerik.Reporting.Drawing.Unit(3.809523820877075, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.reportHeaderSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.textBox4, Me.textBox5})
        Me.reportHeaderSection1.Name = "reportHeaderSection1"
        '
        'textBox4
        '
        Me.textBox4.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.42328041791915894, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(2.9629628658294678, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.textBox4.Name = "textBox4"
        Me.textBox4.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(14.391534805297852, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.8465608358383179, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.textBox4.Style.Color = System.Drawing.Color.Gray
        Me.textBox4.Style.Font.Style = System.Drawing.FontStyle.Italic
        Me.textBox4.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Left
        Me.textBox4.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.textBox4.Value = "There is a warning if the Item's name is ""Bikes"""
        '
        'textBox5
        '
        Me.textBox5.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.42328041791915894, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.21164020895957947, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.textBox5.Name = "textBox5"
        Me.textBox5.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(14.391534805297852, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(2.7513227462768555, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.textBox5.Style.Color = System.Drawing.Color.Gray
        Me.textBox5.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(16.0, Telerik.Reporting.Drawing.UnitType.Point)
        Me.textBox5.Style.Font.Style = System.Drawing.FontStyle.Italic
        Me.textBox5.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Left
        Me.textBox5.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.textBox5.Value = "Expression" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "User function" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Conditional formating"
        '
        'Report1
        '
        Me.DataSource = GetType(ClassLibraryVB.DummyDataSource.MyDataTable)
        Me.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.detail, Me.reportHeaderSection1})
        Me.PageSettings.Landscape = False
        Me.PageSettings.Margins.Bottom = New Telerik.Reporting.Drawing.Unit(2.539682626724243, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageSettings.Margins.Left = New Telerik.Reporting.Drawing.Unit(2.539682626724243, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageSettings.Margins.Right = New Telerik.Reporting.Drawing.Unit(2.539682626724243, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageSettings.Margins.Top = New Telerik.Reporting.Drawing.Unit(2.539682626724243, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.A4
        Me.Style.BackgroundColor = System.Drawing.Color.White
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Private detail As Telerik.Reporting.DetailSection
    Private textBox1 As Telerik.Reporting.TextBox
    Private textBox2 As Telerik.Reporting.TextBox
    Private textBox3 As Telerik.Reporting.TextBox
    Private panel1 As Telerik.Reporting.Panel
    Private reportHeaderSection1 As Telerik.Reporting.ReportHeaderSection
    Private textBox4 As Telerik.Reporting.TextBox
    Private textBox5 As Telerik.Reporting.TextBox
#End Region
End Class
