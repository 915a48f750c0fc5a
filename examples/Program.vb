''' <summary>
''' The host's part: creates the report class named on the command line (Report1,
''' ReportSubordinates [ManagerID] or ReportManagers), renders it and prints the text.
''' </summary>
Module Program
    Sub Main(args As String())
        Dim reportType = GetType(ClassLibraryVB.Report1).Assembly.GetType("ClassLibraryVB." & args(0), True, True)
        Dim report = CType(Activator.CreateInstance(reportType), Telerik.Reporting.Report)
        If args.Length > 1 Then CType(report, ClassLibraryVB.ReportSubordinates).ManagerID = CInt(args(1))
        Console.Write(Telerik.Reporting.TextRenderer.Render(report))
    End Sub
End Module
