<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSoundLog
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSoundLog))
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.dtmTo = New System.Windows.Forms.DateTimePicker()
        Me.dtmFrom = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cbByTank = New System.Windows.Forms.ComboBox()
        Me.dgrSoundLog = New System.Windows.Forms.DataGridView()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.tsCopy = New System.Windows.Forms.ToolStripButton()
        Me.tsExport = New System.Windows.Forms.ToolStripButton()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.dsLog = New System.Data.DataSet()
        Me.tblLog = New System.Data.DataTable()
        Me.clmDate = New System.Data.DataColumn()
        Me.clmTank = New System.Data.DataColumn()
        Me.clmSound = New System.Data.DataColumn()
        Me.clmUllage = New System.Data.DataColumn()
        Me.clmTrim = New System.Data.DataColumn()
        Me.clmVolume = New System.Data.DataColumn()
        Me.clmTemp = New System.Data.DataColumn()
        Me.clmSpecGrav = New System.Data.DataColumn()
        Me.clmMetricTone = New System.Data.DataColumn()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.dgrSoundLog, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.dsLog, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tblLog, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 25)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.GroupBox1)
        Me.SplitContainer1.Panel1.Padding = New System.Windows.Forms.Padding(6)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.dgrSoundLog)
        Me.SplitContainer1.Panel2.Padding = New System.Windows.Forms.Padding(6)
        Me.SplitContainer1.Panel2MinSize = 100
        Me.SplitContainer1.Size = New System.Drawing.Size(845, 339)
        Me.SplitContainer1.SplitterDistance = 87
        Me.SplitContainer1.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.dtmTo)
        Me.GroupBox1.Controls.Add(Me.dtmFrom)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.cbByTank)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(833, 75)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Filter:"
        '
        'dtmTo
        '
        Me.dtmTo.Location = New System.Drawing.Point(478, 44)
        Me.dtmTo.Name = "dtmTo"
        Me.dtmTo.Size = New System.Drawing.Size(200, 22)
        Me.dtmTo.TabIndex = 3
        Me.dtmTo.Visible = False
        '
        'dtmFrom
        '
        Me.dtmFrom.Location = New System.Drawing.Point(477, 14)
        Me.dtmFrom.Name = "dtmFrom"
        Me.dtmFrom.Size = New System.Drawing.Size(200, 22)
        Me.dtmFrom.TabIndex = 2
        Me.dtmFrom.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(55, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(101, 17)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "By Tank Name"
        '
        'cbByTank
        '
        Me.cbByTank.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbByTank.FormattingEnabled = True
        Me.cbByTank.Location = New System.Drawing.Point(58, 34)
        Me.cbByTank.Name = "cbByTank"
        Me.cbByTank.Size = New System.Drawing.Size(245, 24)
        Me.cbByTank.TabIndex = 0
        '
        'dgrSoundLog
        '
        Me.dgrSoundLog.AllowUserToAddRows = False
        Me.dgrSoundLog.AllowUserToOrderColumns = True
        Me.dgrSoundLog.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgrSoundLog.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgrSoundLog.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgrSoundLog.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgrSoundLog.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgrSoundLog.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.dgrSoundLog.Location = New System.Drawing.Point(6, 6)
        Me.dgrSoundLog.Name = "dgrSoundLog"
        Me.dgrSoundLog.ReadOnly = True
        Me.dgrSoundLog.RowTemplate.Height = 24
        Me.dgrSoundLog.Size = New System.Drawing.Size(833, 236)
        Me.dgrSoundLog.TabIndex = 0
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsCopy, Me.tsExport})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(845, 25)
        Me.ToolStrip1.TabIndex = 1
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'tsCopy
        '
        Me.tsCopy.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsCopy.Image = CType(resources.GetObject("tsCopy.Image"), System.Drawing.Image)
        Me.tsCopy.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsCopy.Name = "tsCopy"
        Me.tsCopy.Size = New System.Drawing.Size(23, 22)
        Me.tsCopy.Text = "Copy"
        Me.tsCopy.ToolTipText = "Copy to system Clipboard"
        '
        'tsExport
        '
        Me.tsExport.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tsExport.Image = CType(resources.GetObject("tsExport.Image"), System.Drawing.Image)
        Me.tsExport.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsExport.Name = "tsExport"
        Me.tsExport.Size = New System.Drawing.Size(23, 22)
        Me.tsExport.Text = "Export"
        Me.tsExport.ToolTipText = "Export to Excel"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 364)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(845, 22)
        Me.StatusStrip1.TabIndex = 2
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'dsLog
        '
        Me.dsLog.DataSetName = "NewDataSet"
        Me.dsLog.Tables.AddRange(New System.Data.DataTable() {Me.tblLog})
        '
        'tblLog
        '
        Me.tblLog.Columns.AddRange(New System.Data.DataColumn() {Me.clmDate, Me.clmTank, Me.clmSound, Me.clmUllage, Me.clmTrim, Me.clmVolume, Me.clmTemp, Me.clmSpecGrav, Me.clmMetricTone})
        Me.tblLog.TableName = "tblLog"
        '
        'clmDate
        '
        Me.clmDate.Caption = "Date"
        Me.clmDate.ColumnName = "Date"
        Me.clmDate.DataType = GetType(Date)
        Me.clmDate.DateTimeMode = System.Data.DataSetDateTime.Local
        '
        'clmTank
        '
        Me.clmTank.Caption = "Tank Name"
        Me.clmTank.ColumnName = "Tank Name"
        Me.clmTank.DataType = GetType(Short)
        '
        'clmSound
        '
        Me.clmSound.Caption = "Sound [cm]"
        Me.clmSound.ColumnName = "Sound [cm]"
        Me.clmSound.DataType = GetType(Integer)
        '
        'clmUllage
        '
        Me.clmUllage.Caption = "Ullage [cm]"
        Me.clmUllage.ColumnName = "Ullage [cm] "
        '
        'clmTrim
        '
        Me.clmTrim.Caption = "Trim [m]"
        Me.clmTrim.ColumnName = "Trim [m]"
        '
        'clmVolume
        '
        Me.clmVolume.Caption = "Volume [m³]"
        Me.clmVolume.ColumnName = "Volume [m³]"
        '
        'clmTemp
        '
        Me.clmTemp.Caption = "Temp [°C]"
        Me.clmTemp.ColumnName = "Temp [°C]"
        '
        'clmSpecGrav
        '
        Me.clmSpecGrav.Caption = "Spec. Gravity (15)"
        Me.clmSpecGrav.ColumnName = "Spec. Gravity (15)"
        '
        'clmMetricTone
        '
        Me.clmMetricTone.Caption = "Metric Tone"
        Me.clmMetricTone.ColumnName = "Metric Tone"
        '
        'frmSoundLog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(845, 386)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmSoundLog"
        Me.Text = "frmSoundLog"
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.dgrSoundLog, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.dsLog, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tblLog, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents dgrSoundLog As System.Windows.Forms.DataGridView
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents tsExport As System.Windows.Forms.ToolStripButton
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents dsLog As System.Data.DataSet
    Friend WithEvents tblLog As System.Data.DataTable
    Friend WithEvents clmDate As System.Data.DataColumn
    Friend WithEvents clmTank As System.Data.DataColumn
    Friend WithEvents clmSound As System.Data.DataColumn
    Friend WithEvents clmUllage As System.Data.DataColumn
    Friend WithEvents clmTrim As System.Data.DataColumn
    Friend WithEvents clmVolume As System.Data.DataColumn
    Friend WithEvents tsCopy As System.Windows.Forms.ToolStripButton
    Friend WithEvents clmTemp As System.Data.DataColumn
    Friend WithEvents clmSpecGrav As System.Data.DataColumn
    Friend WithEvents clmMetricTone As System.Data.DataColumn
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cbByTank As System.Windows.Forms.ComboBox
    Friend WithEvents dtmTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtmFrom As System.Windows.Forms.DateTimePicker
End Class
