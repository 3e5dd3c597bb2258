' Stand-in for the MS Chart 2.0 ActiveX control wrapper (AxMSChart20Lib.AxMSChart) and the
' MSChart20Lib types that frmGraphs uses. It is a stand-in written for this program: a plain
' GDI+ chart of the title, the axis titles and the data.

Namespace Global.MSChart20Lib

    ''' <summary>
    ''' Imitates the MS Chart types the program uses. The Plot keeps one axis-title object per axis.
    ''' Setting an axis title, ChartData, TitleText or chartType invalidates the control. Its paint
    ''' then draws the title, the axis titles, a lowest-to-highest value scale, spaced labels, and
    ''' either a line or bars from ChartData.
    ''' </summary>
    Public Enum VtChAxisId
        VtChAxisIdX = 0
        VtChAxisIdY = 1
    End Enum

    ''' <summary>
    ''' Only two chart types exist here, where the real library has many more; any value other than
    ''' the line type draws bars.
    ''' </summary>
    Public Enum VtChChartType
        VtChChartType2dBar = 1
        VtChChartType2dLine = 3
    End Enum

    Public Class AxisTitle
        Private ReadOnly owner As Control
        Private titleText As String = ""

        Friend Sub New(ByVal owner As Control)
            Me.owner = owner
        End Sub

        Public Property Text As String
            Get
                Return titleText
            End Get
            Set(ByVal value As String)
                titleText = value
                owner.Invalidate()
            End Set
        End Property
    End Class

    Public Class PlotAxis
        Public ReadOnly Property AxisTitle As AxisTitle

        Friend Sub New(ByVal owner As Control)
            AxisTitle = New AxisTitle(owner)
        End Sub
    End Class

    Public Class Plot
        Private ReadOnly axes As New Dictionary(Of VtChAxisId, PlotAxis)

        Friend Sub New(ByVal owner As Control)
            axes(VtChAxisId.VtChAxisIdX) = New PlotAxis(owner)
            axes(VtChAxisId.VtChAxisIdY) = New PlotAxis(owner)
        End Sub

        Public ReadOnly Property Axis(ByVal axisId As VtChAxisId) As PlotAxis
            Get
                Return axes(axisId)
            End Get
        End Property
    End Class

End Namespace

