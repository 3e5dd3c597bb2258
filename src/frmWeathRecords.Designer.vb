<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWeathRecords
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.RainDataSet = New RainRecords.RainDataSet
        Me.Weather_RecordsBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Weather_RecordsTableAdapter = New RainRecords.RainDataSetTableAdapters.Weather_RecordsTableAdapter
        Me.TableAdapterManager = New RainRecords.RainDataSetTableAdapters.TableAdapterManager
        Me.Weather_RecordsDGView = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cmbYears = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.cmbMonths = New System.Windows.Forms.ComboBox
        Me.cmdGraphs = New System.Windows.Forms.Button
        Me.cmdQuit = New System.Windows.Forms.Button
        Me.cmdFirstMonth = New System.Windows.Forms.Button
        Me.cmdDeleteMonth = New System.Windows.Forms.Button
        Me.cmdBackup = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.cmdDeleteYear = New System.Windows.Forms.Button
        CType(Me.RainDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Weather_RecordsBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Weather_RecordsDGView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RainDataSet
        '
        Me.RainDataSet.DataSetName = "RainDataSet"
        Me.RainDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'Weather_RecordsBindingSource
        '
        Me.Weather_RecordsBindingSource.DataMember = "Weather_Records"
        Me.Weather_RecordsBindingSource.DataSource = Me.RainDataSet
        '
        'Weather_RecordsTableAdapter
        '
        Me.Weather_RecordsTableAdapter.ClearBeforeFill = True
        '
        'TableAdapterManager
        '
        Me.TableAdapterManager.BackupDataSetBeforeUpdate = False
        Me.TableAdapterManager.DaysOfRainTotalsTableAdapter = Nothing
        Me.TableAdapterManager.PropertyTableAdapter = Nothing
        Me.TableAdapterManager.UpdateOrder = RainRecords.RainDataSetTableAdapters.TableAdapterManager.UpdateOrderOption.InsertUpdateDelete
        Me.TableAdapterManager.Weather_RecordsTableAdapter = Me.Weather_RecordsTableAdapter
        '
        'Weather_RecordsDGView
        '
        Me.Weather_RecordsDGView.AllowUserToAddRows = False
        Me.Weather_RecordsDGView.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Weather_RecordsDGView.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.Weather_RecordsDGView.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Weather_RecordsDGView.AutoGenerateColumns = False
        Me.Weather_RecordsDGView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Weather_RecordsDGView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6})
        Me.Weather_RecordsDGView.DataSource = Me.Weather_RecordsBindingSource
        Me.Weather_RecordsDGView.Location = New System.Drawing.Point(12, 74)
        Me.Weather_RecordsDGView.Name = "Weather_RecordsDGView"
        Me.Weather_RecordsDGView.Size = New System.Drawing.Size(689, 416)
        Me.Weather_RecordsDGView.TabIndex = 1
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "EventDate"
        DataGridViewCellStyle2.Format = "d"
        DataGridViewCellStyle2.NullValue = Nothing
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridViewTextBoxColumn1.HeaderText = "Date"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn1.Width = 70
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "Rain_mm"
        DataGridViewCellStyle3.Format = "N2"
        DataGridViewCellStyle3.NullValue = Nothing
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridViewTextBoxColumn2.HeaderText = "Rain (mm)"
        Me.DataGridViewTextBoxColumn2.MaxInputLength = 10
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn2.Width = 70
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "Min_Temp"
        DataGridViewCellStyle4.Format = "N1"
        DataGridViewCellStyle4.NullValue = Nothing
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridViewTextBoxColumn3.HeaderText = "Min.Temp"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn3.Width = 60
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "Max_Temp"
        DataGridViewCellStyle5.Format = "N1"
        DataGridViewCellStyle5.NullValue = Nothing
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle5
        Me.DataGridViewTextBoxColumn4.HeaderText = "Max.Temp"
        Me.DataGridViewTextBoxColumn4.MaxInputLength = 5
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn4.Width = 60
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "Frost"
        DataGridViewCellStyle6.NullValue = Nothing
        Me.DataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle6
        Me.DataGridViewTextBoxColumn5.HeaderText = "Frost? (type Y)"
        Me.DataGridViewTextBoxColumn5.MaxInputLength = 1
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn5.Width = 50
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.DataPropertyName = "General_comments"
        Me.DataGridViewTextBoxColumn6.HeaderText = "General comments"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn6.Width = 300
        '
        'cmbYears
        '
        Me.cmbYears.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbYears.FormattingEnabled = True
        Me.cmbYears.Location = New System.Drawing.Point(163, 9)
        Me.cmbYears.MaxDropDownItems = 12
        Me.cmbYears.Name = "cmbYears"
        Me.cmbYears.Size = New System.Drawing.Size(81, 23)
        Me.cmbYears.Sorted = True
        Me.cmbYears.TabIndex = 2
        Me.cmbYears.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(145, 15)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Select or type in the year :"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(253, 12)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(48, 15)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Month :"
        '
        'cmbMonths
        '
        Me.cmbMonths.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMonths.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbMonths.FormattingEnabled = True
        Me.cmbMonths.Items.AddRange(New Object() {"January", "February", "March", "April", "May", "June", "July", "August", "September", "October", "November", "December"})
        Me.cmbMonths.Location = New System.Drawing.Point(307, 9)
        Me.cmbMonths.MaxDropDownItems = 12
        Me.cmbMonths.Name = "cmbMonths"
        Me.cmbMonths.Size = New System.Drawing.Size(90, 23)
        Me.cmbMonths.TabIndex = 5
        '
        'cmdGraphs
        '
        Me.cmdGraphs.Location = New System.Drawing.Point(456, 9)
        Me.cmdGraphs.Name = "cmdGraphs"
        Me.cmdGraphs.Size = New System.Drawing.Size(107, 41)
        Me.cmdGraphs.TabIndex = 6
        Me.cmdGraphs.Text = "Click here for Graphs or Charts."
        Me.cmdGraphs.UseVisualStyleBackColor = True
        '
        'cmdQuit
        '
        Me.cmdQuit.Location = New System.Drawing.Point(607, 7)
        Me.cmdQuit.Name = "cmdQuit"
        Me.cmdQuit.Size = New System.Drawing.Size(94, 43)
        Me.cmdQuit.TabIndex = 7
        Me.cmdQuit.Text = "Close this screen."
        Me.cmdQuit.UseVisualStyleBackColor = True
        '
        'cmdFirstMonth
        '
        Me.cmdFirstMonth.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdFirstMonth.Location = New System.Drawing.Point(8, 512)
        Me.cmdFirstMonth.Name = "cmdFirstMonth"
        Me.cmdFirstMonth.Size = New System.Drawing.Size(209, 28)
        Me.cmdFirstMonth.TabIndex = 8
        Me.cmdFirstMonth.Text = "Click here to go to first month on file."
        Me.cmdFirstMonth.UseVisualStyleBackColor = True
        '
        'cmdDeleteMonth
        '
        Me.cmdDeleteMonth.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdDeleteMonth.Location = New System.Drawing.Point(223, 512)
        Me.cmdDeleteMonth.Name = "cmdDeleteMonth"
        Me.cmdDeleteMonth.Size = New System.Drawing.Size(222, 28)
        Me.cmdDeleteMonth.TabIndex = 9
        Me.cmdDeleteMonth.Text = "&Delete all records for Month on screen."
        Me.cmdDeleteMonth.UseVisualStyleBackColor = True
        '
        'cmdBackup
        '
        Me.cmdBackup.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdBackup.Location = New System.Drawing.Point(598, 512)
        Me.cmdBackup.Name = "cmdBackup"
        Me.cmdBackup.Size = New System.Drawing.Size(150, 28)
        Me.cmdBackup.TabIndex = 10
        Me.cmdBackup.Text = "&Backup or Restore data file."
        Me.cmdBackup.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(41, 56)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(564, 15)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "Move around the grid using the arrow keys on your keyboard (or click on a box) an" & _
            "d then enter the data."
        '
        'cmdDeleteYear
        '
        Me.cmdDeleteYear.Location = New System.Drawing.Point(462, 504)
        Me.cmdDeleteYear.Name = "cmdDeleteYear"
        Me.cmdDeleteYear.Size = New System.Drawing.Size(122, 35)
        Me.cmdDeleteYear.TabIndex = 12
        Me.cmdDeleteYear.TabStop = False
        Me.cmdDeleteYear.Text = "Delete ALL records for a given year."
        Me.cmdDeleteYear.UseVisualStyleBackColor = True
        '
        'frmWeathRecords
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(762, 552)
        Me.Controls.Add(Me.cmdDeleteYear)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cmdBackup)
        Me.Controls.Add(Me.cmdDeleteMonth)
        Me.Controls.Add(Me.cmdFirstMonth)
        Me.Controls.Add(Me.cmdQuit)
        Me.Controls.Add(Me.cmdGraphs)
        Me.Controls.Add(Me.cmbMonths)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmbYears)
        Me.Controls.Add(Me.Weather_RecordsDGView)
        Me.MinimizeBox = False
        Me.Name = "frmWeathRecords"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Weather Records"
        CType(Me.RainDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Weather_RecordsBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Weather_RecordsDGView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents RainDataSet As RainRecords.RainDataSet
    Friend WithEvents Weather_RecordsBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents Weather_RecordsTableAdapter As RainRecords.RainDataSetTableAdapters.Weather_RecordsTableAdapter
    Friend WithEvents TableAdapterManager As RainRecords.RainDataSetTableAdapters.TableAdapterManager
    Friend WithEvents Weather_RecordsDGView As System.Windows.Forms.DataGridView
    Friend WithEvents cmbYears As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbMonths As System.Windows.Forms.ComboBox
    Friend WithEvents cmdGraphs As System.Windows.Forms.Button
    Friend WithEvents cmdQuit As System.Windows.Forms.Button
    Friend WithEvents cmdFirstMonth As System.Windows.Forms.Button
    Friend WithEvents cmdDeleteMonth As System.Windows.Forms.Button
    Friend WithEvents cmdBackup As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cmdDeleteYear As System.Windows.Forms.Button
End Class
