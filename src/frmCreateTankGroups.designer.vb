<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCreateTankGroups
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCreateTankGroups))
        Me.lstTankListForGroups = New System.Windows.Forms.ListView
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.Label3 = New System.Windows.Forms.Label
        Me.btnDeleteGroup = New System.Windows.Forms.Button
        Me.cbGroupsName = New System.Windows.Forms.ComboBox
        Me.lblRemoveTank = New System.Windows.Forms.Label
        Me.lblAddTank = New System.Windows.Forms.Label
        Me.btnNewGroup = New System.Windows.Forms.Button
        Me.lstTanksInGroup = New System.Windows.Forms.ListView
        Me.Label2 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lstTankListForGroups
        '
        Me.lstTankListForGroups.AutoArrange = False
        Me.lstTankListForGroups.CheckBoxes = True
        Me.lstTankListForGroups.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstTankListForGroups.FullRowSelect = True
        Me.lstTankListForGroups.Location = New System.Drawing.Point(0, 30)
        Me.lstTankListForGroups.MultiSelect = False
        Me.lstTankListForGroups.Name = "lstTankListForGroups"
        Me.lstTankListForGroups.Size = New System.Drawing.Size(182, 253)
        Me.lstTankListForGroups.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.lstTankListForGroups.TabIndex = 1
        Me.lstTankListForGroups.UseCompatibleStateImageBehavior = False
        Me.lstTankListForGroups.View = System.Windows.Forms.View.List
        '
        'SplitContainer1
        '
        Me.SplitContainer1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.lstTankListForGroups)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label3)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.Button1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.btnDeleteGroup)
        Me.SplitContainer1.Panel2.Controls.Add(Me.lstTanksInGroup)
        Me.SplitContainer1.Panel2.Controls.Add(Me.cbGroupsName)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label2)
        Me.SplitContainer1.Panel2.Controls.Add(Me.lblRemoveTank)
        Me.SplitContainer1.Panel2.Controls.Add(Me.btnNewGroup)
        Me.SplitContainer1.Panel2.Controls.Add(Me.lblAddTank)
        Me.SplitContainer1.Size = New System.Drawing.Size(586, 285)
        Me.SplitContainer1.SplitterDistance = 184
        Me.SplitContainer1.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label3.Location = New System.Drawing.Point(0, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(182, 30)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Tank List:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnDeleteGroup
        '
        Me.btnDeleteGroup.Location = New System.Drawing.Point(260, 99)
        Me.btnDeleteGroup.Name = "btnDeleteGroup"
        Me.btnDeleteGroup.Size = New System.Drawing.Size(122, 29)
        Me.btnDeleteGroup.TabIndex = 8
        Me.btnDeleteGroup.Text = "Delete Group"
        Me.btnDeleteGroup.UseVisualStyleBackColor = True
        '
        'cbGroupsName
        '
        Me.cbGroupsName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbGroupsName.FormattingEnabled = True
        Me.cbGroupsName.Location = New System.Drawing.Point(54, 53)
        Me.cbGroupsName.Name = "cbGroupsName"
        Me.cbGroupsName.Size = New System.Drawing.Size(189, 24)
        Me.cbGroupsName.TabIndex = 7
        '
        'lblRemoveTank
        '
        Me.lblRemoveTank.Image = CType(resources.GetObject("lblRemoveTank.Image"), System.Drawing.Image)
        Me.lblRemoveTank.Location = New System.Drawing.Point(5, 151)
        Me.lblRemoveTank.Name = "lblRemoveTank"
        Me.lblRemoveTank.Size = New System.Drawing.Size(43, 23)
        Me.lblRemoveTank.TabIndex = 6
        '
        'lblAddTank
        '
        Me.lblAddTank.Image = CType(resources.GetObject("lblAddTank.Image"), System.Drawing.Image)
        Me.lblAddTank.Location = New System.Drawing.Point(5, 97)
        Me.lblAddTank.Name = "lblAddTank"
        Me.lblAddTank.Size = New System.Drawing.Size(51, 31)
        Me.lblAddTank.TabIndex = 5
        '
        'btnNewGroup
        '
        Me.btnNewGroup.Location = New System.Drawing.Point(260, 50)
        Me.btnNewGroup.Name = "btnNewGroup"
        Me.btnNewGroup.Size = New System.Drawing.Size(122, 29)
        Me.btnNewGroup.TabIndex = 4
        Me.btnNewGroup.Text = "New Group"
        Me.btnNewGroup.UseVisualStyleBackColor = True
        '
        'lstTanksInGroup
        '
        Me.lstTanksInGroup.CheckBoxes = True
        Me.lstTanksInGroup.Location = New System.Drawing.Point(54, 83)
        Me.lstTanksInGroup.Name = "lstTanksInGroup"
        Me.lstTanksInGroup.Size = New System.Drawing.Size(189, 127)
        Me.lstTanksInGroup.TabIndex = 2
        Me.lstTanksInGroup.UseCompatibleStateImageBehavior = False
        Me.lstTanksInGroup.View = System.Windows.Forms.View.List
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(51, 30)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(93, 17)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Group Name:"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(260, 181)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(122, 29)
        Me.Button1.TabIndex = 9
        Me.Button1.Text = "Close"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'frmCreateTankGroups
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(586, 285)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Name = "frmCreateTankGroups"
        Me.Text = "Create/Edit tank groups"
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lstTankListForGroups As System.Windows.Forms.ListView
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lstTanksInGroup As System.Windows.Forms.ListView
    Friend WithEvents cbGroupsName As System.Windows.Forms.ComboBox
    Friend WithEvents lblRemoveTank As System.Windows.Forms.Label
    Friend WithEvents lblAddTank As System.Windows.Forms.Label
    Friend WithEvents btnNewGroup As System.Windows.Forms.Button
    Friend WithEvents btnDeleteGroup As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