Namespace Global.AxMSChart20Lib

    ''' <summary>
    ''' A chart of ChartData (column 0 the labels, column 1 the values; a value that is not a
    ''' number is left out): a line for the 2D line type, bars for every other type.
    ''' </summary>
    Public Class AxMSChart
        Inherits Control
        Implements System.ComponentModel.ISupportInitialize

        Private data(,) As Object
        Private title As String = ""
        Private currentType As MSChart20Lib.VtChChartType = MSChart20Lib.VtChChartType.VtChChartType2dBar

        Public Event ClickEvent(ByVal sender As Object, ByVal e As EventArgs)

        Public Property OcxState As System.Windows.Forms.AxHost.State
        ''' <summary>
        ''' DataSource is only stored and never drawn, whereas the real control plots the rows of a
        ''' bound data source.
        ''' </summary>
        Public Property DataSource As Object
        Public ReadOnly Property Plot As MSChart20Lib.Plot

        Public Sub New()
            Plot = New MSChart20Lib.Plot(Me)
            SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer, True)
            BackColor = Color.White
        End Sub

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub

        Public Property ChartData As Object
            Get
                Return data
            End Get
            Set(ByVal value As Object)
                data = value
                Invalidate()
            End Set
        End Property

        Public Property TitleText As String
            Get
                Return title
            End Get
            Set(ByVal value As String)
                title = value
                Invalidate()
            End Set
        End Property

        Public Property chartType As MSChart20Lib.VtChChartType
            Get
                Return currentType
            End Get
            Set(ByVal value As MSChart20Lib.VtChChartType)
                currentType = value
                Invalidate()
            End Set
        End Property

        Protected Overrides Sub OnClick(ByVal e As EventArgs)
            MyBase.OnClick(e)
            RaiseEvent ClickEvent(Me, e)
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g As Graphics = e.Graphics
            Dim f As Font = Font
            Dim lineH As Integer = CInt(g.MeasureString("Ag", f).Height)
            Dim centre As New StringFormat() With {.Alignment = StringAlignment.Center}

            g.DrawString(title, f, Brushes.Black, New RectangleF(0, 4, Width, lineH), centre)
            Dim xTitle As String = Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdX).AxisTitle.Text
            Dim yTitle As String = Plot.Axis(MSChart20Lib.VtChAxisId.VtChAxisIdY).AxisTitle.Text
            g.DrawString(xTitle, f, Brushes.Black, New RectangleF(0, Height - lineH - 4, Width, lineH), centre)
            ' The Y axis title reads upwards along the left edge.
            Dim state As Drawing2D.GraphicsState = g.Save()
            g.TranslateTransform(4, Height \ 2)
            g.RotateTransform(-90)
            g.DrawString(yTitle, f, Brushes.Black, New RectangleF(-Height \ 2, 0, Height, lineH), centre)
            g.Restore(state)

            ' Plot area, leaving room for the titles, the value scale and the labels.
            Dim area As New Rectangle(lineH + 50, 2 * lineH + 8, Width - lineH - 60, Height - 5 * lineH - 16)
            If data Is Nothing OrElse area.Width < 10 OrElse area.Height < 10 Then Return

            ' Only columns 0 and 1 are read, so further columns, which the real control draws as
            ' extra series, are not shown here.
            Dim n As Integer = data.GetLength(0)
            Dim values(n - 1) As Double
            Dim has(n - 1) As Boolean
            Dim lo As Double = 0, hi As Double = 0
            For i As Integer = 0 To n - 1
                Dim v As Object = data(i, 1)
                If v IsNot Nothing AndAlso Not IsDBNull(v) AndAlso IsNumeric(v) Then
                    values(i) = CDbl(v)
                    has(i) = True
                    lo = Math.Min(lo, values(i))
                    hi = Math.Max(hi, values(i))
                End If
            Next
            If hi = lo Then hi = lo + 1

            ' Value scale: the lowest and highest values, and zero when it lies between them.
            Dim yOf = Function(v As Double) CSng(area.Bottom - (v - lo) / (hi - lo) * area.Height)
            g.DrawRectangle(Pens.Gray, area)
            Dim marks As New List(Of Double) From {lo, hi}
            If lo < 0 AndAlso hi > 0 Then marks.Add(0)
            For Each v As Double In marks
                g.DrawLine(Pens.Gray, area.Left - 3, yOf(v), area.Right, yOf(v))
                g.DrawString(v.ToString("0.#"), f, Brushes.Black, area.Left - 48, yOf(v) - lineH \ 2)
            Next

            ' Labels below the plot, as many as fit side by side.
            Dim slot As Single = CSng(area.Width / n)
            Dim labelStep As Integer = Math.Max(1, CInt(Math.Ceiling(70 / slot)))
            For i As Integer = 0 To n - 1 Step labelStep
                Dim label As Object = data(i, 0)
                Dim text As String = If(TypeOf label Is Date, CDate(label).ToShortDateString(), Convert.ToString(label))
                g.DrawString(text, f, Brushes.Black, area.Left + i * slot, area.Bottom + 2)
            Next

            If currentType = MSChart20Lib.VtChChartType.VtChChartType2dLine Then
                Dim points As New List(Of PointF)
                For i As Integer = 0 To n - 1
                    If has(i) Then points.Add(New PointF(area.Left + (i + 0.5F) * slot, yOf(values(i))))
                Next
                If points.Count > 1 Then
                    g.DrawLines(Pens.Blue, points.ToArray())
                ElseIf points.Count = 1 Then
                    g.FillEllipse(Brushes.Blue, points(0).X - 2, points(0).Y - 2, 4, 4)
                End If
            Else
                For i As Integer = 0 To n - 1
                    If has(i) Then
                        Dim top As Single = Math.Min(yOf(values(i)), yOf(0))
                        Dim h As Single = Math.Abs(yOf(values(i)) - yOf(0))
                        g.FillRectangle(Brushes.SteelBlue, area.Left + i * slot + slot * 0.15F, top, slot * 0.7F, h)
                    End If
                Next
            End If
        End Sub
    End Class

End Namespace
