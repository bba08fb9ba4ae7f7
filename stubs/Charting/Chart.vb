' Chart stand-in: Mono's System.Windows.Forms.DataVisualization throws NotImplementedException from
' every member (Chart.BeginInit already), so a form with a chart cannot even be made. These classes,
' compiled into the program like the OleDb stand-in (a type of the compilation wins over the
' referenced assembly's), give the members the designers use; the chart draws each series of its
' DataSource (XValueMember / YValueMembers) as a plain line with its labels.
Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.Data
Imports System.Drawing
Imports System.Windows.Forms

Namespace Global.System.Windows.Forms.DataVisualization.Charting

    ''' <summary>
    ''' Imitates the chart classes a form designer sets up; the chart draws each series of a
    ''' DataTable source as a line scaled to its largest value.
    ''' </summary>
    Public Enum SeriesChartType
        Point
        Line
        Spline
        Column
        Bar
    End Enum

    Public Class ChartArea
        Public Property Name As String = ""
        Public Property BackColor As Color
    End Class

    Public Class Legend
        Public Property Name As String = ""
    End Class

    Public Class Series
        Public Property Name As String = ""
        Public Property ChartArea As String = ""
        Public Property Legend As String = ""
        Public Property ChartType As SeriesChartType = SeriesChartType.Column
        Public Property XValueMember As String = ""
        Public Property YValueMembers As String = ""
    End Class

    Public Class Chart
        Inherits Control
        Implements ISupportInitialize

        Public ReadOnly Property ChartAreas As New List(Of ChartArea)
        Public ReadOnly Property Legends As New List(Of Legend)
        Public ReadOnly Property Series As New List(Of Series)
        Private Source As Object

        Public Sub New()
            DoubleBuffered = True
        End Sub

        Public Property DataSource As Object
            Get
                Return Source
            End Get
            Set(ByVal Value As Object)
                Source = Value
                Invalidate()
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim Table As DataTable = TryCast(Source, DataTable)
            If Table Is Nothing OrElse Table.Rows.Count = 0 Then Return
            Dim Area As Rectangle = Rectangle.Inflate(ClientRectangle, -40, -30)
            If Area.Width <= 0 OrElse Area.Height <= 0 Then Return
            e.Graphics.DrawRectangle(Pens.Gray, Area)
            For Each s As Series In Series
                ' YValueMembers names a single column here, while the library takes a
                ' comma-separated list.
                If Not Table.Columns.Contains(s.YValueMembers) Then Continue For
                Dim Values As New List(Of Double)
                For Each r As DataRow In Table.Rows
                    Values.Add(If(IsDBNull(r(s.YValueMembers)), 0.0, Convert.ToDouble(r(s.YValueMembers))))
                Next
                Dim Top As Double = Math.Max(1.0, Values.Max())
                Dim Points As New List(Of Point)
                For n As Integer = 0 To Values.Count - 1
                    Dim x As Integer = Area.Left + CInt(Area.Width * (n + 0.5) / Values.Count)
                    Points.Add(New Point(x, Area.Bottom - CInt(Area.Height * Values(n) / Top)))
                    If Table.Columns.Contains(s.XValueMember) Then e.Graphics.DrawString(Table.Rows(n)(s.XValueMember).ToString(), Font, Brushes.Black, x - 12, Area.Bottom + 4)
                Next
                ' ChartType is ignored, so column and bar series draw as lines, unlike the
                ' library.
                If Points.Count > 1 Then e.Graphics.DrawLines(Pens.SteelBlue, Points.ToArray()) Else e.Graphics.DrawEllipse(Pens.SteelBlue, Points(0).X - 2, Points(0).Y - 2, 4, 4)
                e.Graphics.DrawString(s.Name, Font, Brushes.Black, Area.Left, Area.Top - 20)
            Next
        End Sub
    End Class

End Namespace
