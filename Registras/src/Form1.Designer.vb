<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.dt1 = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dgv = New System.Windows.Forms.DataGridView()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.RegistravimasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SandėlioPriskyrimasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbdarb = New System.Windows.Forms.ComboBox()
        Me.cmbirank = New System.Windows.Forms.ComboBox()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tslblFilterSTatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tssClearAll = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tspbGeneration = New System.Windows.Forms.ToolStripProgressBar()
        Me.chkBusena = New System.Windows.Forms.CheckBox()
        Me.chkSandelis = New System.Windows.Forms.CheckBox()
        Me.dt2 = New System.Windows.Forms.DateTimePicker()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btnToExcel = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtKod = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmbSand = New System.Windows.Forms.ComboBox()
        Me.cmbGrupe = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.gbCriteria = New System.Windows.Forms.GroupBox()
        Me.chkShowDeleted = New System.Windows.Forms.CheckBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtSearchCriteria = New System.Windows.Forms.TextBox()
        Me.chkPeriod = New System.Windows.Forms.CheckBox()
        Me.ttInfo = New System.Windows.Forms.ToolTip(Me.components)
        Me.ttTools = New System.Windows.Forms.ToolStrip()
        Me.tsbRefresh = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbStock = New System.Windows.Forms.ToolStripButton()
        Me.tsbTransfer = New System.Windows.Forms.ToolStripButton()
        Me.tsbPlantAssign = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsbToExcel = New System.Windows.Forms.ToolStripButton()
        Me.gkodas = New DataGridViewAutoFilter.DataGridViewAutoFilterTextBoxColumn()
        Me.obj = New DataGridViewAutoFilter.DataGridViewAutoFilterTextBoxColumn()
        Me.veiksm = New DataGridViewAutoFilter.DataGridViewAutoFilterTextBoxColumn()
        Me.darb = New DataGridViewAutoFilter.DataGridViewAutoFilterTextBoxColumn()
        Me.data = New DataGridViewAutoFilter.DataGridViewAutoFilterTextBoxColumn()
        Me.laikas = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Paimtas = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.sand = New DataGridViewAutoFilter.DataGridViewAutoFilterTextBoxColumn()
        Me.darid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.darb_info = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.prid_info = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.prid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.gbCriteria.SuspendLayout()
        Me.ttTools.SuspendLayout()
        Me.SuspendLayout()
        '
        'dt1
        '
        Me.dt1.Location = New System.Drawing.Point(86, 21)
        Me.dt1.Name = "dt1"
        Me.dt1.Size = New System.Drawing.Size(144, 20)
        Me.dt1.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(186, Byte))
        Me.Label1.Location = New System.Drawing.Point(17, 27)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(63, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Datą nuo:"
        '
        'dgv
        '
        Me.dgv.AllowUserToAddRows = False
        Me.dgv.AllowUserToDeleteRows = False
        Me.dgv.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgv.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.gkodas, Me.obj, Me.veiksm, Me.darb, Me.data, Me.laikas, Me.Paimtas, Me.sand, Me.darid, Me.darb_info, Me.prid_info, Me.prid})
        Me.dgv.Location = New System.Drawing.Point(7, 113)
        Me.dgv.Name = "dgv"
        Me.dgv.ReadOnly = True
        Me.dgv.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgv.Size = New System.Drawing.Size(1198, 369)
        Me.dgv.TabIndex = 2
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.Location = New System.Drawing.Point(1104, 56)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(101, 23)
        Me.Button1.TabIndex = 3
        Me.Button1.Text = "Atnaujinti"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RegistravimasToolStripMenuItem, Me.SandėlioPriskyrimasToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1212, 24)
        Me.MenuStrip1.TabIndex = 4
        Me.MenuStrip1.Text = "MenuStrip1"
        Me.MenuStrip1.Visible = False
        '
        'RegistravimasToolStripMenuItem
        '
        Me.RegistravimasToolStripMenuItem.Name = "RegistravimasToolStripMenuItem"
        Me.RegistravimasToolStripMenuItem.Size = New System.Drawing.Size(142, 20)
        Me.RegistravimasToolStripMenuItem.Text = "Perdavimas/grąžinimas"
        '
        'SandėlioPriskyrimasToolStripMenuItem
        '
        Me.SandėlioPriskyrimasToolStripMenuItem.Name = "SandėlioPriskyrimasToolStripMenuItem"
        Me.SandėlioPriskyrimasToolStripMenuItem.Size = New System.Drawing.Size(127, 20)
        Me.SandėlioPriskyrimasToolStripMenuItem.Text = "Sandėlio priskyrimas"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(186, Byte))
        Me.Label2.Location = New System.Drawing.Point(315, 35)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(134, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Pasirinkite darbuotoją:"
        Me.Label2.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(186, Byte))
        Me.Label3.Location = New System.Drawing.Point(461, 72)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(105, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Pasirinkite įrankį:"
        Me.Label3.Visible = False
        '
        'cmbdarb
        '
        Me.cmbdarb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbdarb.FormattingEnabled = True
        Me.cmbdarb.Location = New System.Drawing.Point(318, 49)
        Me.cmbdarb.Name = "cmbdarb"
        Me.cmbdarb.Size = New System.Drawing.Size(130, 21)
        Me.cmbdarb.TabIndex = 7
        Me.cmbdarb.Visible = False
        '
        'cmbirank
        '
        Me.cmbirank.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbirank.FormattingEnabled = True
        Me.cmbirank.Location = New System.Drawing.Point(464, 86)
        Me.cmbirank.Name = "cmbirank"
        Me.cmbirank.Size = New System.Drawing.Size(128, 21)
        Me.cmbirank.TabIndex = 8
        Me.cmbirank.Visible = False
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel2, Me.tslblFilterSTatus, Me.tssClearAll, Me.tspbGeneration})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 488)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1212, 22)
        Me.StatusStrip1.TabIndex = 9
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(133, 17)
        Me.ToolStripStatusLabel1.Text = "Prisijungęs darbuotojas:"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(16, 17)
        Me.ToolStripStatusLabel2.Text = "..."
        '
        'tslblFilterSTatus
        '
        Me.tslblFilterSTatus.Name = "tslblFilterSTatus"
        Me.tslblFilterSTatus.Size = New System.Drawing.Size(0, 17)
        Me.tslblFilterSTatus.ToolTipText = "Kiek įrašų rodoma iš bendro kiekio"
        '
        'tssClearAll
        '
        Me.tssClearAll.IsLink = True
        Me.tssClearAll.Name = "tssClearAll"
        Me.tssClearAll.Size = New System.Drawing.Size(64, 17)
        Me.tssClearAll.Text = "Valyti &Filtrą"
        '
        'tspbGeneration
        '
        Me.tspbGeneration.Name = "tspbGeneration"
        Me.tspbGeneration.Size = New System.Drawing.Size(100, 16)
        Me.tspbGeneration.Visible = False
        '
        'chkBusena
        '
        Me.chkBusena.AutoSize = True
        Me.chkBusena.Location = New System.Drawing.Point(935, 52)
        Me.chkBusena.Name = "chkBusena"
        Me.chkBusena.Size = New System.Drawing.Size(69, 17)
        Me.chkBusena.TabIndex = 10
        Me.chkBusena.Text = "Perduota"
        Me.chkBusena.UseVisualStyleBackColor = True
        Me.chkBusena.Visible = False
        '
        'chkSandelis
        '
        Me.chkSandelis.AutoSize = True
        Me.chkSandelis.Location = New System.Drawing.Point(1010, 52)
        Me.chkSandelis.Name = "chkSandelis"
        Me.chkSandelis.Size = New System.Drawing.Size(56, 17)
        Me.chkSandelis.TabIndex = 11
        Me.chkSandelis.Text = "Likutis"
        Me.chkSandelis.UseVisualStyleBackColor = True
        Me.chkSandelis.Visible = False
        '
        'dt2
        '
        Me.dt2.Enabled = False
        Me.dt2.Location = New System.Drawing.Point(86, 47)
        Me.dt2.Name = "dt2"
        Me.dt2.Size = New System.Drawing.Size(144, 20)
        Me.dt2.TabIndex = 12
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(186, Byte))
        Me.Label4.Location = New System.Drawing.Point(55, 53)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(25, 13)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "Iki:"
        '
        'btnToExcel
        '
        Me.btnToExcel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnToExcel.Location = New System.Drawing.Point(1096, 30)
        Me.btnToExcel.Name = "btnToExcel"
        Me.btnToExcel.Size = New System.Drawing.Size(108, 23)
        Me.btnToExcel.TabIndex = 14
        Me.btnToExcel.Text = "Eksportuoti į Excel"
        Me.btnToExcel.UseVisualStyleBackColor = True
        Me.btnToExcel.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(186, Byte))
        Me.Label5.Location = New System.Drawing.Point(602, 34)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(130, 13)
        Me.Label5.TabIndex = 15
        Me.Label5.Text = "Įveskite įrankio kodą:"
        Me.Label5.Visible = False
        '
        'txtKod
        '
        Me.txtKod.Location = New System.Drawing.Point(605, 49)
        Me.txtKod.Name = "txtKod"
        Me.txtKod.Size = New System.Drawing.Size(109, 20)
        Me.txtKod.TabIndex = 16
        Me.txtKod.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(186, Byte))
        Me.Label6.Location = New System.Drawing.Point(741, 35)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(114, 13)
        Me.Label6.TabIndex = 17
        Me.Label6.Text = "Pasirinkite sandėlį:"
        Me.Label6.Visible = False
        '
        'cmbSand
        '
        Me.cmbSand.FormattingEnabled = True
        Me.cmbSand.Location = New System.Drawing.Point(744, 49)
        Me.cmbSand.Name = "cmbSand"
        Me.cmbSand.Size = New System.Drawing.Size(127, 21)
        Me.cmbSand.TabIndex = 18
        Me.cmbSand.Visible = False
        '
        'cmbGrupe
        '
        Me.cmbGrupe.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGrupe.FormattingEnabled = True
        Me.cmbGrupe.Location = New System.Drawing.Point(464, 48)
        Me.cmbGrupe.Name = "cmbGrupe"
        Me.cmbGrupe.Size = New System.Drawing.Size(128, 21)
        Me.cmbGrupe.TabIndex = 20
        Me.cmbGrupe.Visible = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(186, Byte))
        Me.Label7.Location = New System.Drawing.Point(461, 34)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(106, 13)
        Me.Label7.TabIndex = 19
        Me.Label7.Text = "Pasirinkita grupė:"
        Me.Label7.Visible = False
        '
        'gbCriteria
        '
        Me.gbCriteria.Controls.Add(Me.chkShowDeleted)
        Me.gbCriteria.Controls.Add(Me.Label8)
        Me.gbCriteria.Controls.Add(Me.txtSearchCriteria)
        Me.gbCriteria.Controls.Add(Me.chkPeriod)
        Me.gbCriteria.Controls.Add(Me.Label1)
        Me.gbCriteria.Controls.Add(Me.dt1)
        Me.gbCriteria.Controls.Add(Me.Label4)
        Me.gbCriteria.Controls.Add(Me.dt2)
        Me.gbCriteria.Location = New System.Drawing.Point(0, 4)
        Me.gbCriteria.Name = "gbCriteria"
        Me.gbCriteria.Size = New System.Drawing.Size(1194, 66)
        Me.gbCriteria.TabIndex = 21
        Me.gbCriteria.TabStop = False
        Me.gbCriteria.Text = "Atrankos kriterijai"
        '
        'chkShowDeleted
        '
        Me.chkShowDeleted.AutoSize = True
        Me.chkShowDeleted.Location = New System.Drawing.Point(249, 52)
        Me.chkShowDeleted.Name = "chkShowDeleted"
        Me.chkShowDeleted.Size = New System.Drawing.Size(158, 17)
        Me.chkShowDeleted.TabIndex = 18
        Me.chkShowDeleted.Text = "Rodyti pašalintus įrankius (*)"
        Me.chkShowDeleted.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(368, 29)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(92, 13)
        Me.Label8.TabIndex = 17
        Me.Label8.Text = "Ieškomas tekstas:"
        Me.Label8.Visible = False
        '
        'txtSearchCriteria
        '
        Me.txtSearchCriteria.Location = New System.Drawing.Point(463, 24)
        Me.txtSearchCriteria.Name = "txtSearchCriteria"
        Me.txtSearchCriteria.Size = New System.Drawing.Size(284, 20)
        Me.txtSearchCriteria.TabIndex = 16
        Me.ttInfo.SetToolTip(Me.txtSearchCriteria, "Įveskite paieškos tekstą ir spauskite mygtuką Atnaujinti")
        Me.txtSearchCriteria.Visible = False
        '
        'chkPeriod
        '
        Me.chkPeriod.AutoSize = True
        Me.chkPeriod.Location = New System.Drawing.Point(249, 24)
        Me.chkPeriod.Name = "chkPeriod"
        Me.chkPeriod.Size = New System.Drawing.Size(67, 17)
        Me.chkPeriod.TabIndex = 14
        Me.chkPeriod.Text = "Periodas"
        Me.ttInfo.SetToolTip(Me.chkPeriod, "Pažymėkite, jei norite pasirinkti ilgesnį nei viena diena periodą")
        Me.chkPeriod.UseVisualStyleBackColor = True
        '
        'ttInfo
        '
        Me.ttInfo.IsBalloon = True
        Me.ttInfo.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ttInfo.ToolTipTitle = "Pastaba"
        '
        'ttTools
        '
        Me.ttTools.Dock = System.Windows.Forms.DockStyle.None
        Me.ttTools.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ttTools.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbRefresh, Me.ToolStripSeparator1, Me.tsbStock, Me.tsbTransfer, Me.tsbPlantAssign, Me.ToolStripSeparator2, Me.tsbToExcel})
        Me.ttTools.Location = New System.Drawing.Point(9, 82)
        Me.ttTools.Name = "ttTools"
        Me.ttTools.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ttTools.Size = New System.Drawing.Size(532, 25)
        Me.ttTools.TabIndex = 22
        Me.ttTools.Text = "Atnaujinti"
        '
        'tsbRefresh
        '
        Me.tsbRefresh.Image = My.Resources.Resources.Refresh_16x
        Me.tsbRefresh.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbRefresh.Name = "tsbRefresh"
        Me.tsbRefresh.Size = New System.Drawing.Size(77, 22)
        Me.tsbRefresh.Text = "Judėjimai"
        Me.tsbRefresh.ToolTipText = "Įrankių judėjimai"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'tsbStock
        '
        Me.tsbStock.Image = My.Resources.Resources.StockChart_16x
        Me.tsbStock.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbStock.Name = "tsbStock"
        Me.tsbStock.Size = New System.Drawing.Size(61, 22)
        Me.tsbStock.Text = "Likutis"
        Me.tsbStock.ToolTipText = "Likutis tam tikrai dienai"
        '
        'tsbTransfer
        '
        Me.tsbTransfer.Image = My.Resources.Resources.TransferJob_16x
        Me.tsbTransfer.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbTransfer.Name = "tsbTransfer"
        Me.tsbTransfer.Size = New System.Drawing.Size(150, 22)
        Me.tsbTransfer.Text = "Perdavimas/grąžinimas"
        '
        'tsbPlantAssign
        '
        Me.tsbPlantAssign.Image = My.Resources.Resources.Assign_16x
        Me.tsbPlantAssign.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbPlantAssign.Name = "tsbPlantAssign"
        Me.tsbPlantAssign.Size = New System.Drawing.Size(106, 22)
        Me.tsbPlantAssign.Text = "Priskirti sandėlį"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'tsbToExcel
        '
        Me.tsbToExcel.Image = My.Resources.Resources.ExcelWorksheetView_16x
        Me.tsbToExcel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbToExcel.Name = "tsbToExcel"
        Me.tsbToExcel.Size = New System.Drawing.Size(123, 22)
        Me.tsbToExcel.Text = "Eksportuoti į Excel"
        Me.tsbToExcel.ToolTipText = "Eksportuoti rodomus duomenis į Excel"
        '
        'gkodas
        '
        Me.gkodas.DataPropertyName = "g_kodas"
        Me.gkodas.HeaderText = "Įrankio kodas"
        Me.gkodas.Name = "gkodas"
        Me.gkodas.ReadOnly = True
        Me.gkodas.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'obj
        '
        Me.obj.DataPropertyName = "pr_pavad"
        Me.obj.HeaderText = "Įrankis"
        Me.obj.Name = "obj"
        Me.obj.ReadOnly = True
        Me.obj.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'veiksm
        '
        Me.veiksm.DataPropertyName = "bukle"
        Me.veiksm.HeaderText = "Veiksmas"
        Me.veiksm.Name = "veiksm"
        Me.veiksm.ReadOnly = True
        Me.veiksm.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'darb
        '
        Me.darb.DataPropertyName = "vardas"
        Me.darb.HeaderText = "Darbuotojas"
        Me.darb.Name = "darb"
        Me.darb.ReadOnly = True
        Me.darb.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'data
        '
        Me.data.DataPropertyName = "data"
        Me.data.HeaderText = "Data"
        Me.data.Name = "data"
        Me.data.ReadOnly = True
        Me.data.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'laikas
        '
        Me.laikas.DataPropertyName = "laikas"
        Me.laikas.HeaderText = "Laikas"
        Me.laikas.Name = "laikas"
        Me.laikas.ReadOnly = True
        '
        'Paimtas
        '
        Me.Paimtas.DataPropertyName = "fulldate"
        Me.Paimtas.HeaderText = "Paimtas"
        Me.Paimtas.Name = "Paimtas"
        Me.Paimtas.ReadOnly = True
        Me.Paimtas.ToolTipText = "Įrankio paėmimo laikas"
        '
        'sand
        '
        Me.sand.DataPropertyName = "sandelis"
        Me.sand.HeaderText = "Sandėlis"
        Me.sand.Name = "sand"
        Me.sand.ReadOnly = True
        Me.sand.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'darid
        '
        Me.darid.DataPropertyName = "darid"
        Me.darid.HeaderText = "darid"
        Me.darid.Name = "darid"
        Me.darid.ReadOnly = True
        Me.darid.Visible = False
        '
        'darb_info
        '
        Me.darb_info.DataPropertyName = "darb_info"
        Me.darb_info.HeaderText = "darb_info"
        Me.darb_info.Name = "darb_info"
        Me.darb_info.ReadOnly = True
        Me.darb_info.Visible = False
        '
        'prid_info
        '
        Me.prid_info.DataPropertyName = "prid_info"
        Me.prid_info.HeaderText = "prid_info"
        Me.prid_info.Name = "prid_info"
        Me.prid_info.ReadOnly = True
        Me.prid_info.Visible = False
        '
        'prid
        '
        Me.prid.DataPropertyName = "prid"
        Me.prid.HeaderText = "prid"
        Me.prid.Name = "prid"
        Me.prid.ReadOnly = True
        Me.prid.Visible = False
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1212, 510)
        Me.Controls.Add(Me.ttTools)
        Me.Controls.Add(Me.gbCriteria)
        Me.Controls.Add(Me.cmbGrupe)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.cmbSand)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtKod)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.btnToExcel)
        Me.Controls.Add(Me.chkSandelis)
        Me.Controls.Add(Me.chkBusena)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.cmbirank)
        Me.Controls.Add(Me.cmbdarb)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.dgv)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Form1"
        Me.Text = "Įrankių registras"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.gbCriteria.ResumeLayout(False)
        Me.gbCriteria.PerformLayout()
        Me.ttTools.ResumeLayout(False)
        Me.ttTools.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dt1 As DateTimePicker
    Friend WithEvents Label1 As Label

    Friend WithEvents dgv As DataGridView
    Friend WithEvents Button1 As Button
    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents RegistravimasToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents cmbdarb As ComboBox
    Friend WithEvents cmbirank As ComboBox
    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As ToolStripStatusLabel
    Friend WithEvents chkBusena As CheckBox
    Friend WithEvents chkSandelis As CheckBox
    Friend WithEvents SandėlioPriskyrimasToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents dt2 As DateTimePicker
    Friend WithEvents Label4 As Label
    Friend WithEvents btnToExcel As Button
    Friend WithEvents Label5 As Label
    Friend WithEvents txtKod As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents cmbSand As ComboBox
    Friend WithEvents cmbGrupe As ComboBox
    Friend WithEvents Label7 As Label
    Friend WithEvents gbCriteria As GroupBox
    Friend WithEvents chkPeriod As CheckBox
    Friend WithEvents ttInfo As ToolTip
    Friend WithEvents Label8 As Label
    Friend WithEvents txtSearchCriteria As TextBox
    Friend WithEvents ttTools As ToolStrip
    Friend WithEvents tsbRefresh As ToolStripButton
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents tsbTransfer As ToolStripButton
    Friend WithEvents tsbPlantAssign As ToolStripButton
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents tsbToExcel As ToolStripButton
    Friend WithEvents tslblFilterSTatus As ToolStripStatusLabel
    Friend WithEvents tssClearAll As ToolStripStatusLabel
    Friend WithEvents tsbStock As ToolStripButton
    Friend WithEvents tspbGeneration As ToolStripProgressBar
    Friend WithEvents chkShowDeleted As CheckBox
    Friend WithEvents gkodas As DataGridViewAutoFilter.DataGridViewAutoFilterTextBoxColumn
    Friend WithEvents obj As DataGridViewAutoFilter.DataGridViewAutoFilterTextBoxColumn
    Friend WithEvents veiksm As DataGridViewAutoFilter.DataGridViewAutoFilterTextBoxColumn
    Friend WithEvents darb As DataGridViewAutoFilter.DataGridViewAutoFilterTextBoxColumn
    Friend WithEvents data As DataGridViewAutoFilter.DataGridViewAutoFilterTextBoxColumn
    Friend WithEvents laikas As DataGridViewTextBoxColumn
    Friend WithEvents Paimtas As DataGridViewTextBoxColumn
    Friend WithEvents sand As DataGridViewAutoFilter.DataGridViewAutoFilterTextBoxColumn
    Friend WithEvents darid As DataGridViewTextBoxColumn
    Friend WithEvents darb_info As DataGridViewTextBoxColumn
    Friend WithEvents prid_info As DataGridViewTextBoxColumn
    Friend WithEvents prid As DataGridViewTextBoxColumn
End Class
