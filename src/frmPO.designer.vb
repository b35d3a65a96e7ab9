<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPO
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

    'Required by Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container()
    Me.Label1 = New System.Windows.Forms.Label()
    Me.Panel1 = New System.Windows.Forms.Panel()
    Me.Panel4 = New System.Windows.Forms.Panel()
    Me.Panel6 = New System.Windows.Forms.Panel()
    Me.GroupBox3 = New System.Windows.Forms.GroupBox()
    Me.DGVGridChild = New System.Windows.Forms.DataGridView()
    Me.Panel5 = New System.Windows.Forms.Panel()
    Me.Panel9 = New System.Windows.Forms.Panel()
    Me.GroupBox2 = New System.Windows.Forms.GroupBox()
    Me.DGVGrid = New System.Windows.Forms.DataGridView()
    Me.Print = New System.Windows.Forms.DataGridViewCheckBoxColumn()
    Me.Panel8 = New System.Windows.Forms.Panel()
    Me.CheckBox1 = New System.Windows.Forms.CheckBox()
    Me.btnCancelPO = New System.Windows.Forms.Button()
    Me.btnFinishPO = New System.Windows.Forms.Button()
    Me.Panel7 = New System.Windows.Forms.Panel()
    Me.btnPrint = New System.Windows.Forms.Button()
    Me.Label10 = New System.Windows.Forms.Label()
    Me.txtTotalHarga = New System.Windows.Forms.TextBox()
    Me.Panel3 = New System.Windows.Forms.Panel()
    Me.Panel10 = New System.Windows.Forms.Panel()
    Me.lblRow = New System.Windows.Forms.Label()
    Me.txtSearch = New System.Windows.Forms.TextBox()
    Me.btnFilter = New System.Windows.Forms.Button()
    Me.btnExport = New System.Windows.Forms.Button()
    Me.Label16 = New System.Windows.Forms.Label()
    Me.Label15 = New System.Windows.Forms.Label()
    Me.dtTo = New System.Windows.Forms.DateTimePicker()
    Me.dtFrom = New System.Windows.Forms.DateTimePicker()
    Me.Splitter1 = New System.Windows.Forms.Splitter()
    Me.Panel2 = New System.Windows.Forms.Panel()
    Me.grpItem = New System.Windows.Forms.GroupBox()
    Me.txtNamaBarang = New System.Windows.Forms.TextBox()
    Me.txtTotalBarang = New System.Windows.Forms.TextBox()
    Me.Label5 = New System.Windows.Forms.Label()
    Me.txtHarga = New System.Windows.Forms.TextBox()
    Me.lblSatuan3 = New System.Windows.Forms.Label()
    Me.lblSatuan1 = New System.Windows.Forms.Label()
    Me.Label23 = New System.Windows.Forms.Label()
    Me.txtQty3 = New System.Windows.Forms.TextBox()
    Me.Label22 = New System.Windows.Forms.Label()
    Me.Label9 = New System.Windows.Forms.Label()
    Me.txtQty1 = New System.Windows.Forms.TextBox()
    Me.btnBarang = New System.Windows.Forms.Button()
    Me.Label3 = New System.Windows.Forms.Label()
    Me.Label7 = New System.Windows.Forms.Label()
    Me.grpbtnRecipe = New System.Windows.Forms.GroupBox()
    Me.btnDelete = New System.Windows.Forms.Button()
    Me.btnSave = New System.Windows.Forms.Button()
    Me.btnEdit = New System.Windows.Forms.Button()
    Me.btnNew = New System.Windows.Forms.Button()
    Me.txtKdBarang = New System.Windows.Forms.TextBox()
    Me.Label8 = New System.Windows.Forms.Label()
    Me.txtKetItem = New System.Windows.Forms.TextBox()
    Me.grpHeaderPO = New System.Windows.Forms.GroupBox()
    Me.txtOutletID = New System.Windows.Forms.TextBox()
    Me.txtOutletName = New System.Windows.Forms.TextBox()
    Me.btnOutlet = New System.Windows.Forms.Button()
    Me.lblStatusPO = New System.Windows.Forms.Label()
    Me.txtSupplierID = New System.Windows.Forms.TextBox()
    Me.txtSupplierName = New System.Windows.Forms.TextBox()
    Me.btnSupplier = New System.Windows.Forms.Button()
    Me.dtTglDelivery = New System.Windows.Forms.DateTimePicker()
    Me.Label21 = New System.Windows.Forms.Label()
    Me.cboValas = New System.Windows.Forms.ComboBox()
    Me.txtKurs = New System.Windows.Forms.TextBox()
    Me.Label20 = New System.Windows.Forms.Label()
    Me.txtHari = New System.Windows.Forms.TextBox()
    Me.txtSyaratBayar = New System.Windows.Forms.TextBox()
    Me.Label19 = New System.Windows.Forms.Label()
    Me.Label18 = New System.Windows.Forms.Label()
    Me.Label17 = New System.Windows.Forms.Label()
    Me.txtKetPO = New System.Windows.Forms.TextBox()
    Me.Label12 = New System.Windows.Forms.Label()
    Me.Label13 = New System.Windows.Forms.Label()
    Me.dtTglPO = New System.Windows.Forms.DateTimePicker()
    Me.Label11 = New System.Windows.Forms.Label()
    Me.grpbtnMenu = New System.Windows.Forms.GroupBox()
    Me.btnSavePO = New System.Windows.Forms.Button()
    Me.btnNewPO = New System.Windows.Forms.Button()
    Me.Label6 = New System.Windows.Forms.Label()
    Me.txtNoPO = New System.Windows.Forms.TextBox()
    Me.lblMode = New System.Windows.Forms.Label()
    Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
    Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
    Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
    Me.Panel1.SuspendLayout()
    Me.Panel4.SuspendLayout()
    Me.Panel6.SuspendLayout()
    Me.GroupBox3.SuspendLayout()
    CType(Me.DGVGridChild, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.Panel5.SuspendLayout()
    Me.Panel9.SuspendLayout()
    Me.GroupBox2.SuspendLayout()
    CType(Me.DGVGrid, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.Panel8.SuspendLayout()
    Me.Panel7.SuspendLayout()
    Me.Panel3.SuspendLayout()
    Me.Panel10.SuspendLayout()
    Me.Panel2.SuspendLayout()
    Me.grpItem.SuspendLayout()
    Me.grpbtnRecipe.SuspendLayout()
    Me.grpHeaderPO.SuspendLayout()
    Me.grpbtnMenu.SuspendLayout()
    Me.SuspendLayout()
    '
    'Label1
    '
    Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.Label1.Location = New System.Drawing.Point(11, 117)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(81, 20)
    Me.Label1.TabIndex = 24
    Me.Label1.Text = "Tanggal PO"
    Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'Panel1
    '
    Me.Panel1.BackColor = System.Drawing.Color.DarkOliveGreen
    Me.Panel1.Controls.Add(Me.Panel4)
    Me.Panel1.Controls.Add(Me.Panel3)
    Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
    Me.Panel1.Location = New System.Drawing.Point(366, 0)
    Me.Panel1.Name = "Panel1"
    Me.Panel1.Size = New System.Drawing.Size(865, 650)
    Me.Panel1.TabIndex = 32
    '
    'Panel4
    '
    Me.Panel4.Controls.Add(Me.Panel6)
    Me.Panel4.Controls.Add(Me.Panel5)
    Me.Panel4.Controls.Add(Me.Panel7)
    Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
    Me.Panel4.Location = New System.Drawing.Point(0, 43)
    Me.Panel4.Name = "Panel4"
    Me.Panel4.Size = New System.Drawing.Size(865, 607)
    Me.Panel4.TabIndex = 41
    '
    'Panel6
    '
    Me.Panel6.Controls.Add(Me.GroupBox3)
    Me.Panel6.Dock = System.Windows.Forms.DockStyle.Fill
    Me.Panel6.Location = New System.Drawing.Point(0, 407)
    Me.Panel6.Name = "Panel6"
    Me.Panel6.Size = New System.Drawing.Size(865, 160)
    Me.Panel6.TabIndex = 1
    '
    'GroupBox3
    '
    Me.GroupBox3.Controls.Add(Me.DGVGridChild)
    Me.GroupBox3.Dock = System.Windows.Forms.DockStyle.Fill
    Me.GroupBox3.Location = New System.Drawing.Point(0, 0)
    Me.GroupBox3.Name = "GroupBox3"
    Me.GroupBox3.Size = New System.Drawing.Size(865, 160)
    Me.GroupBox3.TabIndex = 0
    Me.GroupBox3.TabStop = False
    Me.GroupBox3.Text = "List Barang"
    '
    'DGVGridChild
    '
    Me.DGVGridChild.AllowUserToAddRows = False
    Me.DGVGridChild.AllowUserToDeleteRows = False
    Me.DGVGridChild.AllowUserToResizeRows = False
    Me.DGVGridChild.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.DisplayedCells
    Me.DGVGridChild.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.DGVGridChild.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
    Me.DGVGridChild.Dock = System.Windows.Forms.DockStyle.Fill
    Me.DGVGridChild.Location = New System.Drawing.Point(3, 16)
    Me.DGVGridChild.MultiSelect = False
    Me.DGVGridChild.Name = "DGVGridChild"
    Me.DGVGridChild.ReadOnly = True
    Me.DGVGridChild.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
    Me.DGVGridChild.Size = New System.Drawing.Size(859, 141)
    Me.DGVGridChild.TabIndex = 40
    '
    'Panel5
    '
    Me.Panel5.Controls.Add(Me.Panel9)
    Me.Panel5.Controls.Add(Me.Panel8)
    Me.Panel5.Dock = System.Windows.Forms.DockStyle.Top
    Me.Panel5.Location = New System.Drawing.Point(0, 0)
    Me.Panel5.Name = "Panel5"
    Me.Panel5.Size = New System.Drawing.Size(865, 407)
    Me.Panel5.TabIndex = 0
    '
    'Panel9
    '
    Me.Panel9.Controls.Add(Me.GroupBox2)
    Me.Panel9.Dock = System.Windows.Forms.DockStyle.Fill
    Me.Panel9.Location = New System.Drawing.Point(0, 0)
    Me.Panel9.Name = "Panel9"
    Me.Panel9.Size = New System.Drawing.Size(865, 374)
    Me.Panel9.TabIndex = 2
    '
    'GroupBox2
    '
    Me.GroupBox2.Controls.Add(Me.DGVGrid)
    Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
    Me.GroupBox2.Location = New System.Drawing.Point(0, 0)
    Me.GroupBox2.Name = "GroupBox2"
    Me.GroupBox2.Size = New System.Drawing.Size(865, 374)
    Me.GroupBox2.TabIndex = 0
    Me.GroupBox2.TabStop = False
    Me.GroupBox2.Text = "List Purchase Order"
    '
    'DGVGrid
    '
    Me.DGVGrid.AllowUserToAddRows = False
    Me.DGVGrid.AllowUserToDeleteRows = False
    Me.DGVGrid.AllowUserToResizeRows = False
    Me.DGVGrid.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.DGVGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
    Me.DGVGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Print})
    Me.DGVGrid.Dock = System.Windows.Forms.DockStyle.Fill
    Me.DGVGrid.Location = New System.Drawing.Point(3, 16)
    Me.DGVGrid.MultiSelect = False
    Me.DGVGrid.Name = "DGVGrid"
    Me.DGVGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
    Me.DGVGrid.Size = New System.Drawing.Size(859, 355)
    Me.DGVGrid.TabIndex = 39
    '
    'Print
    '
    Me.Print.HeaderText = "Print"
    Me.Print.Name = "Print"
    Me.Print.ReadOnly = True
    Me.Print.Width = 34
    '
    'Panel8
    '
    Me.Panel8.Controls.Add(Me.CheckBox1)
    Me.Panel8.Controls.Add(Me.btnCancelPO)
    Me.Panel8.Controls.Add(Me.btnFinishPO)
    Me.Panel8.Dock = System.Windows.Forms.DockStyle.Bottom
    Me.Panel8.Location = New System.Drawing.Point(0, 374)
    Me.Panel8.Name = "Panel8"
    Me.Panel8.Size = New System.Drawing.Size(865, 33)
    Me.Panel8.TabIndex = 1
    '
    'CheckBox1
    '
    Me.CheckBox1.AutoSize = True
    Me.CheckBox1.ForeColor = System.Drawing.Color.White
    Me.CheckBox1.Location = New System.Drawing.Point(16, 9)
    Me.CheckBox1.Name = "CheckBox1"
    Me.CheckBox1.Size = New System.Drawing.Size(61, 17)
    Me.CheckBox1.TabIndex = 77
    Me.CheckBox1.Text = "Print All"
    Me.CheckBox1.UseVisualStyleBackColor = True
    '
    'btnCancelPO
    '
    Me.btnCancelPO.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.btnCancelPO.Enabled = False
    Me.btnCancelPO.Image = My.Resources.Resources.editdelete
    Me.btnCancelPO.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.btnCancelPO.Location = New System.Drawing.Point(758, 3)
    Me.btnCancelPO.Name = "btnCancelPO"
    Me.btnCancelPO.Size = New System.Drawing.Size(87, 30)
    Me.btnCancelPO.TabIndex = 76
    Me.btnCancelPO.Text = "Cancel PO"
    Me.btnCancelPO.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.btnCancelPO.UseVisualStyleBackColor = True
    '
    'btnFinishPO
    '
    Me.btnFinishPO.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.btnFinishPO.Enabled = False
    Me.btnFinishPO.Image = My.Resources.Resources.check
    Me.btnFinishPO.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.btnFinishPO.Location = New System.Drawing.Point(665, 3)
    Me.btnFinishPO.Name = "btnFinishPO"
    Me.btnFinishPO.Size = New System.Drawing.Size(87, 30)
    Me.btnFinishPO.TabIndex = 75
    Me.btnFinishPO.Text = "Finish PO"
    Me.btnFinishPO.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.btnFinishPO.UseVisualStyleBackColor = True
    '
    'Panel7
    '
    Me.Panel7.Controls.Add(Me.btnPrint)
    Me.Panel7.Controls.Add(Me.Label10)
    Me.Panel7.Controls.Add(Me.txtTotalHarga)
    Me.Panel7.Dock = System.Windows.Forms.DockStyle.Bottom
    Me.Panel7.Location = New System.Drawing.Point(0, 567)
    Me.Panel7.Name = "Panel7"
    Me.Panel7.Size = New System.Drawing.Size(865, 40)
    Me.Panel7.TabIndex = 2
    '
    'btnPrint
    '
    Me.btnPrint.Image = My.Resources.Resources.print
    Me.btnPrint.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.btnPrint.Location = New System.Drawing.Point(6, 6)
    Me.btnPrint.Name = "btnPrint"
    Me.btnPrint.Size = New System.Drawing.Size(87, 30)
    Me.btnPrint.TabIndex = 74
    Me.btnPrint.Text = "Print PO"
    Me.btnPrint.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.btnPrint.UseVisualStyleBackColor = True
    '
    'Label10
    '
    Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.Label10.BackColor = System.Drawing.Color.LemonChiffon
    Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.Label10.Location = New System.Drawing.Point(654, 8)
    Me.Label10.Name = "Label10"
    Me.Label10.Size = New System.Drawing.Size(57, 25)
    Me.Label10.TabIndex = 73
    Me.Label10.Text = "Total"
    Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'txtTotalHarga
    '
    Me.txtTotalHarga.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.txtTotalHarga.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtTotalHarga.Location = New System.Drawing.Point(717, 8)
    Me.txtTotalHarga.MaxLength = 15
    Me.txtTotalHarga.Multiline = True
    Me.txtTotalHarga.Name = "txtTotalHarga"
    Me.txtTotalHarga.ReadOnly = True
    Me.txtTotalHarga.Size = New System.Drawing.Size(132, 25)
    Me.txtTotalHarga.TabIndex = 72
    Me.txtTotalHarga.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
    '
    'Panel3
    '
    Me.Panel3.Controls.Add(Me.Panel10)
    Me.Panel3.Controls.Add(Me.Label16)
    Me.Panel3.Controls.Add(Me.Label15)
    Me.Panel3.Controls.Add(Me.dtTo)
    Me.Panel3.Controls.Add(Me.dtFrom)
    Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
    Me.Panel3.Location = New System.Drawing.Point(0, 0)
    Me.Panel3.Name = "Panel3"
    Me.Panel3.Size = New System.Drawing.Size(865, 43)
    Me.Panel3.TabIndex = 40
    '
    'Panel10
    '
    Me.Panel10.BackColor = System.Drawing.SystemColors.Control
    Me.Panel10.Controls.Add(Me.lblRow)
    Me.Panel10.Controls.Add(Me.txtSearch)
    Me.Panel10.Controls.Add(Me.btnFilter)
    Me.Panel10.Controls.Add(Me.btnExport)
    Me.Panel10.Dock = System.Windows.Forms.DockStyle.Left
    Me.Panel10.Location = New System.Drawing.Point(0, 0)
    Me.Panel10.Name = "Panel10"
    Me.Panel10.Size = New System.Drawing.Size(339, 43)
    Me.Panel10.TabIndex = 122
    '
    'lblRow
    '
    Me.lblRow.BackColor = System.Drawing.SystemColors.Highlight
    Me.lblRow.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.lblRow.Dock = System.Windows.Forms.DockStyle.Fill
    Me.lblRow.ForeColor = System.Drawing.Color.WhiteSmoke
    Me.lblRow.Location = New System.Drawing.Point(85, 20)
    Me.lblRow.Name = "lblRow"
    Me.lblRow.Size = New System.Drawing.Size(170, 23)
    Me.lblRow.TabIndex = 62
    Me.lblRow.Text = "( 0 row(s) affected )"
    Me.lblRow.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'txtSearch
    '
    Me.txtSearch.Dock = System.Windows.Forms.DockStyle.Top
    Me.txtSearch.Location = New System.Drawing.Point(85, 0)
    Me.txtSearch.Name = "txtSearch"
    Me.txtSearch.Size = New System.Drawing.Size(170, 20)
    Me.txtSearch.TabIndex = 12
    Me.txtSearch.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
    Me.ToolTip1.SetToolTip(Me.txtSearch, "Cari Data...")
    '
    'btnFilter
    '
    Me.btnFilter.Dock = System.Windows.Forms.DockStyle.Right
    Me.btnFilter.Image = My.Resources.Resources.filter
    Me.btnFilter.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.btnFilter.Location = New System.Drawing.Point(255, 0)
    Me.btnFilter.Name = "btnFilter"
    Me.btnFilter.Size = New System.Drawing.Size(84, 43)
    Me.btnFilter.TabIndex = 62
    Me.btnFilter.Text = "Filter/Load"
    Me.btnFilter.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.btnFilter.UseVisualStyleBackColor = True
    '
    'btnExport
    '
    Me.btnExport.Dock = System.Windows.Forms.DockStyle.Left
    Me.btnExport.Image = My.Resources.Resources.redo
    Me.btnExport.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.btnExport.Location = New System.Drawing.Point(0, 0)
    Me.btnExport.Name = "btnExport"
    Me.btnExport.Size = New System.Drawing.Size(85, 43)
    Me.btnExport.TabIndex = 61
    Me.btnExport.Text = "Export to Excel"
    Me.btnExport.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.btnExport.UseVisualStyleBackColor = True
    '
    'Label16
    '
    Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label16.ForeColor = System.Drawing.Color.White
    Me.Label16.Location = New System.Drawing.Point(507, 12)
    Me.Label16.Name = "Label16"
    Me.Label16.Size = New System.Drawing.Size(31, 20)
    Me.Label16.TabIndex = 74
    Me.Label16.Text = "To : "
    Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'Label15
    '
    Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label15.ForeColor = System.Drawing.Color.White
    Me.Label15.Location = New System.Drawing.Point(362, 13)
    Me.Label15.Name = "Label15"
    Me.Label15.Size = New System.Drawing.Size(44, 20)
    Me.Label15.TabIndex = 73
    Me.Label15.Text = "From : "
    Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'dtTo
    '
    Me.dtTo.CustomFormat = "dd-MM-yyyy"
    Me.dtTo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
    Me.dtTo.Location = New System.Drawing.Point(536, 12)
    Me.dtTo.MaxDate = New Date(2100, 12, 31, 0, 0, 0, 0)
    Me.dtTo.MinDate = New Date(2020, 1, 1, 0, 0, 0, 0)
    Me.dtTo.Name = "dtTo"
    Me.dtTo.Size = New System.Drawing.Size(94, 20)
    Me.dtTo.TabIndex = 72
    '
    'dtFrom
    '
    Me.dtFrom.CustomFormat = "dd-MM-yyyy"
    Me.dtFrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
    Me.dtFrom.Location = New System.Drawing.Point(410, 13)
    Me.dtFrom.MaxDate = New Date(2100, 12, 31, 0, 0, 0, 0)
    Me.dtFrom.MinDate = New Date(2020, 1, 1, 0, 0, 0, 0)
    Me.dtFrom.Name = "dtFrom"
    Me.dtFrom.Size = New System.Drawing.Size(94, 20)
    Me.dtFrom.TabIndex = 71
    '
    'Splitter1
    '
    Me.Splitter1.BackColor = System.Drawing.Color.Maroon
    Me.Splitter1.Dock = System.Windows.Forms.DockStyle.Right
    Me.Splitter1.Location = New System.Drawing.Point(359, 0)
    Me.Splitter1.Name = "Splitter1"
    Me.Splitter1.Size = New System.Drawing.Size(3, 646)
    Me.Splitter1.TabIndex = 20
    Me.Splitter1.TabStop = False
    '
    'Panel2
    '
    Me.Panel2.BackColor = System.Drawing.Color.PaleTurquoise
    Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.Panel2.Controls.Add(Me.grpItem)
    Me.Panel2.Controls.Add(Me.grpHeaderPO)
    Me.Panel2.Controls.Add(Me.lblMode)
    Me.Panel2.Controls.Add(Me.Splitter1)
    Me.Panel2.Dock = System.Windows.Forms.DockStyle.Left
    Me.Panel2.Location = New System.Drawing.Point(0, 0)
    Me.Panel2.Name = "Panel2"
    Me.Panel2.Size = New System.Drawing.Size(366, 650)
    Me.Panel2.TabIndex = 33
    '
    'grpItem
    '
    Me.grpItem.Controls.Add(Me.txtNamaBarang)
    Me.grpItem.Controls.Add(Me.txtTotalBarang)
    Me.grpItem.Controls.Add(Me.Label5)
    Me.grpItem.Controls.Add(Me.txtHarga)
    Me.grpItem.Controls.Add(Me.lblSatuan3)
    Me.grpItem.Controls.Add(Me.lblSatuan1)
    Me.grpItem.Controls.Add(Me.Label23)
    Me.grpItem.Controls.Add(Me.txtQty3)
    Me.grpItem.Controls.Add(Me.Label22)
    Me.grpItem.Controls.Add(Me.Label9)
    Me.grpItem.Controls.Add(Me.txtQty1)
    Me.grpItem.Controls.Add(Me.btnBarang)
    Me.grpItem.Controls.Add(Me.Label3)
    Me.grpItem.Controls.Add(Me.Label7)
    Me.grpItem.Controls.Add(Me.grpbtnRecipe)
    Me.grpItem.Controls.Add(Me.txtKdBarang)
    Me.grpItem.Controls.Add(Me.Label8)
    Me.grpItem.Controls.Add(Me.txtKetItem)
    Me.grpItem.ForeColor = System.Drawing.Color.Black
    Me.grpItem.Location = New System.Drawing.Point(3, 323)
    Me.grpItem.Name = "grpItem"
    Me.grpItem.Size = New System.Drawing.Size(350, 268)
    Me.grpItem.TabIndex = 60
    Me.grpItem.TabStop = False
    Me.grpItem.Text = "List Barang"
    '
    'txtNamaBarang
    '
    Me.txtNamaBarang.Location = New System.Drawing.Point(98, 38)
    Me.txtNamaBarang.Name = "txtNamaBarang"
    Me.txtNamaBarang.ReadOnly = True
    Me.txtNamaBarang.Size = New System.Drawing.Size(216, 20)
    Me.txtNamaBarang.TabIndex = 94
    '
    'txtTotalBarang
    '
    Me.txtTotalBarang.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtTotalBarang.Location = New System.Drawing.Point(98, 127)
    Me.txtTotalBarang.Name = "txtTotalBarang"
    Me.txtTotalBarang.ReadOnly = True
    Me.txtTotalBarang.Size = New System.Drawing.Size(122, 21)
    Me.txtTotalBarang.TabIndex = 93
    Me.txtTotalBarang.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
    '
    'Label5
    '
    Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.Label5.Location = New System.Drawing.Point(11, 127)
    Me.Label5.Name = "Label5"
    Me.Label5.Size = New System.Drawing.Size(81, 20)
    Me.Label5.TabIndex = 92
    Me.Label5.Text = "Total"
    Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'txtHarga
    '
    Me.txtHarga.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtHarga.Location = New System.Drawing.Point(98, 104)
    Me.txtHarga.Name = "txtHarga"
    Me.txtHarga.ReadOnly = True
    Me.txtHarga.Size = New System.Drawing.Size(122, 21)
    Me.txtHarga.TabIndex = 91
    Me.txtHarga.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
    '
    'lblSatuan3
    '
    Me.lblSatuan3.AutoSize = True
    Me.lblSatuan3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblSatuan3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.lblSatuan3.Location = New System.Drawing.Point(182, 84)
    Me.lblSatuan3.Name = "lblSatuan3"
    Me.lblSatuan3.Size = New System.Drawing.Size(0, 15)
    Me.lblSatuan3.TabIndex = 90
    Me.lblSatuan3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'lblSatuan1
    '
    Me.lblSatuan1.AutoSize = True
    Me.lblSatuan1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblSatuan1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.lblSatuan1.Location = New System.Drawing.Point(182, 63)
    Me.lblSatuan1.Name = "lblSatuan1"
    Me.lblSatuan1.Size = New System.Drawing.Size(0, 15)
    Me.lblSatuan1.TabIndex = 89
    Me.lblSatuan1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'Label23
    '
    Me.Label23.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.Label23.Location = New System.Drawing.Point(11, 82)
    Me.Label23.Name = "Label23"
    Me.Label23.Size = New System.Drawing.Size(81, 20)
    Me.Label23.TabIndex = 87
    Me.Label23.Text = "Qty-3"
    Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'txtQty3
    '
    Me.txtQty3.Location = New System.Drawing.Point(98, 82)
    Me.txtQty3.Name = "txtQty3"
    Me.txtQty3.ReadOnly = True
    Me.txtQty3.Size = New System.Drawing.Size(78, 20)
    Me.txtQty3.TabIndex = 86
    Me.txtQty3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'Label22
    '
    Me.Label22.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.Label22.Location = New System.Drawing.Point(11, 60)
    Me.Label22.Name = "Label22"
    Me.Label22.Size = New System.Drawing.Size(81, 20)
    Me.Label22.TabIndex = 84
    Me.Label22.Text = "Qty-1"
    Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'Label9
    '
    Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.Label9.Location = New System.Drawing.Point(11, 104)
    Me.Label9.Name = "Label9"
    Me.Label9.Size = New System.Drawing.Size(81, 20)
    Me.Label9.TabIndex = 83
    Me.Label9.Text = "Harga"
    Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'txtQty1
    '
    Me.txtQty1.Location = New System.Drawing.Point(98, 60)
    Me.txtQty1.Name = "txtQty1"
    Me.txtQty1.Size = New System.Drawing.Size(78, 20)
    Me.txtQty1.TabIndex = 81
    Me.txtQty1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'btnBarang
    '
    Me.btnBarang.Image = My.Resources.Resources.magnifier
    Me.btnBarang.Location = New System.Drawing.Point(316, 37)
    Me.btnBarang.Name = "btnBarang"
    Me.btnBarang.Size = New System.Drawing.Size(28, 23)
    Me.btnBarang.TabIndex = 78
    Me.btnBarang.UseVisualStyleBackColor = True
    '
    'Label3
    '
    Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.Label3.Location = New System.Drawing.Point(11, 16)
    Me.Label3.Name = "Label3"
    Me.Label3.Size = New System.Drawing.Size(81, 20)
    Me.Label3.TabIndex = 50
    Me.Label3.Text = "Kode"
    Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'Label7
    '
    Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.Label7.Location = New System.Drawing.Point(11, 38)
    Me.Label7.Name = "Label7"
    Me.Label7.Size = New System.Drawing.Size(81, 20)
    Me.Label7.TabIndex = 48
    Me.Label7.Text = "Nama Barang"
    Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'grpbtnRecipe
    '
    Me.grpbtnRecipe.Controls.Add(Me.btnDelete)
    Me.grpbtnRecipe.Controls.Add(Me.btnSave)
    Me.grpbtnRecipe.Controls.Add(Me.btnEdit)
    Me.grpbtnRecipe.Controls.Add(Me.btnNew)
    Me.grpbtnRecipe.Location = New System.Drawing.Point(14, 189)
    Me.grpbtnRecipe.Name = "grpbtnRecipe"
    Me.grpbtnRecipe.Size = New System.Drawing.Size(329, 73)
    Me.grpbtnRecipe.TabIndex = 43
    Me.grpbtnRecipe.TabStop = False
    Me.grpbtnRecipe.Text = "Command"
    '
    'btnDelete
    '
    Me.btnDelete.Dock = System.Windows.Forms.DockStyle.Left
    Me.btnDelete.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold)
    Me.btnDelete.Image = My.Resources.Resources.editdelete
    Me.btnDelete.Location = New System.Drawing.Point(147, 16)
    Me.btnDelete.Name = "btnDelete"
    Me.btnDelete.Size = New System.Drawing.Size(72, 54)
    Me.btnDelete.TabIndex = 6
    Me.btnDelete.Text = "Delete Item"
    Me.btnDelete.TextAlign = System.Drawing.ContentAlignment.BottomCenter
    Me.btnDelete.UseVisualStyleBackColor = True
    '
    'btnSave
    '
    Me.btnSave.Dock = System.Windows.Forms.DockStyle.Right
    Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold)
    Me.btnSave.Image = My.Resources.Resources.edit_add
    Me.btnSave.Location = New System.Drawing.Point(254, 16)
    Me.btnSave.Name = "btnSave"
    Me.btnSave.Size = New System.Drawing.Size(72, 54)
    Me.btnSave.TabIndex = 4
    Me.btnSave.Text = "Add Item"
    Me.btnSave.TextAlign = System.Drawing.ContentAlignment.BottomCenter
    Me.btnSave.UseVisualStyleBackColor = True
    '
    'btnEdit
    '
    Me.btnEdit.Dock = System.Windows.Forms.DockStyle.Left
    Me.btnEdit.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold)
    Me.btnEdit.Image = My.Resources.Resources.edit24
    Me.btnEdit.Location = New System.Drawing.Point(75, 16)
    Me.btnEdit.Name = "btnEdit"
    Me.btnEdit.Size = New System.Drawing.Size(72, 54)
    Me.btnEdit.TabIndex = 3
    Me.btnEdit.Text = "Edit Item"
    Me.btnEdit.TextAlign = System.Drawing.ContentAlignment.BottomCenter
    Me.btnEdit.UseVisualStyleBackColor = True
    '
    'btnNew
    '
    Me.btnNew.Dock = System.Windows.Forms.DockStyle.Left
    Me.btnNew.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold)
    Me.btnNew.Image = My.Resources.Resources.editcopy
    Me.btnNew.Location = New System.Drawing.Point(3, 16)
    Me.btnNew.Name = "btnNew"
    Me.btnNew.Size = New System.Drawing.Size(72, 54)
    Me.btnNew.TabIndex = 6
    Me.btnNew.Text = "New Item"
    Me.btnNew.TextAlign = System.Drawing.ContentAlignment.BottomCenter
    Me.btnNew.UseVisualStyleBackColor = True
    '
    'txtKdBarang
    '
    Me.txtKdBarang.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtKdBarang.Location = New System.Drawing.Point(98, 15)
    Me.txtKdBarang.MaxLength = 7
    Me.txtKdBarang.Name = "txtKdBarang"
    Me.txtKdBarang.ReadOnly = True
    Me.txtKdBarang.Size = New System.Drawing.Size(71, 20)
    Me.txtKdBarang.TabIndex = 45
    Me.txtKdBarang.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
    '
    'Label8
    '
    Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.Label8.Location = New System.Drawing.Point(11, 150)
    Me.Label8.Name = "Label8"
    Me.Label8.Size = New System.Drawing.Size(81, 20)
    Me.Label8.TabIndex = 52
    Me.Label8.Text = "Keterangan"
    Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'txtKetItem
    '
    Me.txtKetItem.Location = New System.Drawing.Point(98, 150)
    Me.txtKetItem.MaxLength = 100
    Me.txtKetItem.Multiline = True
    Me.txtKetItem.Name = "txtKetItem"
    Me.txtKetItem.Size = New System.Drawing.Size(246, 34)
    Me.txtKetItem.TabIndex = 51
    '
    'grpHeaderPO
    '
    Me.grpHeaderPO.Controls.Add(Me.txtOutletID)
    Me.grpHeaderPO.Controls.Add(Me.txtOutletName)
    Me.grpHeaderPO.Controls.Add(Me.btnOutlet)
    Me.grpHeaderPO.Controls.Add(Me.lblStatusPO)
    Me.grpHeaderPO.Controls.Add(Me.txtSupplierID)
    Me.grpHeaderPO.Controls.Add(Me.txtSupplierName)
    Me.grpHeaderPO.Controls.Add(Me.btnSupplier)
    Me.grpHeaderPO.Controls.Add(Me.dtTglDelivery)
    Me.grpHeaderPO.Controls.Add(Me.Label21)
    Me.grpHeaderPO.Controls.Add(Me.cboValas)
    Me.grpHeaderPO.Controls.Add(Me.txtKurs)
    Me.grpHeaderPO.Controls.Add(Me.Label20)
    Me.grpHeaderPO.Controls.Add(Me.txtHari)
    Me.grpHeaderPO.Controls.Add(Me.txtSyaratBayar)
    Me.grpHeaderPO.Controls.Add(Me.Label19)
    Me.grpHeaderPO.Controls.Add(Me.Label18)
    Me.grpHeaderPO.Controls.Add(Me.Label17)
    Me.grpHeaderPO.Controls.Add(Me.txtKetPO)
    Me.grpHeaderPO.Controls.Add(Me.Label12)
    Me.grpHeaderPO.Controls.Add(Me.Label13)
    Me.grpHeaderPO.Controls.Add(Me.dtTglPO)
    Me.grpHeaderPO.Controls.Add(Me.Label11)
    Me.grpHeaderPO.Controls.Add(Me.grpbtnMenu)
    Me.grpHeaderPO.Controls.Add(Me.Label1)
    Me.grpHeaderPO.Controls.Add(Me.Label6)
    Me.grpHeaderPO.Controls.Add(Me.txtNoPO)
    Me.grpHeaderPO.ForeColor = System.Drawing.Color.Black
    Me.grpHeaderPO.Location = New System.Drawing.Point(3, 6)
    Me.grpHeaderPO.Name = "grpHeaderPO"
    Me.grpHeaderPO.Size = New System.Drawing.Size(350, 300)
    Me.grpHeaderPO.TabIndex = 59
    Me.grpHeaderPO.TabStop = False
    Me.grpHeaderPO.Text = "Header PO"
    '
    'txtOutletID
    '
    Me.txtOutletID.Location = New System.Drawing.Point(98, 207)
    Me.txtOutletID.Name = "txtOutletID"
    Me.txtOutletID.ReadOnly = True
    Me.txtOutletID.Size = New System.Drawing.Size(39, 20)
    Me.txtOutletID.TabIndex = 101
    '
    'txtOutletName
    '
    Me.txtOutletName.Location = New System.Drawing.Point(139, 207)
    Me.txtOutletName.Name = "txtOutletName"
    Me.txtOutletName.ReadOnly = True
    Me.txtOutletName.Size = New System.Drawing.Size(71, 20)
    Me.txtOutletName.TabIndex = 100
    '
    'btnOutlet
    '
    Me.btnOutlet.Image = My.Resources.Resources.magnifier
    Me.btnOutlet.Location = New System.Drawing.Point(212, 206)
    Me.btnOutlet.Name = "btnOutlet"
    Me.btnOutlet.Size = New System.Drawing.Size(28, 23)
    Me.btnOutlet.TabIndex = 99
    Me.btnOutlet.UseVisualStyleBackColor = True
    '
    'lblStatusPO
    '
    Me.lblStatusPO.AutoSize = True
    Me.lblStatusPO.BackColor = System.Drawing.Color.White
    Me.lblStatusPO.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.lblStatusPO.Font = New System.Drawing.Font("Times New Roman", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblStatusPO.Location = New System.Drawing.Point(212, 48)
    Me.lblStatusPO.Name = "lblStatusPO"
    Me.lblStatusPO.Size = New System.Drawing.Size(95, 24)
    Me.lblStatusPO.TabIndex = 92
    Me.lblStatusPO.Text = "Status PO"
    Me.lblStatusPO.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'txtSupplierID
    '
    Me.txtSupplierID.Location = New System.Drawing.Point(98, 140)
    Me.txtSupplierID.Name = "txtSupplierID"
    Me.txtSupplierID.ReadOnly = True
    Me.txtSupplierID.Size = New System.Drawing.Size(39, 20)
    Me.txtSupplierID.TabIndex = 91
    '
    'txtSupplierName
    '
    Me.txtSupplierName.Location = New System.Drawing.Point(139, 140)
    Me.txtSupplierName.Name = "txtSupplierName"
    Me.txtSupplierName.ReadOnly = True
    Me.txtSupplierName.Size = New System.Drawing.Size(175, 20)
    Me.txtSupplierName.TabIndex = 90
    '
    'btnSupplier
    '
    Me.btnSupplier.Image = My.Resources.Resources.magnifier
    Me.btnSupplier.Location = New System.Drawing.Point(316, 139)
    Me.btnSupplier.Name = "btnSupplier"
    Me.btnSupplier.Size = New System.Drawing.Size(28, 23)
    Me.btnSupplier.TabIndex = 89
    Me.btnSupplier.UseVisualStyleBackColor = True
    '
    'dtTglDelivery
    '
    Me.dtTglDelivery.CustomFormat = "dd-MM-yyyy"
    Me.dtTglDelivery.Enabled = False
    Me.dtTglDelivery.Format = System.Windows.Forms.DateTimePickerFormat.Custom
    Me.dtTglDelivery.Location = New System.Drawing.Point(98, 273)
    Me.dtTglDelivery.MaxDate = New Date(2100, 12, 31, 0, 0, 0, 0)
    Me.dtTglDelivery.MinDate = New Date(2020, 1, 1, 0, 0, 0, 0)
    Me.dtTglDelivery.Name = "dtTglDelivery"
    Me.dtTglDelivery.Size = New System.Drawing.Size(89, 20)
    Me.dtTglDelivery.TabIndex = 88
    '
    'Label21
    '
    Me.Label21.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.Label21.Location = New System.Drawing.Point(11, 273)
    Me.Label21.Name = "Label21"
    Me.Label21.Size = New System.Drawing.Size(81, 20)
    Me.Label21.TabIndex = 87
    Me.Label21.Text = "Delivery Date"
    Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'cboValas
    '
    Me.cboValas.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
    Me.cboValas.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.cboValas.Enabled = False
    Me.cboValas.FormattingEnabled = True
    Me.cboValas.Items.AddRange(New Object() {"IDR", "USD"})
    Me.cboValas.Location = New System.Drawing.Point(98, 184)
    Me.cboValas.Name = "cboValas"
    Me.cboValas.Size = New System.Drawing.Size(71, 21)
    Me.cboValas.TabIndex = 86
    '
    'txtKurs
    '
    Me.txtKurs.Enabled = False
    Me.txtKurs.Location = New System.Drawing.Point(224, 184)
    Me.txtKurs.Name = "txtKurs"
    Me.txtKurs.Size = New System.Drawing.Size(83, 20)
    Me.txtKurs.TabIndex = 85
    Me.txtKurs.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
    '
    'Label20
    '
    Me.Label20.AutoSize = True
    Me.Label20.Location = New System.Drawing.Point(307, 165)
    Me.Label20.Name = "Label20"
    Me.Label20.Size = New System.Drawing.Size(26, 13)
    Me.Label20.TabIndex = 84
    Me.Label20.Text = "Hari"
    '
    'txtHari
    '
    Me.txtHari.Location = New System.Drawing.Point(272, 162)
    Me.txtHari.Name = "txtHari"
    Me.txtHari.ReadOnly = True
    Me.txtHari.Size = New System.Drawing.Size(35, 20)
    Me.txtHari.TabIndex = 83
    Me.txtHari.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
    '
    'txtSyaratBayar
    '
    Me.txtSyaratBayar.Location = New System.Drawing.Point(98, 162)
    Me.txtSyaratBayar.Name = "txtSyaratBayar"
    Me.txtSyaratBayar.ReadOnly = True
    Me.txtSyaratBayar.Size = New System.Drawing.Size(170, 20)
    Me.txtSyaratBayar.TabIndex = 82
    '
    'Label19
    '
    Me.Label19.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.Label19.Location = New System.Drawing.Point(11, 163)
    Me.Label19.Name = "Label19"
    Me.Label19.Size = New System.Drawing.Size(81, 20)
    Me.Label19.TabIndex = 78
    Me.Label19.Text = "Syarat Bayar"
    Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'Label18
    '
    Me.Label18.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.Label18.Location = New System.Drawing.Point(11, 185)
    Me.Label18.Name = "Label18"
    Me.Label18.Size = New System.Drawing.Size(81, 20)
    Me.Label18.TabIndex = 77
    Me.Label18.Text = "Valas"
    Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'Label17
    '
    Me.Label17.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.Label17.Location = New System.Drawing.Point(175, 184)
    Me.Label17.Name = "Label17"
    Me.Label17.Size = New System.Drawing.Size(45, 20)
    Me.Label17.TabIndex = 76
    Me.Label17.Text = "Kurs"
    Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'txtKetPO
    '
    Me.txtKetPO.Location = New System.Drawing.Point(98, 229)
    Me.txtKetPO.MaxLength = 100
    Me.txtKetPO.Multiline = True
    Me.txtKetPO.Name = "txtKetPO"
    Me.txtKetPO.Size = New System.Drawing.Size(246, 41)
    Me.txtKetPO.TabIndex = 75
    '
    'Label12
    '
    Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.Label12.Location = New System.Drawing.Point(11, 207)
    Me.Label12.Name = "Label12"
    Me.Label12.Size = New System.Drawing.Size(81, 20)
    Me.Label12.TabIndex = 68
    Me.Label12.Text = "Outlet"
    Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'Label13
    '
    Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.Label13.Location = New System.Drawing.Point(11, 229)
    Me.Label13.Name = "Label13"
    Me.Label13.Size = New System.Drawing.Size(81, 20)
    Me.Label13.TabIndex = 74
    Me.Label13.Text = "Keterangan"
    Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'dtTglPO
    '
    Me.dtTglPO.CustomFormat = "dd-MM-yyyy"
    Me.dtTglPO.Enabled = False
    Me.dtTglPO.Format = System.Windows.Forms.DateTimePickerFormat.Custom
    Me.dtTglPO.Location = New System.Drawing.Point(98, 117)
    Me.dtTglPO.MaxDate = New Date(2100, 12, 31, 0, 0, 0, 0)
    Me.dtTglPO.MinDate = New Date(2020, 1, 1, 0, 0, 0, 0)
    Me.dtTglPO.Name = "dtTglPO"
    Me.dtTglPO.Size = New System.Drawing.Size(89, 20)
    Me.dtTglPO.TabIndex = 70
    '
    'Label11
    '
    Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.Label11.Location = New System.Drawing.Point(11, 140)
    Me.Label11.Name = "Label11"
    Me.Label11.Size = New System.Drawing.Size(81, 20)
    Me.Label11.TabIndex = 66
    Me.Label11.Text = "Supplier"
    Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'grpbtnMenu
    '
    Me.grpbtnMenu.Controls.Add(Me.btnSavePO)
    Me.grpbtnMenu.Controls.Add(Me.btnNewPO)
    Me.grpbtnMenu.Location = New System.Drawing.Point(11, 19)
    Me.grpbtnMenu.Name = "grpbtnMenu"
    Me.grpbtnMenu.Size = New System.Drawing.Size(183, 70)
    Me.grpbtnMenu.TabIndex = 61
    Me.grpbtnMenu.TabStop = False
    '
    'btnSavePO
    '
    Me.btnSavePO.BackColor = System.Drawing.Color.Green
    Me.btnSavePO.Dock = System.Windows.Forms.DockStyle.Right
    Me.btnSavePO.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.btnSavePO.ForeColor = System.Drawing.Color.Ivory
    Me.btnSavePO.Image = My.Resources.Resources.filesave
    Me.btnSavePO.Location = New System.Drawing.Point(108, 16)
    Me.btnSavePO.Name = "btnSavePO"
    Me.btnSavePO.Size = New System.Drawing.Size(72, 51)
    Me.btnSavePO.TabIndex = 7
    Me.btnSavePO.Text = "Save PO"
    Me.btnSavePO.TextAlign = System.Drawing.ContentAlignment.BottomCenter
    Me.btnSavePO.UseVisualStyleBackColor = False
    '
    'btnNewPO
    '
    Me.btnNewPO.BackColor = System.Drawing.Color.PaleTurquoise
    Me.btnNewPO.Dock = System.Windows.Forms.DockStyle.Left
    Me.btnNewPO.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.btnNewPO.ForeColor = System.Drawing.Color.ForestGreen
    Me.btnNewPO.Image = My.Resources.Resources.folder_new
    Me.btnNewPO.Location = New System.Drawing.Point(3, 16)
    Me.btnNewPO.Name = "btnNewPO"
    Me.btnNewPO.Size = New System.Drawing.Size(72, 51)
    Me.btnNewPO.TabIndex = 6
    Me.btnNewPO.Text = "New PO"
    Me.btnNewPO.TextAlign = System.Drawing.ContentAlignment.BottomCenter
    Me.btnNewPO.UseVisualStyleBackColor = True
    '
    'Label6
    '
    Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.Label6.Location = New System.Drawing.Point(11, 96)
    Me.Label6.Name = "Label6"
    Me.Label6.Size = New System.Drawing.Size(81, 20)
    Me.Label6.TabIndex = 32
    Me.Label6.Text = "No PO"
    Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'txtNoPO
    '
    Me.txtNoPO.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txtNoPO.Location = New System.Drawing.Point(98, 95)
    Me.txtNoPO.MaxLength = 7
    Me.txtNoPO.Name = "txtNoPO"
    Me.txtNoPO.ReadOnly = True
    Me.txtNoPO.Size = New System.Drawing.Size(246, 20)
    Me.txtNoPO.TabIndex = 5
    Me.txtNoPO.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
    '
    'lblMode
    '
    Me.lblMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblMode.ForeColor = System.Drawing.Color.RoyalBlue
    Me.lblMode.Location = New System.Drawing.Point(98, 599)
    Me.lblMode.Name = "lblMode"
    Me.lblMode.Size = New System.Drawing.Size(184, 20)
    Me.lblMode.TabIndex = 44
    Me.lblMode.Text = "Mode: "
    Me.lblMode.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.lblMode.Visible = False
    '
    'ToolTip1
    '
    Me.ToolTip1.IsBalloon = True
    Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
    Me.ToolTip1.ToolTipTitle = "Info"
    '
    'PrintDialog1
    '
    Me.PrintDialog1.UseEXDialog = True
    '
    'frmPO
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(1231, 650)
    Me.Controls.Add(Me.Panel1)
    Me.Controls.Add(Me.Panel2)
    Me.Location = New System.Drawing.Point(10, 10)
    Me.Name = "frmPO"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
    Me.Text = "Purchase Order(PO)"
    Me.Panel1.ResumeLayout(False)
    Me.Panel4.ResumeLayout(False)
    Me.Panel6.ResumeLayout(False)
    Me.GroupBox3.ResumeLayout(False)
    CType(Me.DGVGridChild, System.ComponentModel.ISupportInitialize).EndInit()
    Me.Panel5.ResumeLayout(False)
    Me.Panel9.ResumeLayout(False)
    Me.GroupBox2.ResumeLayout(False)
    CType(Me.DGVGrid, System.ComponentModel.ISupportInitialize).EndInit()
    Me.Panel8.ResumeLayout(False)
    Me.Panel8.PerformLayout()
    Me.Panel7.ResumeLayout(False)
    Me.Panel7.PerformLayout()
    Me.Panel3.ResumeLayout(False)
    Me.Panel10.ResumeLayout(False)
    Me.Panel10.PerformLayout()
    Me.Panel2.ResumeLayout(False)
    Me.grpItem.ResumeLayout(False)
    Me.grpItem.PerformLayout()
    Me.grpbtnRecipe.ResumeLayout(False)
    Me.grpHeaderPO.ResumeLayout(False)
    Me.grpHeaderPO.PerformLayout()
    Me.grpbtnMenu.ResumeLayout(False)
    Me.ResumeLayout(False)

End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents txtNoPO As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents btnNew As System.Windows.Forms.Button
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents DGVGrid As System.Windows.Forms.DataGridView
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents grpbtnRecipe As System.Windows.Forms.GroupBox
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents lblMode As System.Windows.Forms.Label
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents DGVGridChild As System.Windows.Forms.DataGridView
    Friend WithEvents grpItem As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtKdBarang As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtKetItem As System.Windows.Forms.TextBox
    Friend WithEvents grpHeaderPO As System.Windows.Forms.GroupBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents grpbtnMenu As System.Windows.Forms.GroupBox
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtTotalHarga As System.Windows.Forms.TextBox
    Friend WithEvents dtTglPO As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtKetPO As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents btnSavePO As System.Windows.Forms.Button
    Friend WithEvents btnNewPO As System.Windows.Forms.Button
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents btnBarang As System.Windows.Forms.Button
    Friend WithEvents txtQty1 As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents dtTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents cboValas As System.Windows.Forms.ComboBox
    Friend WithEvents txtKurs As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtHari As System.Windows.Forms.TextBox
    Friend WithEvents txtSyaratBayar As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents dtTglDelivery As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents btnSupplier As System.Windows.Forms.Button
    Friend WithEvents txtTotalBarang As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtHarga As System.Windows.Forms.TextBox
    Friend WithEvents lblSatuan3 As System.Windows.Forms.Label
    Friend WithEvents lblSatuan1 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents txtQty3 As System.Windows.Forms.TextBox
    Friend WithEvents txtSupplierName As System.Windows.Forms.TextBox
    Friend WithEvents txtSupplierID As System.Windows.Forms.TextBox
    Friend WithEvents lblStatusPO As System.Windows.Forms.Label
    Friend WithEvents txtNamaBarang As System.Windows.Forms.TextBox
    Friend WithEvents btnCancelPO As System.Windows.Forms.Button
    Friend WithEvents btnFinishPO As System.Windows.Forms.Button
    Friend WithEvents txtOutletID As System.Windows.Forms.TextBox
    Friend WithEvents txtOutletName As System.Windows.Forms.TextBox
    Friend WithEvents btnOutlet As System.Windows.Forms.Button
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents Print As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents lblRow As System.Windows.Forms.Label
    Friend WithEvents txtSearch As System.Windows.Forms.TextBox
    Friend WithEvents btnFilter As System.Windows.Forms.Button
    Friend WithEvents btnExport As System.Windows.Forms.Button
End Class
