Imports System.Configuration
Imports System.Globalization
Imports System.Net.Sockets
Imports System.Threading
Imports ClassLibraryVB
Imports Telerik.Reporting
Imports Xunit

Public Class Report1Tests
    <Fact>
    Public Sub RendersEachItemWithTheUserFunctionTheIIfLineAndTheBikesColour()
        ' Each vbLf ends one AppendLine of the renderer, so this text matches only where
        ' Environment.NewLine is LF, as on Linux. The vbCrLf pairs lie inside one text box's
        ' value, which prints as a single item. The first two items belong to the header and print
        ' once. Then come three lines for each of four rows, and only the first row's description
        ' carries a conditional-formatting mark.
        Dim expected = "There is a warning if the Item's name is ""Bikes""" & vbLf &
            "Expression" & vbCrLf & "User function" & vbCrLf & "Conditional formating" & vbLf &
            "Item description required [background 255,128,64]" & vbLf & "Action Required" & vbLf & "1" & vbLf &
            "Item description" & vbLf & "Components" & vbLf & "2" & vbLf &
            "Item description" & vbLf & "Clothing" & vbLf & "3" & vbLf &
            "Item description" & vbLf & "Accessories" & vbLf & "4" & vbLf
        Assert.Equal(expected, TextRenderer.Render(New Report1()))
    End Sub

    <Fact>
    Public Sub EvaluateNameWarnsForBikesInAnyCaseAndReturnsOtherNamesAsTheyAre()
        Assert.Equal("Action Required", Report1.EvaluateName("bikes"))
        Assert.Equal("Action Required", Report1.EvaluateName("BIKES"))
        Assert.Equal("Bikes and Parts", Report1.EvaluateName("Bikes and Parts"))
    End Sub
End Class

''' <summary>These read the SQL Server stand-in, started here unless one already listens.</summary>
Public Class DatabaseReportTests
    Shared Sub New()
        ' Mono's settings provider reads the entry assembly's .config, and the test domain has no entry
        ' assembly: hand the setting on from this project's App.config.
        Dim section = CType(ConfigurationManager.GetSection("applicationSettings/ClassLibraryVB.My.MySettings"), ClientSettingsSection)
        ClassLibraryVB.My.MySettings.Default("AdventureWorksTConnectionString") = section.Settings.Get("AdventureWorksTConnectionString").Value.ValueXml.InnerText
        ' Start loads the database before it binds port 1433. When the bind throws SocketException
        ' because something already listens there, the tests read from that listener instead.
        Try
            SqlServer.Server.Start()
        Catch ex As SocketException
        End Try
    End Sub

    <Fact>
    Public Sub ReportSubordinatesShowsTheManagersDirectReportsByEmployeeID()
        Dim report As New ReportSubordinates()
        Assert.Equal(109, report.ManagerID)
        Assert.Equal("Manager ID: 109
ID: 12
Name: Ivo Marsh
Manager ID: 109
ID: 42
Name: Lena Hart
Manager ID: 109
ID: 140
Name: Omar Reyes
", TextRenderer.Render(report))
        ' Rows re-reads the data source on each render, so changing ManagerID between two renders
        ' of the same instance changes the rows.
        report.ManagerID = 42
        Assert.Equal("Manager ID: 42
ID: 268
Name: Tom Keller
Manager ID: 42
ID: 275
Name: Rita Blake
", TextRenderer.Render(report))
    End Sub

    <Fact>
    Public Sub ReportManagersShowsEachManagerWithItsOwnDirectReports()
        ' Birth dates print with the current culture, so the invariant culture fixes their
        ' month/day/year form; the setting stays on this thread after the test.
        Thread.CurrentThread.CurrentCulture = CultureInfo.InvariantCulture
        ' Each manager's subordinates come first and four spaces in, because the SubReport renders
        ' through RenderReport with a deeper indent, ahead of the row's text boxes.
        Assert.Equal(" Subordinates:
    Manager ID: 109
    ID: 12
    Name: Ivo Marsh
    Manager ID: 109
    ID: 42
    Name: Lena Hart
    Manager ID: 109
    ID: 140
    Name: Omar Reyes
Title: Chief Executive Officer
BirthDate:: 04/12/1961 00:00:00
Name: Ada M Stone
 Manager:
ID: 109
 Subordinates:
    Manager ID: 42
    ID: 268
    Name: Tom Keller
    Manager ID: 42
    ID: 275
    Name: Rita Blake
Title: Vice President of Sales
BirthDate:: 09/21/1966 00:00:00
Name: Lena K Hart
 Manager:
ID: 42
 Subordinates:
    Manager ID: 12
    ID: 3
    Name: Paul Young
    Manager ID: 12
    ID: 25
    Name: Nina Cole
Title: Vice President of Engineering
BirthDate:: 06/30/1972 00:00:00
Name: Ivo Marsh
 Manager:
ID: 12
", TextRenderer.Render(New ReportManagers()))
    End Sub
End Class
