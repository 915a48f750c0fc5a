''' <summary>
''' Manager's subordinates report.
''' </summary>
Partial Public Class ReportSubordinates
	Inherits Telerik.Reporting.Report

	''' <summary>Default constructor.</summary>
	Public Sub New()
		' This call is required by the designer.
		InitializeComponent()

		' Add any initialization after the InitializeComponent() call.
	End Sub


    ''' <summary>
    ''' Returns or Sets the ID of the Manager, whose employees are retrieved by
    ''' the report.
    ''' </summary>
    Public Property ManagerID() As Int32
        Get
            ' CInt also converts the designer's string default, so "109" reads back as 109.
            Return CInt(Me.SqlSelectCommand1.Parameters("@ManagerID").Value)
        End Get
        Set(ByVal value As Int32)
            ' The stored procedure gets this value when the report reads its data, so set it
            ' before rendering.
            Me.SqlSelectCommand1.Parameters("@ManagerID").Value = value
        End Set
    End Property

End Class
