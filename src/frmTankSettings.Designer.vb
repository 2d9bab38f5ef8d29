<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTankSettings
	Inherits System.Windows.Forms.Form

	'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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

	'Richiesto da Progettazione Windows Form
	Private components As System.ComponentModel.IContainer

	'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
	'Può essere modificata in Progettazione Windows Form.  
	'Non modificarla mediante l'editor del codice.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTankSettings))
    Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
    Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
    Me.NewToolStripButton = New System.Windows.Forms.ToolStripButton()
    Me.OpenToolStripButton = New System.Windows.Forms.ToolStripButton()
    Me.SaveToolStripButton = New System.Windows.Forms.ToolStripButton()
    Me.PrintToolStripButton = New System.Windows.Forms.ToolStripButton()
    Me.toolStripSeparator = New System.Windows.Forms.ToolStripSeparator()
    Me.CutToolStripButton = New System.Windows.Forms.ToolStripButton()
    Me.CopyToolStripButton = New System.Windows.Forms.ToolStripButton()
    Me.PasteToolStripButton = New System.Windows.Forms.ToolStripButton()
    Me.toolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
    Me.HelpToolStripButton = New System.Windows.Forms.ToolStripButton()
    Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
    Me.GroupBox1 = New System.Windows.Forms.GroupBox()
    Me.rbUllage = New System.Windows.Forms.RadioButton()
    Me.rbSound = New System.Windows.Forms.RadioButton()
    Me.tbTankName = New System.Windows.Forms.TextBox()
    Me.Button1 = New System.Windows.Forms.Button()
    Me.Label1 = New System.Windows.Forms.Label()
    Me.cbTankList = New System.Windows.Forms.ComboBox()
    Me.dgTankTable = New System.Windows.Forms.DataGridView()
    Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
    Me.stLocation = New System.Windows.Forms.ToolStripStatusLabel()
    Me.ToolStrip1.SuspendLayout()
    CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SplitContainer1.Panel1.SuspendLayout()
    Me.SplitContainer1.Panel2.SuspendLayout()
    Me.SplitContainer1.SuspendLayout()
    Me.GroupBox1.SuspendLayout()
    CType(Me.dgTankTable, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.StatusStrip1.SuspendLayout()
    Me.SuspendLayout()
    '
    'ToolStrip1
    '
    Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewToolStripButton, Me.OpenToolStripButton, Me.SaveToolStripButton, Me.PrintToolStripButton, Me.toolStripSeparator, Me.CutToolStripButton, Me.CopyToolStripButton, Me.PasteToolStripButton, Me.toolStripSeparator1, Me.HelpToolStripButton})
    Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
    Me.ToolStrip1.Name = "ToolStrip1"
    Me.ToolStrip1.Size = New System.Drawing.Size(785, 25)
    Me.ToolStrip1.TabIndex = 0
    Me.ToolStrip1.Text = "ToolStrip1"
    '
    'NewToolStripButton
    '
    Me.NewToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
    Me.NewToolStripButton.Image = CType(resources.GetObject("NewToolStripButton.Image"), System.Drawing.Image)
    Me.NewToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.NewToolStripButton.Name = "NewToolStripButton"
    Me.NewToolStripButton.Size = New System.Drawing.Size(23, 22)
    Me.NewToolStripButton.Text = "&New"
    Me.NewToolStripButton.Visible = False
    '
    'OpenToolStripButton
    '
    Me.OpenToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
    Me.OpenToolStripButton.Image = CType(resources.GetObject("OpenToolStripButton.Image"), System.Drawing.Image)
    Me.OpenToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.OpenToolStripButton.Name = "OpenToolStripButton"
    Me.OpenToolStripButton.Size = New System.Drawing.Size(23, 22)
    Me.OpenToolStripButton.Text = "&Open"
    Me.OpenToolStripButton.Visible = False
    '
    'SaveToolStripButton
    '
    Me.SaveToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
    Me.SaveToolStripButton.Image = CType(resources.GetObject("SaveToolStripButton.Image"), System.Drawing.Image)
    Me.SaveToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.SaveToolStripButton.Name = "SaveToolStripButton"
    Me.SaveToolStripButton.Size = New System.Drawing.Size(23, 22)
    Me.SaveToolStripButton.Text = "&Save"
    '
    'PrintToolStripButton
    '
    Me.PrintToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
    Me.PrintToolStripButton.Image = CType(resources.GetObject("PrintToolStripButton.Image"), System.Drawing.Image)
    Me.PrintToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.PrintToolStripButton.Name = "PrintToolStripButton"
    Me.PrintToolStripButton.Size = New System.Drawing.Size(23, 22)
    Me.PrintToolStripButton.Text = "&Print"
    Me.PrintToolStripButton.Visible = False
    '
    'toolStripSeparator
    '
    Me.toolStripSeparator.Name = "toolStripSeparator"
    Me.toolStripSeparator.Size = New System.Drawing.Size(6, 25)
    '
    'CutToolStripButton
    '
    Me.CutToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
    Me.CutToolStripButton.Image = CType(resources.GetObject("CutToolStripButton.Image"), System.Drawing.Image)
    Me.CutToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.CutToolStripButton.Name = "CutToolStripButton"
    Me.CutToolStripButton.Size = New System.Drawing.Size(23, 22)
    Me.CutToolStripButton.Text = "C&ut"
    Me.CutToolStripButton.Visible = False
    '
    'CopyToolStripButton
    '
    Me.CopyToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
    Me.CopyToolStripButton.Image = CType(resources.GetObject("CopyToolStripButton.Image"), System.Drawing.Image)
    Me.CopyToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.CopyToolStripButton.Name = "CopyToolStripButton"
    Me.CopyToolStripButton.Size = New System.Drawing.Size(23, 22)
    Me.CopyToolStripButton.Text = "&Copy"
    '
    'PasteToolStripButton
    '
    Me.PasteToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
    Me.PasteToolStripButton.Image = CType(resources.GetObject("PasteToolStripButton.Image"), System.Drawing.Image)
    Me.PasteToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.PasteToolStripButton.Name = "PasteToolStripButton"
    Me.PasteToolStripButton.Size = New System.Drawing.Size(23, 22)
    Me.PasteToolStripButton.Text = "&Paste"
    Me.PasteToolStripButton.Visible = False
    '
    'toolStripSeparator1
    '
    Me.toolStripSeparator1.Name = "toolStripSeparator1"
    Me.toolStripSeparator1.Size = New System.Drawing.Size(6, 25)
    '
    'HelpToolStripButton
    '
    Me.HelpToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
    Me.HelpToolStripButton.Image = CType(resources.GetObject("HelpToolStripButton.Image"), System.Drawing.Image)
    Me.HelpToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.HelpToolStripButton.Name = "HelpToolStripButton"
    Me.HelpToolStripButton.Size = New System.Drawing.Size(23, 22)
    Me.HelpToolStripButton.Text = "He&lp"
    Me.HelpToolStripButton.Visible = False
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
    Me.SplitContainer1.Panel1.Controls.Add(Me.Label1)
    Me.SplitContainer1.Panel1.Controls.Add(Me.cbTankList)
    '
    'SplitContainer1.Panel2
    '
    Me.SplitContainer1.Panel2.Controls.Add(Me.dgTankTable)
    Me.SplitContainer1.Size = New System.Drawing.Size(785, 342)
    Me.SplitContainer1.SplitterDistance = 95
    Me.SplitContainer1.TabIndex = 1
    '
    'GroupBox1
    '
    Me.GroupBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.GroupBox1.Controls.Add(Me.rbUllage)
    Me.GroupBox1.Controls.Add(Me.rbSound)
    Me.GroupBox1.Controls.Add(Me.tbTankName)
    Me.GroupBox1.Controls.Add(Me.Button1)
    Me.GroupBox1.Location = New System.Drawing.Point(329, 13)
    Me.GroupBox1.Name = "GroupBox1"
    Me.GroupBox1.Size = New System.Drawing.Size(434, 63)
    Me.GroupBox1.TabIndex = 3
    Me.GroupBox1.TabStop = False
    Me.GroupBox1.Text = "Add New Tank"
    '
    'rbUllage
    '
    Me.rbUllage.Anchor = System.Windows.Forms.AnchorStyles.Right
    Me.rbUllage.AutoSize = True
    Me.rbUllage.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
    Me.rbUllage.Location = New System.Drawing.Point(258, 39)
    Me.rbUllage.Name = "rbUllage"
    Me.rbUllage.Size = New System.Drawing.Size(64, 19)
    Me.rbUllage.TabIndex = 5
    Me.rbUllage.Text = "Ullage"
    Me.rbUllage.UseVisualStyleBackColor = True
    '
    'rbSound
    '
    Me.rbSound.Anchor = System.Windows.Forms.AnchorStyles.Right
    Me.rbSound.AutoSize = True
    Me.rbSound.Checked = True
    Me.rbSound.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
    Me.rbSound.Location = New System.Drawing.Point(258, 12)
    Me.rbSound.Name = "rbSound"
    Me.rbSound.Size = New System.Drawing.Size(64, 19)
    Me.rbSound.TabIndex = 4
    Me.rbSound.TabStop = True
    Me.rbSound.Text = "Sound"
    Me.rbSound.UseVisualStyleBackColor = True
    '
    'tbTankName
    '
    Me.tbTankName.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.tbTankName.Location = New System.Drawing.Point(16, 24)
    Me.tbTankName.Name = "tbTankName"
    Me.tbTankName.Size = New System.Drawing.Size(226, 22)
    Me.tbTankName.TabIndex = 3
    '
    'Button1
    '
    Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.Button1.Location = New System.Drawing.Point(349, 17)
    Me.Button1.Name = "Button1"
    Me.Button1.Size = New System.Drawing.Size(72, 33)
    Me.Button1.TabIndex = 2
    Me.Button1.Text = "Add"
    Me.Button1.UseVisualStyleBackColor = True
    '
    'Label1
    '
    Me.Label1.AutoSize = True
    Me.Label1.Location = New System.Drawing.Point(12, 15)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(89, 17)
    Me.Label1.TabIndex = 1
    Me.Label1.Text = "List of Tanks"
    '
    'cbTankList
    '
    Me.cbTankList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.cbTankList.FormattingEnabled = True
    Me.cbTankList.Location = New System.Drawing.Point(12, 35)
    Me.cbTankList.Name = "cbTankList"
    Me.cbTankList.Size = New System.Drawing.Size(229, 24)
    Me.cbTankList.TabIndex = 0
    '
    'dgTankTable
    '
    DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
    DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
    Me.dgTankTable.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
    Me.dgTankTable.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
    Me.dgTankTable.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableAlwaysIncludeHeaderText
    DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
    DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
    DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
    DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
    DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
    DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
    Me.dgTankTable.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
    Me.dgTankTable.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
    DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
    DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
    DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
    DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
    DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
    DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
    Me.dgTankTable.DefaultCellStyle = DataGridViewCellStyle3
    Me.dgTankTable.Dock = System.Windows.Forms.DockStyle.Fill
    Me.dgTankTable.Location = New System.Drawing.Point(0, 0)
    Me.dgTankTable.Name = "dgTankTable"
    Me.dgTankTable.RowTemplate.Height = 24
    Me.dgTankTable.Size = New System.Drawing.Size(785, 243)
    Me.dgTankTable.TabIndex = 0
    '
    'StatusStrip1
    '
    Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.stLocation})
    Me.StatusStrip1.Location = New System.Drawing.Point(0, 367)
    Me.StatusStrip1.Name = "StatusStrip1"
    Me.StatusStrip1.Size = New System.Drawing.Size(785, 25)
    Me.StatusStrip1.TabIndex = 2
    Me.StatusStrip1.Text = "StatusStrip1"
    '
    'stLocation
    '
    Me.stLocation.IsLink = True
    Me.stLocation.Name = "stLocation"
    Me.stLocation.Size = New System.Drawing.Size(66, 20)
    Me.stLocation.Text = "Location"
    '
    'frmTankSettings
    '
    Me.AcceptButton = Me.Button1
    Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(785, 392)
    Me.Controls.Add(Me.SplitContainer1)
    Me.Controls.Add(Me.ToolStrip1)
    Me.Controls.Add(Me.StatusStrip1)
    Me.MinimizeBox = False
    Me.Name = "frmTankSettings"
    Me.Text = "frmTankSettings"
    Me.ToolStrip1.ResumeLayout(False)
    Me.ToolStrip1.PerformLayout()
    Me.SplitContainer1.Panel1.ResumeLayout(False)
    Me.SplitContainer1.Panel1.PerformLayout()
    Me.SplitContainer1.Panel2.ResumeLayout(False)
    CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
    Me.SplitContainer1.ResumeLayout(False)
    Me.GroupBox1.ResumeLayout(False)
    Me.GroupBox1.PerformLayout()
    CType(Me.dgTankTable, System.ComponentModel.ISupportInitialize).EndInit()
    Me.StatusStrip1.ResumeLayout(False)
    Me.StatusStrip1.PerformLayout()
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
  Friend WithEvents NewToolStripButton As System.Windows.Forms.ToolStripButton
  Friend WithEvents OpenToolStripButton As System.Windows.Forms.ToolStripButton
  Friend WithEvents SaveToolStripButton As System.Windows.Forms.ToolStripButton
  Friend WithEvents PrintToolStripButton As System.Windows.Forms.ToolStripButton
  Friend WithEvents toolStripSeparator As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents CutToolStripButton As System.Windows.Forms.ToolStripButton
  Friend WithEvents CopyToolStripButton As System.Windows.Forms.ToolStripButton
  Friend WithEvents PasteToolStripButton As System.Windows.Forms.ToolStripButton
  Friend WithEvents toolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
  Friend WithEvents HelpToolStripButton As System.Windows.Forms.ToolStripButton
  Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
  Friend WithEvents dgTankTable As System.Windows.Forms.DataGridView
  Friend WithEvents Label1 As System.Windows.Forms.Label
  Friend WithEvents cbTankList As System.Windows.Forms.ComboBox
  Friend WithEvents Button1 As System.Windows.Forms.Button
  Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
  Friend WithEvents tbTankName As System.Windows.Forms.TextBox
  Friend WithEvents rbUllage As System.Windows.Forms.RadioButton
  Friend WithEvents rbSound As System.Windows.Forms.RadioButton
  Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
  Friend WithEvents stLocation As System.Windows.Forms.ToolStripStatusLabel
End Class
