' A plain stand-in for the commercial reporting engine that the reports were designed for, which
' no package registry serves. It holds only the types and members that the report files call;
' TextRenderer.vb does the engine's part as plain text. No layout, no other formats.
Imports System.Drawing

Namespace Telerik.Reporting
    Public Class ReportItemBase
        Public Name As String
        Public Location As Drawing.PointU
        Public Size As Drawing.SizeU
        Public Dock As System.Windows.Forms.DockStyle
        Public ReadOnly Style As New Drawing.Style
        Public ReadOnly Items As New List(Of ReportItemBase)
    End Class

    Public Class Report
        Inherits ReportItemBase
        Implements System.ComponentModel.ISupportInitialize
        Public DataSource As Object
        Public Width As Drawing.Unit
        Public ReadOnly PageSettings As New PageSettings
        Public ReadOnly Filters As New List(Of Data.Filter)
        Public ReadOnly Sorting As New List(Of Data.Sorting)
        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class PageSettings
        Public Landscape As Boolean
        Public PaperKind As System.Drawing.Printing.PaperKind
        Public ReadOnly Margins As New Drawing.Borders(Of Drawing.Unit)
    End Class

    Public Class ReportSectionBase
        Inherits ReportItemBase
        Public Height As Drawing.Unit
    End Class

    Public Class ReportHeaderSection
        Inherits ReportSectionBase
    End Class

    Public Class DetailSection
        Inherits ReportSectionBase
        ''' <summary>Raised for each row before the section's items are bound, with a
        ''' Processing.ReportSection as sender.</summary>
        Public Event ItemDataBinding As EventHandler
        Friend Sub OnItemDataBinding(section As Processing.ReportSection)
            RaiseEvent ItemDataBinding(section, EventArgs.Empty)
        End Sub
    End Class

    Public Class Panel
        Inherits ReportItemBase
    End Class

    Public Class TextBox
        Inherits ReportItemBase
        Public Value As String
        Public Format As String
        Public ReadOnly ConditionalFormatting As New List(Of Drawing.FormattingRule)
    End Class

    Public Class SubReport
        Inherits ReportItemBase
        Public ReportSource As Report
    End Class
End Namespace

Namespace Telerik.Reporting.Processing
    Public Class ReportSection
        Public DataItem As Object
    End Class
End Namespace

Namespace Telerik.Reporting.Data
    Public Enum FilterOperator
        Equal
    End Enum

    Public Enum SortDirection
        Asc
    End Enum

    Public Class Filter
        Public Expression As String, [Operator] As FilterOperator, Value As String
        Public Sub New(expression As String, [operator] As FilterOperator, value As String)
            Me.Expression = expression : Me.Operator = [operator] : Me.Value = value
        End Sub
    End Class

    Public Class Sorting
        Public Expression As String, Direction As SortDirection
        Public Sub New(expression As String, direction As SortDirection)
            Me.Expression = expression : Me.Direction = direction
        End Sub
    End Class
End Namespace

Namespace Telerik.Reporting.Drawing
    Public Enum UnitType
        Cm
        Inch
        Point
    End Enum

    Public Enum BorderType
        None
        Solid
    End Enum

    Public Enum HorizontalAlign
        Left
        Right
    End Enum

    Public Enum VerticalAlign
        Middle
    End Enum

    Public Class Unit
        ''' <summary>
        ''' The value and unit type are dropped, unlike Telerik's Unit, which keeps both. Every
        ''' Location, Size, Width, Height and margin built from one therefore carries no measure
        ''' here.
        ''' </summary>
        Public Sub New(value As Double, type As UnitType)
        End Sub
    End Class

    Public Class PointU
        Public Sub New(x As Unit, y As Unit)
        End Sub
    End Class

    Public Class SizeU
        Public Sub New(width As Unit, height As Unit)
        End Sub
    End Class

    Public Class Borders(Of T)
        Public [Default], Top, Bottom, Left, Right As T
    End Class

    Public Class Font
        Public Style As FontStyle
        Public Size As Unit
    End Class

    Public Class Style
        Public BackgroundColor, Color As Color
        Public TextAlign As HorizontalAlign
        Public VerticalAlign As VerticalAlign
        Public ReadOnly Font As New Font
        Public ReadOnly BorderColor As New Borders(Of Color)
        Public ReadOnly BorderStyle As New Borders(Of BorderType)
    End Class

    Public Class FormattingRule
        Public ReadOnly Filters As New List(Of Data.Filter)
        Public ReadOnly Style As New Style
    End Class
End Namespace
