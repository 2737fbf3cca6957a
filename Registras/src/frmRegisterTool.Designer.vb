<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRegisterTool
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
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRegisterTool))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dgvWorkers = New System.Windows.Forms.DataGridView()
        Me.txtSearchWorker = New System.Windows.Forms.TextBox()
        Me.txtSearchTool = New System.Windows.Forms.TextBox()
        Me.dgvTools = New System.Windows.Forms.DataGridView()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbWarehouse = New System.Windows.Forms.ComboBox()
        Me.btnAssign = New System.Windows.Forms.Button()
        Me.btnSearchTool = New System.Windows.Forms.Button()
        Me.btnSearchWorker = New System.Windows.Forms.Button()
        Me.gbWorker = New System.Windows.Forms.GroupBox()
        Me.dgvPickedUpTools = New System.Windows.Forms.DataGridView()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.gbSelection = New System.Windows.Forms.GroupBox()
        Me.txtWarehouse = New System.Windows.Forms.TextBox()
        Me.txtTool = New System.Windows.Forms.TextBox()
        Me.txtWorker = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Worker = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.WorkerCode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ToolName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ToolCode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GetDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.dgvWorkers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvTools, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbWorker.SuspendLayout()
        CType(Me.dgvPickedUpTools, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbSelection.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(64, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Darbuotojas"
        '
        'dgvWorkers
        '
        Me.dgvWorkers.AllowUserToAddRows = False
        Me.dgvWorkers.AllowUserToDeleteRows = False
        Me.dgvWorkers.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvWorkers.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Worker, Me.WorkerCode})
        Me.dgvWorkers.Location = New System.Drawing.Point(6, 41)
        Me.dgvWorkers.MultiSelect = False
        Me.dgvWorkers.Name = "dgvWorkers"
        Me.dgvWorkers.ReadOnly = True
        Me.dgvWorkers.RowHeadersWidth = 21
        Me.dgvWorkers.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvWorkers.Size = New System.Drawing.Size(326, 127)
        Me.dgvWorkers.TabIndex = 1
        '
        'txtSearchWorker
        '
        Me.txtSearchWorker.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtSearchWorker.Location = New System.Drawing.Point(76, 13)
        Me.txtSearchWorker.Name = "txtSearchWorker"
        Me.txtSearchWorker.Size = New System.Drawing.Size(226, 20)
        Me.txtSearchWorker.TabIndex = 3
        '
        'txtSearchTool
        '
        Me.txtSearchTool.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtSearchTool.Location = New System.Drawing.Point(82, 197)
        Me.txtSearchTool.Name = "txtSearchTool"
        Me.txtSearchTool.Size = New System.Drawing.Size(226, 20)
        Me.txtSearchTool.TabIndex = 7
        '
        'dgvTools
        '
        Me.dgvTools.AllowUserToAddRows = False
        Me.dgvTools.AllowUserToDeleteRows = False
        Me.dgvTools.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvTools.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ToolName, Me.ToolCode})
        Me.dgvTools.Location = New System.Drawing.Point(12, 225)
        Me.dgvTools.MultiSelect = False
        Me.dgvTools.Name = "dgvTools"
        Me.dgvTools.ReadOnly = True
        Me.dgvTools.RowHeadersWidth = 20
        Me.dgvTools.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvTools.Size = New System.Drawing.Size(326, 127)
        Me.dgvTools.TabIndex = 6
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 200)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(38, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Įrankis"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(354, 204)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(47, 13)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "Sandėlis"
        '
        'cmbWarehouse
        '
        Me.cmbWarehouse.DisplayMember = "pavad"
        Me.cmbWarehouse.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbWarehouse.FormattingEnabled = True
        Me.cmbWarehouse.Location = New System.Drawing.Point(425, 201)
        Me.cmbWarehouse.Name = "cmbWarehouse"
        Me.cmbWarehouse.Size = New System.Drawing.Size(256, 21)
        Me.cmbWarehouse.TabIndex = 10
        Me.cmbWarehouse.ValueMember = "paid"
        '
        'btnAssign
        '
        Me.btnAssign.AutoSize = True
        Me.btnAssign.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAssign.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnAssign.Image = My.Resources.Resources.Assign_16x1
        Me.btnAssign.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAssign.Location = New System.Drawing.Point(363, 368)
        Me.btnAssign.Name = "btnAssign"
        Me.btnAssign.Size = New System.Drawing.Size(91, 26)
        Me.btnAssign.TabIndex = 11
        Me.btnAssign.Text = "Priskirti"
        Me.btnAssign.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnAssign.UseVisualStyleBackColor = True
        '
        'btnSearchTool
        '
        Me.btnSearchTool.Image = My.Resources.Resources.Search_16x1
        Me.btnSearchTool.Location = New System.Drawing.Point(314, 198)
        Me.btnSearchTool.Name = "btnSearchTool"
        Me.btnSearchTool.Size = New System.Drawing.Size(24, 19)
        Me.btnSearchTool.TabIndex = 8
        Me.btnSearchTool.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnSearchTool.UseVisualStyleBackColor = True
        '
        'btnSearchWorker
        '
        Me.btnSearchWorker.Image = My.Resources.Resources.Search_16x1
        Me.btnSearchWorker.Location = New System.Drawing.Point(308, 14)
        Me.btnSearchWorker.Name = "btnSearchWorker"
        Me.btnSearchWorker.Size = New System.Drawing.Size(24, 19)
        Me.btnSearchWorker.TabIndex = 4
        Me.btnSearchWorker.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnSearchWorker.UseVisualStyleBackColor = True
        '
        'gbWorker
        '
        Me.gbWorker.Controls.Add(Me.dgvPickedUpTools)
        Me.gbWorker.Controls.Add(Me.Label4)
        Me.gbWorker.Controls.Add(Me.Label1)
        Me.gbWorker.Controls.Add(Me.dgvWorkers)
        Me.gbWorker.Controls.Add(Me.txtSearchWorker)
        Me.gbWorker.Controls.Add(Me.btnSearchWorker)
        Me.gbWorker.Location = New System.Drawing.Point(6, 7)
        Me.gbWorker.Name = "gbWorker"
        Me.gbWorker.Size = New System.Drawing.Size(797, 181)
        Me.gbWorker.TabIndex = 12
        Me.gbWorker.TabStop = False
        Me.gbWorker.Text = "Darbuotojas"
        '
        'dgvPickedUpTools
        '
        Me.dgvPickedUpTools.AllowUserToAddRows = False
        Me.dgvPickedUpTools.AllowUserToDeleteRows = False
        Me.dgvPickedUpTools.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvPickedUpTools.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.GetDate})
        Me.dgvPickedUpTools.Location = New System.Drawing.Point(351, 41)
        Me.dgvPickedUpTools.MultiSelect = False
        Me.dgvPickedUpTools.Name = "dgvPickedUpTools"
        Me.dgvPickedUpTools.ReadOnly = True
        Me.dgvPickedUpTools.RowHeadersWidth = 20
        Me.dgvPickedUpTools.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvPickedUpTools.Size = New System.Drawing.Size(440, 127)
        Me.dgvPickedUpTools.TabIndex = 7
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(348, 16)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(71, 13)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "Paimti įrankiai"
        '
        'gbSelection
        '
        Me.gbSelection.Controls.Add(Me.txtWarehouse)
        Me.gbSelection.Controls.Add(Me.txtTool)
        Me.gbSelection.Controls.Add(Me.txtWorker)
        Me.gbSelection.Controls.Add(Me.Label7)
        Me.gbSelection.Controls.Add(Me.Label6)
        Me.gbSelection.Controls.Add(Me.Label5)
        Me.gbSelection.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbSelection.ForeColor = System.Drawing.Color.Green
        Me.gbSelection.Location = New System.Drawing.Point(354, 229)
        Me.gbSelection.Name = "gbSelection"
        Me.gbSelection.Size = New System.Drawing.Size(376, 123)
        Me.gbSelection.TabIndex = 13
        Me.gbSelection.TabStop = False
        Me.gbSelection.Text = "Pasirinkta priskyrimui"
        '
        'txtWarehouse
        '
        Me.txtWarehouse.Location = New System.Drawing.Point(97, 85)
        Me.txtWarehouse.Name = "txtWarehouse"
        Me.txtWarehouse.ReadOnly = True
        Me.txtWarehouse.Size = New System.Drawing.Size(248, 21)
        Me.txtWarehouse.TabIndex = 13
        '
        'txtTool
        '
        Me.txtTool.Location = New System.Drawing.Point(97, 58)
        Me.txtTool.Name = "txtTool"
        Me.txtTool.ReadOnly = True
        Me.txtTool.Size = New System.Drawing.Size(248, 21)
        Me.txtTool.TabIndex = 12
        '
        'txtWorker
        '
        Me.txtWorker.Location = New System.Drawing.Point(97, 35)
        Me.txtWorker.Name = "txtWorker"
        Me.txtWorker.ReadOnly = True
        Me.txtWorker.Size = New System.Drawing.Size(248, 21)
        Me.txtWorker.TabIndex = 11
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(6, 88)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(63, 15)
        Me.Label7.TabIndex = 10
        Me.Label7.Text = "Sandėlis"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(6, 62)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(50, 15)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "Įrankis"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 38)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(85, 15)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "Darbuotojas"
        '
        'Worker
        '
        Me.Worker.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Worker.DataPropertyName = "darbuotojas"
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Worker.DefaultCellStyle = DataGridViewCellStyle1
        Me.Worker.Frozen = True
        Me.Worker.HeaderText = "Darbuotojas"
        Me.Worker.Name = "Worker"
        Me.Worker.ReadOnly = True
        Me.Worker.Width = 89
        '
        'WorkerCode
        '
        Me.WorkerCode.DataPropertyName = "dask"
        Me.WorkerCode.HeaderText = "Darbuotojo kodas"
        Me.WorkerCode.Name = "WorkerCode"
        Me.WorkerCode.ReadOnly = True
        '
        'ToolName
        '
        Me.ToolName.DataPropertyName = "irankis"
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ToolName.DefaultCellStyle = DataGridViewCellStyle2
        Me.ToolName.Frozen = True
        Me.ToolName.HeaderText = "Įrankis"
        Me.ToolName.Name = "ToolName"
        Me.ToolName.ReadOnly = True
        Me.ToolName.Width = 196
        '
        'ToolCode
        '
        Me.ToolCode.DataPropertyName = "kodas"
        Me.ToolCode.HeaderText = "Kodas"
        Me.ToolCode.Name = "ToolCode"
        Me.ToolCode.ReadOnly = True
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "irankis"
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridViewTextBoxColumn1.Frozen = True
        Me.DataGridViewTextBoxColumn1.HeaderText = "Įrankis"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Width = 144
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "kodas"
        Me.DataGridViewTextBoxColumn2.HeaderText = "Kodas"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        '
        'GetDate
        '
        Me.GetDate.DataPropertyName = "paimtas"
        Me.GetDate.HeaderText = "Paimtas"
        Me.GetDate.Name = "GetDate"
        Me.GetDate.ReadOnly = True
        Me.GetDate.ToolTipText = "Paskutinio paėmimo laikas"
        '
        'frmRegisterTool
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(814, 402)
        Me.Controls.Add(Me.gbSelection)
        Me.Controls.Add(Me.gbWorker)
        Me.Controls.Add(Me.btnAssign)
        Me.Controls.Add(Me.cmbWarehouse)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.btnSearchTool)
        Me.Controls.Add(Me.txtSearchTool)
        Me.Controls.Add(Me.dgvTools)
        Me.Controls.Add(Me.Label2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRegisterTool"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Įrankio priskyrimas darbuotojui"
        CType(Me.dgvWorkers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvTools, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbWorker.ResumeLayout(False)
        Me.gbWorker.PerformLayout()
        CType(Me.dgvPickedUpTools, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbSelection.ResumeLayout(False)
        Me.gbSelection.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents dgvWorkers As DataGridView
    Friend WithEvents btnSearchWorker As Button
    Friend WithEvents txtSearchWorker As TextBox
    Friend WithEvents btnSearchTool As Button
    Friend WithEvents txtSearchTool As TextBox
    Friend WithEvents dgvTools As DataGridView
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents cmbWarehouse As ComboBox
    Friend WithEvents btnAssign As Button
    Friend WithEvents gbWorker As GroupBox
    Friend WithEvents dgvPickedUpTools As DataGridView
    Friend WithEvents Label4 As Label
    Friend WithEvents gbSelection As GroupBox
    Friend WithEvents txtWarehouse As TextBox
    Friend WithEvents txtTool As TextBox
    Friend WithEvents txtWorker As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Worker As DataGridViewTextBoxColumn
    Friend WithEvents WorkerCode As DataGridViewTextBoxColumn
    Friend WithEvents ToolName As DataGridViewTextBoxColumn
    Friend WithEvents ToolCode As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As DataGridViewTextBoxColumn
    Friend WithEvents GetDate As DataGridViewTextBoxColumn
End Class
