' Stand-in for the Crystal Reports ActiveX control wrapper (AxCrystal.AxCrystalReport) that
' frmGraphs uses. It is a stand-in written for this program: no report engine and no .rpt
' layouts; PrintReport shows the request it was given in a plain window.

Namespace Global.AxCrystal

    Public Class AxCrystalReport
        Inherits Control
        Implements System.ComponentModel.ISupportInitialize

        Private ReadOnly dataFiles As New SortedDictionary(Of Integer, String)
        Private ReadOnly formulas As New SortedDictionary(Of Integer, String)

        Public Property OcxState As System.Windows.Forms.AxHost.State
        Public Property Password As String = ""
        Public Property SelectionFormula As String = ""
        Public Property ReportFileName As String = ""
        Public Property WindowTitle As String = ""
        Public Property LastErrorString As String = ""

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub

        Public Sub set_DataFiles(ByVal index As Integer, ByVal path As String)
            dataFiles(index) = path
        End Sub

        Public Sub set_Formulas(ByVal index As Integer, ByVal text As String)
            formulas(index) = text
        End Sub

        ''' <summary>
        ''' Shows the report request (report file, data files, formulas, selection formula) in a
        ''' non-modal window titled WindowTitle. Returns 0.
        ''' </summary>
        Public Function PrintReport() As Integer
            Dim lines As New List(Of String)
            lines.Add("Report file: " & ReportFileName)
            For Each kv As KeyValuePair(Of Integer, String) In dataFiles
                lines.Add("Data file " & kv.Key & ": " & kv.Value)
            Next
            For Each kv As KeyValuePair(Of Integer, String) In formulas
                lines.Add("Formula " & kv.Key & ": " & kv.Value)
            Next
            lines.Add("Selection formula: " & SelectionFormula)

            Dim box As New TextBox()
            box.Multiline = True
            box.ReadOnly = True
            box.ScrollBars = ScrollBars.Both
            box.WordWrap = False
            box.Dock = DockStyle.Fill
            box.Text = String.Join(vbCrLf, lines)

            Dim window As New Form()
            window.Text = WindowTitle
            window.Size = New Size(640, 240)
            window.Controls.Add(box)
            window.Show()
            box.Select(0, 0)
            LastErrorString = ""
            Return 0
        End Function

        ' A small framed box on the form, as the control shows at design time.
        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            e.Graphics.DrawRectangle(SystemPens.ControlDark, 0, 0, Width - 1, Height - 1)
        End Sub
    End Class

End Namespace
