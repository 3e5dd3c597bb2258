<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmGraphs
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents CrystalReport1 As AxCrystal.AxCrystalReport
	Public WithEvents _cmbYears_3 As System.Windows.Forms.ComboBox
	Public WithEvents _cmbYears_2 As System.Windows.Forms.ComboBox
	Public WithEvents cmdChartMaxTemp As System.Windows.Forms.Button
	Public WithEvents cmdChartMinTemp As System.Windows.Forms.Button
	Public WithEvents cmdPrint6 As System.Windows.Forms.Button
	Public WithEvents cmdPrint5 As System.Windows.Forms.Button
	Public WithEvents cmdPrint4 As System.Windows.Forms.Button
	Public WithEvents cmdPrint3 As System.Windows.Forms.Button
	Public WithEvents cmdPrint2 As System.Windows.Forms.Button
	Public WithEvents cmdQuit As System.Windows.Forms.Button
	Public WithEvents cmdPrint1 As System.Windows.Forms.Button
	Public WithEvents MSChart1 As AxMSChart20Lib.AxMSChart
	Public WithEvents Line6 As Microsoft.VisualBasic.PowerPacks.LineShape
	Public WithEvents _lbllabels_6 As System.Windows.Forms.Label
	Public WithEvents Line5 As Microsoft.VisualBasic.PowerPacks.LineShape
	Public WithEvents Line4 As Microsoft.VisualBasic.PowerPacks.LineShape
	Public WithEvents Line3 As Microsoft.VisualBasic.PowerPacks.LineShape
	Public WithEvents Line2 As Microsoft.VisualBasic.PowerPacks.LineShape
	Public WithEvents Line1 As Microsoft.VisualBasic.PowerPacks.LineShape
	Public WithEvents _lbllabels_5 As System.Windows.Forms.Label
	Public WithEvents _lbllabels_2 As System.Windows.Forms.Label
	Public WithEvents _lbllabels_4 As System.Windows.Forms.Label
	Public WithEvents _lbllabels_3 As System.Windows.Forms.Label
	Public WithEvents _lbllabels_1 As System.Windows.Forms.Label
	Public WithEvents _lbllabels_0 As System.Windows.Forms.Label
	Public WithEvents lblNoChartData As System.Windows.Forms.Label
	Public WithEvents cmbYears As Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray
	Public WithEvents lbllabels As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents txtfields As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	Public WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGraphs))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer
        Me.Line6 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.Line5 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.Line4 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.Line3 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.Line2 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.Line1 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.CrystalReport1 = New AxCrystal.AxCrystalReport
        Me._cmbYears_3 = New System.Windows.Forms.ComboBox
        Me._cmbYears_2 = New System.Windows.Forms.ComboBox
        Me.cmdChartMaxTemp = New System.Windows.Forms.Button
        Me.cmdChartMinTemp = New System.Windows.Forms.Button
        Me.cmdPrint6 = New System.Windows.Forms.Button
        Me.cmdPrint5 = New System.Windows.Forms.Button
        Me.cmdPrint4 = New System.Windows.Forms.Button
        Me.cmdPrint3 = New System.Windows.Forms.Button
        Me.cmdPrint2 = New System.Windows.Forms.Button
        Me.cmdQuit = New System.Windows.Forms.Button
        Me.cmdPrint1 = New System.Windows.Forms.Button
        Me.MSChart1 = New AxMSChart20Lib.AxMSChart
        Me._lbllabels_6 = New System.Windows.Forms.Label
        Me._lbllabels_5 = New System.Windows.Forms.Label
        Me._lbllabels_2 = New System.Windows.Forms.Label
        Me._lbllabels_4 = New System.Windows.Forms.Label
        Me._lbllabels_3 = New System.Windows.Forms.Label
        Me._lbllabels_1 = New System.Windows.Forms.Label
        Me._lbllabels_0 = New System.Windows.Forms.Label
        Me.lblNoChartData = New System.Windows.Forms.Label
        Me.cmbYears = New Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray(Me.components)
        Me.lbllabels = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.txtfields = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.DTPickerFrom = New System.Windows.Forms.DateTimePicker
        Me.DTPickerTo = New System.Windows.Forms.DateTimePicker
        Me.Label7 = New System.Windows.Forms.Label
        Me.cmbTotalByMonthAndYear = New System.Windows.Forms.Button
        CType(Me.CrystalReport1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MSChart1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbYears, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbllabels, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtfields, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.Line6, Me.Line5, Me.Line4, Me.Line3, Me.Line2, Me.Line1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(934, 476)
        Me.ShapeContainer1.TabIndex = 23
        Me.ShapeContainer1.TabStop = False
        '
        'Line6
        '
        Me.Line6.BorderColor = System.Drawing.SystemColors.WindowText
        Me.Line6.Name = "Line6"
        Me.Line6.X1 = 5
        Me.Line6.X2 = 345
        Me.Line6.Y1 = 295
        Me.Line6.Y2 = 295
        '
        'Line5
        '
        Me.Line5.BorderColor = System.Drawing.SystemColors.WindowText
        Me.Line5.Name = "Line5"
        Me.Line5.X1 = 345
        Me.Line5.X2 = 5
        Me.Line5.Y1 = 240
        Me.Line5.Y2 = 240
        '
        'Line4
        '
        Me.Line4.BorderColor = System.Drawing.SystemColors.WindowText
        Me.Line4.Name = "Line4"
        Me.Line4.X1 = 350
        Me.Line4.X2 = 5
        Me.Line4.Y1 = 195
        Me.Line4.Y2 = 195
        '
        'Line3
        '
        Me.Line3.BorderColor = System.Drawing.SystemColors.WindowText
        Me.Line3.Name = "Line3"
        Me.Line3.X1 = 345
        Me.Line3.X2 = 5
        Me.Line3.Y1 = 155
        Me.Line3.Y2 = 155
        '
        'Line2
        '
        Me.Line2.BorderColor = System.Drawing.SystemColors.WindowText
        Me.Line2.Name = "Line2"
        Me.Line2.X1 = 345
        Me.Line2.X2 = 5
        Me.Line2.Y1 = 115
        Me.Line2.Y2 = 115
        '
        'Line1
        '
        Me.Line1.BorderColor = System.Drawing.SystemColors.WindowText
        Me.Line1.Name = "Line1"
        Me.Line1.X1 = 5
        Me.Line1.X2 = 345
        Me.Line1.Y1 = 75
        Me.Line1.Y2 = 75
        '
        'CrystalReport1
        '
        Me.CrystalReport1.Enabled = True
        Me.CrystalReport1.Location = New System.Drawing.Point(15, 370)
        Me.CrystalReport1.Name = "CrystalReport1"
        Me.CrystalReport1.OcxState = CType(resources.GetObject("CrystalReport1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.CrystalReport1.Size = New System.Drawing.Size(28, 28)
        Me.CrystalReport1.TabIndex = 0
        Me.CrystalReport1.TabStop = False
        '
        '_cmbYears_3
        '
        Me._cmbYears_3.BackColor = System.Drawing.SystemColors.Window
        Me._cmbYears_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbYears_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbYears_3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmbYears_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbYears.SetIndex(Me._cmbYears_3, CType(3, Short))
        Me._cmbYears_3.Location = New System.Drawing.Point(145, 210)
        Me._cmbYears_3.Name = "_cmbYears_3"
        Me._cmbYears_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbYears_3.Size = New System.Drawing.Size(71, 23)
        Me._cmbYears_3.Sorted = True
        Me._cmbYears_3.TabIndex = 22
        '
        '_cmbYears_2
        '
        Me._cmbYears_2.BackColor = System.Drawing.SystemColors.Window
        Me._cmbYears_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbYears_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbYears_2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmbYears_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbYears.SetIndex(Me._cmbYears_2, CType(2, Short))
        Me._cmbYears_2.Location = New System.Drawing.Point(150, 90)
        Me._cmbYears_2.Name = "_cmbYears_2"
        Me._cmbYears_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbYears_2.Size = New System.Drawing.Size(71, 23)
        Me._cmbYears_2.Sorted = True
        Me._cmbYears_2.TabIndex = 21
        '
        'cmdChartMaxTemp
        '
        Me.cmdChartMaxTemp.BackColor = System.Drawing.SystemColors.Control
        Me.cmdChartMaxTemp.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdChartMaxTemp.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdChartMaxTemp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdChartMaxTemp.Location = New System.Drawing.Point(240, 45)
        Me.cmdChartMaxTemp.Name = "cmdChartMaxTemp"
        Me.cmdChartMaxTemp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdChartMaxTemp.Size = New System.Drawing.Size(127, 26)
        Me.cmdChartMaxTemp.TabIndex = 20
        Me.cmdChartMaxTemp.TabStop = False
        Me.cmdChartMaxTemp.Text = "Plot max.temps."
        Me.cmdChartMaxTemp.UseVisualStyleBackColor = False
        '
        'cmdChartMinTemp
        '
        Me.cmdChartMinTemp.BackColor = System.Drawing.SystemColors.Control
        Me.cmdChartMinTemp.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdChartMinTemp.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdChartMinTemp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdChartMinTemp.Location = New System.Drawing.Point(140, 45)
        Me.cmdChartMinTemp.Name = "cmdChartMinTemp"
        Me.cmdChartMinTemp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdChartMinTemp.Size = New System.Drawing.Size(96, 26)
        Me.cmdChartMinTemp.TabIndex = 19
        Me.cmdChartMinTemp.TabStop = False
        Me.cmdChartMinTemp.Text = "Plot min.temps."
        Me.cmdChartMinTemp.UseVisualStyleBackColor = False
        '
        'cmdPrint6
        '
        Me.cmdPrint6.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPrint6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrint6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPrint6.Location = New System.Drawing.Point(230, 255)
        Me.cmdPrint6.Name = "cmdPrint6"
        Me.cmdPrint6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdPrint6.Size = New System.Drawing.Size(137, 26)
        Me.cmdPrint6.TabIndex = 14
        Me.cmdPrint6.TabStop = False
        Me.cmdPrint6.Text = "Display/Print Chart."
        Me.cmdPrint6.UseVisualStyleBackColor = False
        '
        'cmdPrint5
        '
        Me.cmdPrint5.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPrint5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrint5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPrint5.Location = New System.Drawing.Point(230, 210)
        Me.cmdPrint5.Name = "cmdPrint5"
        Me.cmdPrint5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdPrint5.Size = New System.Drawing.Size(137, 26)
        Me.cmdPrint5.TabIndex = 13
        Me.cmdPrint5.TabStop = False
        Me.cmdPrint5.Text = "Display/Print chart."
        Me.cmdPrint5.UseVisualStyleBackColor = False
        '
        'cmdPrint4
        '
        Me.cmdPrint4.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPrint4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrint4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPrint4.Location = New System.Drawing.Point(230, 160)
        Me.cmdPrint4.Name = "cmdPrint4"
        Me.cmdPrint4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdPrint4.Size = New System.Drawing.Size(137, 26)
        Me.cmdPrint4.TabIndex = 10
        Me.cmdPrint4.TabStop = False
        Me.cmdPrint4.Text = "Display/Print chart"
        Me.cmdPrint4.UseVisualStyleBackColor = False
        '
        'cmdPrint3
        '
        Me.cmdPrint3.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPrint3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrint3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPrint3.Location = New System.Drawing.Point(230, 125)
        Me.cmdPrint3.Name = "cmdPrint3"
        Me.cmdPrint3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdPrint3.Size = New System.Drawing.Size(137, 26)
        Me.cmdPrint3.TabIndex = 9
        Me.cmdPrint3.TabStop = False
        Me.cmdPrint3.Text = "Display/Print Graph"
        Me.cmdPrint3.UseVisualStyleBackColor = False
        '
        'cmdPrint2
        '
        Me.cmdPrint2.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPrint2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrint2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPrint2.Location = New System.Drawing.Point(230, 85)
        Me.cmdPrint2.Name = "cmdPrint2"
        Me.cmdPrint2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdPrint2.Size = New System.Drawing.Size(137, 26)
        Me.cmdPrint2.TabIndex = 7
        Me.cmdPrint2.TabStop = False
        Me.cmdPrint2.Text = "Display/Print Graph"
        Me.cmdPrint2.UseVisualStyleBackColor = False
        '
        'cmdQuit
        '
        Me.cmdQuit.BackColor = System.Drawing.SystemColors.Control
        Me.cmdQuit.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdQuit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdQuit.Location = New System.Drawing.Point(140, 364)
        Me.cmdQuit.Name = "cmdQuit"
        Me.cmdQuit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdQuit.Size = New System.Drawing.Size(139, 36)
        Me.cmdQuit.TabIndex = 3
        Me.cmdQuit.Text = "&Close this screen."
        Me.cmdQuit.UseVisualStyleBackColor = False
        '
        'cmdPrint1
        '
        Me.cmdPrint1.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPrint1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrint1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPrint1.Location = New System.Drawing.Point(5, 45)
        Me.cmdPrint1.Name = "cmdPrint1"
        Me.cmdPrint1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdPrint1.Size = New System.Drawing.Size(126, 26)
        Me.cmdPrint1.TabIndex = 2
        Me.cmdPrint1.TabStop = False
        Me.cmdPrint1.Text = "Display/Print rain graph"
        Me.cmdPrint1.UseVisualStyleBackColor = False
        '
        'MSChart1
        '
        Me.MSChart1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MSChart1.DataSource = Nothing
        Me.MSChart1.Location = New System.Drawing.Point(373, 5)
        Me.MSChart1.Name = "MSChart1"
        Me.MSChart1.OcxState = CType(resources.GetObject("MSChart1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.MSChart1.Size = New System.Drawing.Size(555, 431)
        Me.MSChart1.TabIndex = 17
        Me.MSChart1.Visible = False
        '
        '_lbllabels_6
        '
        Me._lbllabels_6.BackColor = System.Drawing.SystemColors.Control
        Me._lbllabels_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbllabels_6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbllabels_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbllabels.SetIndex(Me._lbllabels_6, CType(6, Short))
        Me._lbllabels_6.Location = New System.Drawing.Point(5, 245)
        Me._lbllabels_6.Name = "_lbllabels_6"
        Me._lbllabels_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbllabels_6.Size = New System.Drawing.Size(216, 48)
        Me._lbllabels_6.TabIndex = 15
        Me._lbllabels_6.Text = "Number of times there has been a Frost on a Date over the years of data available" & _
            "."
        Me._lbllabels_6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lbllabels_5
        '
        Me._lbllabels_5.BackColor = System.Drawing.SystemColors.Control
        Me._lbllabels_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbllabels_5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbllabels_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbllabels.SetIndex(Me._lbllabels_5, CType(5, Short))
        Me._lbllabels_5.Location = New System.Drawing.Point(0, 205)
        Me._lbllabels_5.Name = "_lbllabels_5"
        Me._lbllabels_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbllabels_5.Size = New System.Drawing.Size(141, 33)
        Me._lbllabels_5.TabIndex = 12
        Me._lbllabels_5.Text = "Print classic rainfall chart for year :"
        Me._lbllabels_5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lbllabels_2
        '
        Me._lbllabels_2.BackColor = System.Drawing.SystemColors.Control
        Me._lbllabels_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbllabels_2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbllabels_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbllabels.SetIndex(Me._lbllabels_2, CType(2, Short))
        Me._lbllabels_2.Location = New System.Drawing.Point(5, 160)
        Me._lbllabels_2.Name = "_lbllabels_2"
        Me._lbllabels_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbllabels_2.Size = New System.Drawing.Size(216, 33)
        Me._lbllabels_2.TabIndex = 11
        Me._lbllabels_2.Text = "Number of times it has rained on a Date over the years of data available."
        Me._lbllabels_2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lbllabels_4
        '
        Me._lbllabels_4.BackColor = System.Drawing.SystemColors.Control
        Me._lbllabels_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbllabels_4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbllabels_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbllabels.SetIndex(Me._lbllabels_4, CType(4, Short))
        Me._lbllabels_4.Location = New System.Drawing.Point(50, 120)
        Me._lbllabels_4.Name = "_lbllabels_4"
        Me._lbllabels_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbllabels_4.Size = New System.Drawing.Size(171, 33)
        Me._lbllabels_4.TabIndex = 8
        Me._lbllabels_4.Text = "Graph average rain per month for all records on file."
        Me._lbllabels_4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lbllabels_3
        '
        Me._lbllabels_3.BackColor = System.Drawing.SystemColors.Control
        Me._lbllabels_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbllabels_3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbllabels_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbllabels.SetIndex(Me._lbllabels_3, CType(3, Short))
        Me._lbllabels_3.Location = New System.Drawing.Point(5, 90)
        Me._lbllabels_3.Name = "_lbllabels_3"
        Me._lbllabels_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbllabels_3.Size = New System.Drawing.Size(141, 18)
        Me._lbllabels_3.TabIndex = 6
        Me._lbllabels_3.Text = "Graph rainfall for year :"
        Me._lbllabels_3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lbllabels_1
        '
        Me._lbllabels_1.BackColor = System.Drawing.SystemColors.Control
        Me._lbllabels_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbllabels_1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbllabels_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbllabels.SetIndex(Me._lbllabels_1, CType(1, Short))
        Me._lbllabels_1.Location = New System.Drawing.Point(205, 20)
        Me._lbllabels_1.Name = "_lbllabels_1"
        Me._lbllabels_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbllabels_1.Size = New System.Drawing.Size(56, 16)
        Me._lbllabels_1.TabIndex = 5
        Me._lbllabels_1.Text = "to date :"
        Me._lbllabels_1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_lbllabels_0
        '
        Me._lbllabels_0.BackColor = System.Drawing.SystemColors.Control
        Me._lbllabels_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbllabels_0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbllabels_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbllabels.SetIndex(Me._lbllabels_0, CType(0, Short))
        Me._lbllabels_0.Location = New System.Drawing.Point(2, 20)
        Me._lbllabels_0.Name = "_lbllabels_0"
        Me._lbllabels_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbllabels_0.Size = New System.Drawing.Size(101, 16)
        Me._lbllabels_0.TabIndex = 4
        Me._lbllabels_0.Text = "Graph from date :"
        Me._lbllabels_0.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblNoChartData
        '
        Me.lblNoChartData.BackColor = System.Drawing.Color.Red
        Me.lblNoChartData.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNoChartData.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNoChartData.ForeColor = System.Drawing.Color.White
        Me.lblNoChartData.Location = New System.Drawing.Point(385, 90)
        Me.lblNoChartData.Name = "lblNoChartData"
        Me.lblNoChartData.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNoChartData.Size = New System.Drawing.Size(356, 21)
        Me.lblNoChartData.TabIndex = 18
        Me.lblNoChartData.Text = "No chart data available."
        Me.lblNoChartData.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'DTPickerFrom
        '
        Me.DTPickerFrom.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DTPickerFrom.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPickerFrom.Location = New System.Drawing.Point(106, 18)
        Me.DTPickerFrom.Name = "DTPickerFrom"
        Me.DTPickerFrom.Size = New System.Drawing.Size(93, 21)
        Me.DTPickerFrom.TabIndex = 0
        '
        'DTPickerTo
        '
        Me.DTPickerTo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DTPickerTo.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTPickerTo.Location = New System.Drawing.Point(267, 17)
        Me.DTPickerTo.Name = "DTPickerTo"
        Me.DTPickerTo.Size = New System.Drawing.Size(94, 21)
        Me.DTPickerTo.TabIndex = 1
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.White
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(12, 439)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(396, 16)
        Me.Label7.TabIndex = 24
        Me.Label7.Text = "Email (click to compose and send) : support@weather-software.example"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Label7.Visible = False
        '
        'cmbTotalByMonthAndYear
        '
        Me.cmbTotalByMonthAndYear.BackColor = System.Drawing.SystemColors.Control
        Me.cmbTotalByMonthAndYear.Location = New System.Drawing.Point(8, 304)
        Me.cmbTotalByMonthAndYear.Name = "cmbTotalByMonthAndYear"
        Me.cmbTotalByMonthAndYear.Size = New System.Drawing.Size(170, 34)
        Me.cmbTotalByMonthAndYear.TabIndex = 25
        Me.cmbTotalByMonthAndYear.TabStop = False
        Me.cmbTotalByMonthAndYear.Text = "Total rain by Month and Year."
        Me.cmbTotalByMonthAndYear.UseVisualStyleBackColor = False
        '
        'frmGraphs
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(934, 476)
        Me.Controls.Add(Me.cmbTotalByMonthAndYear)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.DTPickerTo)
        Me.Controls.Add(Me.DTPickerFrom)
        Me.Controls.Add(Me.CrystalReport1)
        Me.Controls.Add(Me._cmbYears_3)
        Me.Controls.Add(Me._cmbYears_2)
        Me.Controls.Add(Me.cmdChartMaxTemp)
        Me.Controls.Add(Me.cmdChartMinTemp)
        Me.Controls.Add(Me.cmdPrint6)
        Me.Controls.Add(Me.cmdPrint5)
        Me.Controls.Add(Me.cmdPrint4)
        Me.Controls.Add(Me.cmdPrint3)
        Me.Controls.Add(Me.cmdPrint2)
        Me.Controls.Add(Me.cmdQuit)
        Me.Controls.Add(Me.cmdPrint1)
        Me.Controls.Add(Me.MSChart1)
        Me.Controls.Add(Me._lbllabels_6)
        Me.Controls.Add(Me._lbllabels_5)
        Me.Controls.Add(Me._lbllabels_2)
        Me.Controls.Add(Me._lbllabels_4)
        Me.Controls.Add(Me._lbllabels_3)
        Me.Controls.Add(Me._lbllabels_1)
        Me.Controls.Add(Me._lbllabels_0)
        Me.Controls.Add(Me.lblNoChartData)
        Me.Controls.Add(Me.ShapeContainer1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Location = New System.Drawing.Point(4, 23)
        Me.MinimizeBox = False
        Me.Name = "frmGraphs"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Rain Fall graphs."
        CType(Me.CrystalReport1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MSChart1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbYears, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbllabels, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtfields, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DTPickerFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents DTPickerTo As System.Windows.Forms.DateTimePicker
    Public WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cmbTotalByMonthAndYear As System.Windows.Forms.Button
#End Region
End Class
