<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTransInvoice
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.DGVGridDP = New System.Windows.Forms.DataGridView()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.DGVGridChild = New System.Windows.Forms.DataGridView()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.DGVGrid = New System.Windows.Forms.DataGridView()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.txtTotalDP = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtTotalROG = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.lblTotal = New System.Windows.Forms.Label()
        Me.txtTotalInvoice = New System.Windows.Forms.TextBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.lblRow = New System.Windows.Forms.Label()
        Me.txtSearch = New System.Windows.Forms.TextBox()
        Me.btnFilter = New System.Windows.Forms.Button()
        Me.btnExport = New System.Windows.Forms.Button()
        Me.cboLunas = New ClassLibrary1.MComboBox()
        Me.chkLunas = New System.Windows.Forms.CheckBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.dtTo = New System.Windows.Forms.DateTimePicker()
        Me.dtFrom = New System.Windows.Forms.DateTimePicker()
        Me.chkDisc = New System.Windows.Forms.CheckBox()
        Me.lblQty3 = New System.Windows.Forms.Label()
        Me.txtDiscount = New System.Windows.Forms.TextBox()
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.chkBeban = New System.Windows.Forms.CheckBox()
        Me.txtBeban = New System.Windows.Forms.TextBox()
        Me.grpItem = New System.Windows.Forms.GroupBox()
        Me.dtTglROG = New System.Windows.Forms.DateTimePicker()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.dtTglPO = New System.Windows.Forms.DateTimePicker()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.grpbtnRecipe = New System.Windows.Forms.GroupBox()
        Me.btnNew = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.txtOutletID = New System.Windows.Forms.TextBox()
        Me.txtOutletName = New System.Windows.Forms.TextBox()
        Me.btnOutlet = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.btnROG = New System.Windows.Forms.Button()
        Me.txtNilaiROG = New System.Windows.Forms.TextBox()
        Me.lblTotalBrg = New System.Windows.Forms.Label()
        Me.lblNoPO = New System.Windows.Forms.Label()
        Me.txtNoROG = New System.Windows.Forms.TextBox()
        Me.lblSatuan3 = New System.Windows.Forms.Label()
        Me.lblSatuan1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtNoPO = New System.Windows.Forms.TextBox()
        Me.grpHeader = New System.Windows.Forms.GroupBox()
        Me.dtTempo = New System.Windows.Forms.DateTimePicker()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtSupplierHari = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtNoTerima = New System.Windows.Forms.TextBox()
        Me.lblStatusPO = New System.Windows.Forms.Label()
        Me.txtSupplierID = New System.Windows.Forms.TextBox()
        Me.txtSupplierName = New System.Windows.Forms.TextBox()
        Me.btnSupplier = New System.Windows.Forms.Button()
        Me.txtKeterangan = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.dtTglINV = New System.Windows.Forms.DateTimePicker()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.grpbtnMenu = New System.Windows.Forms.GroupBox()
        Me.btnEditINV = New System.Windows.Forms.Button()
        Me.btnSaveINV = New System.Windows.Forms.Button()
        Me.btnNewINV = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtNoINV = New System.Windows.Forms.TextBox()
        Me.lblMode = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.Panel1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.DGVGridDP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        CType(Me.DGVGridChild, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel5.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.DGVGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel7.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.grpItem.SuspendLayout()
        Me.grpbtnRecipe.SuspendLayout()
        Me.grpHeader.SuspendLayout()
        Me.grpbtnMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.Location = New System.Drawing.Point(11, 124)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 20)
        Me.Label1.TabIndex = 24
        Me.Label1.Text = "Tanggal INV"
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
        Me.Panel6.Controls.Add(Me.GroupBox1)
        Me.Panel6.Controls.Add(Me.GroupBox3)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel6.Location = New System.Drawing.Point(0, 274)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(865, 263)
        Me.Panel6.TabIndex = 1
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.DGVGridDP)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Right
        Me.GroupBox1.Location = New System.Drawing.Point(478, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(387, 263)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Down Payment"
        '
        'DGVGridDP
        '
        Me.DGVGridDP.AllowUserToAddRows = False
        Me.DGVGridDP.AllowUserToDeleteRows = False
        Me.DGVGridDP.AllowUserToResizeRows = False
        Me.DGVGridDP.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.DisplayedCells
        Me.DGVGridDP.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGVGridDP.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVGridDP.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGVGridDP.Location = New System.Drawing.Point(3, 16)
        Me.DGVGridDP.MultiSelect = False
        Me.DGVGridDP.Name = "DGVGridDP"
        Me.DGVGridDP.ReadOnly = True
        Me.DGVGridDP.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGVGridDP.Size = New System.Drawing.Size(381, 244)
        Me.DGVGridDP.TabIndex = 40
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.DGVGridChild)
        Me.GroupBox3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox3.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(865, 263)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Receipt Of Goods"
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
        Me.DGVGridChild.Size = New System.Drawing.Size(859, 244)
        Me.DGVGridChild.TabIndex = 40
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.GroupBox2)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(865, 274)
        Me.Panel5.TabIndex = 0
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.DGVGrid)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox2.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(865, 274)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "List Invoice"
        '
        'DGVGrid
        '
        Me.DGVGrid.AllowUserToAddRows = False
        Me.DGVGrid.AllowUserToDeleteRows = False
        Me.DGVGrid.AllowUserToResizeRows = False
        Me.DGVGrid.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGVGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGVGrid.Location = New System.Drawing.Point(3, 16)
        Me.DGVGrid.MultiSelect = False
        Me.DGVGrid.Name = "DGVGrid"
        Me.DGVGrid.ReadOnly = True
        Me.DGVGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGVGrid.Size = New System.Drawing.Size(859, 255)
        Me.DGVGrid.TabIndex = 39
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.txtTotalDP)
        Me.Panel7.Controls.Add(Me.Label17)
        Me.Panel7.Controls.Add(Me.txtTotalROG)
        Me.Panel7.Controls.Add(Me.Label14)
        Me.Panel7.Controls.Add(Me.btnPrint)
        Me.Panel7.Controls.Add(Me.lblTotal)
        Me.Panel7.Controls.Add(Me.txtTotalInvoice)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel7.Location = New System.Drawing.Point(0, 537)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(865, 70)
        Me.Panel7.TabIndex = 2
        '
        'txtTotalDP
        '
        Me.txtTotalDP.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTotalDP.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalDP.Location = New System.Drawing.Point(722, 6)
        Me.txtTotalDP.MaxLength = 15
        Me.txtTotalDP.Multiline = True
        Me.txtTotalDP.Name = "txtTotalDP"
        Me.txtTotalDP.ReadOnly = True
        Me.txtTotalDP.Size = New System.Drawing.Size(138, 25)
        Me.txtTotalDP.TabIndex = 116
        Me.txtTotalDP.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtTotalDP, "Total Semua DP pada PO")
        '
        'Label17
        '
        Me.Label17.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label17.BackColor = System.Drawing.Color.LemonChiffon
        Me.Label17.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label17.Location = New System.Drawing.Point(624, 6)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(92, 25)
        Me.Label17.TabIndex = 115
        Me.Label17.Text = "Total DP"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtTotalROG
        '
        Me.txtTotalROG.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTotalROG.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalROG.Location = New System.Drawing.Point(338, 6)
        Me.txtTotalROG.MaxLength = 15
        Me.txtTotalROG.Multiline = True
        Me.txtTotalROG.Name = "txtTotalROG"
        Me.txtTotalROG.ReadOnly = True
        Me.txtTotalROG.Size = New System.Drawing.Size(138, 25)
        Me.txtTotalROG.TabIndex = 114
        Me.txtTotalROG.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtTotalROG, "Total Semua ROG ")
        '
        'Label14
        '
        Me.Label14.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label14.BackColor = System.Drawing.Color.LemonChiffon
        Me.Label14.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label14.Location = New System.Drawing.Point(240, 6)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(92, 25)
        Me.Label14.TabIndex = 113
        Me.Label14.Text = "Total ROG"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnPrint
        '
        Me.btnPrint.Image = My.Resources.Resources.print
        Me.btnPrint.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPrint.Location = New System.Drawing.Point(6, 6)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(103, 30)
        Me.btnPrint.TabIndex = 74
        Me.btnPrint.Text = "Print INV"
        Me.btnPrint.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'lblTotal
        '
        Me.lblTotal.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTotal.BackColor = System.Drawing.Color.LemonChiffon
        Me.lblTotal.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTotal.Location = New System.Drawing.Point(581, 36)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(92, 25)
        Me.lblTotal.TabIndex = 73
        Me.lblTotal.Text = "Total Invoice"
        Me.lblTotal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtTotalInvoice
        '
        Me.txtTotalInvoice.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTotalInvoice.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalInvoice.Location = New System.Drawing.Point(680, 36)
        Me.txtTotalInvoice.MaxLength = 15
        Me.txtTotalInvoice.Multiline = True
        Me.txtTotalInvoice.Name = "txtTotalInvoice"
        Me.txtTotalInvoice.ReadOnly = True
        Me.txtTotalInvoice.Size = New System.Drawing.Size(180, 25)
        Me.txtTotalInvoice.TabIndex = 72
        Me.txtTotalInvoice.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtTotalInvoice, "(Total ROG+Beban) - (DP+Discount)")
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Panel8)
        Me.Panel3.Controls.Add(Me.cboLunas)
        Me.Panel3.Controls.Add(Me.chkLunas)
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
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.SystemColors.Control
        Me.Panel8.Controls.Add(Me.lblRow)
        Me.Panel8.Controls.Add(Me.txtSearch)
        Me.Panel8.Controls.Add(Me.btnFilter)
        Me.Panel8.Controls.Add(Me.btnExport)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel8.Location = New System.Drawing.Point(0, 0)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(339, 43)
        Me.Panel8.TabIndex = 78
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
        'cboLunas
        '
        Me.cboLunas.ArrowColor = System.Drawing.Color.Green
        Me.cboLunas.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cboLunas.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboLunas.BorderColor = System.Drawing.Color.Gainsboro
        Me.cboLunas.BorderFocusColor = System.Drawing.Color.CornflowerBlue
        Me.cboLunas.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLunas.FormattingEnabled = True
        Me.cboLunas.Items.AddRange(New Object() {"YES", "NO"})
        Me.cboLunas.Location = New System.Drawing.Point(358, 19)
        Me.cboLunas.Name = "cboLunas"
        Me.cboLunas.Size = New System.Drawing.Size(54, 21)
        Me.cboLunas.TabIndex = 77
        '
        'chkLunas
        '
        Me.chkLunas.AutoSize = True
        Me.chkLunas.ForeColor = System.Drawing.Color.White
        Me.chkLunas.Location = New System.Drawing.Point(357, 3)
        Me.chkLunas.Name = "chkLunas"
        Me.chkLunas.Size = New System.Drawing.Size(55, 17)
        Me.chkLunas.TabIndex = 76
        Me.chkLunas.Text = "Lunas"
        Me.chkLunas.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.White
        Me.Label16.Location = New System.Drawing.Point(572, 12)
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
        Me.Label15.Location = New System.Drawing.Point(427, 13)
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
        Me.dtTo.Location = New System.Drawing.Point(601, 12)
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
        Me.dtFrom.Location = New System.Drawing.Point(475, 13)
        Me.dtFrom.MaxDate = New Date(2100, 12, 31, 0, 0, 0, 0)
        Me.dtFrom.MinDate = New Date(2020, 1, 1, 0, 0, 0, 0)
        Me.dtFrom.Name = "dtFrom"
        Me.dtFrom.Size = New System.Drawing.Size(94, 20)
        Me.dtFrom.TabIndex = 71
        '
        'chkDisc
        '
        Me.chkDisc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkDisc.AutoSize = True
        Me.chkDisc.ForeColor = System.Drawing.Color.White
        Me.chkDisc.Location = New System.Drawing.Point(129, 279)
        Me.chkDisc.Name = "chkDisc"
        Me.chkDisc.Size = New System.Drawing.Size(15, 14)
        Me.chkDisc.TabIndex = 79
        Me.chkDisc.UseVisualStyleBackColor = True
        '
        'lblQty3
        '
        Me.lblQty3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblQty3.BackColor = System.Drawing.Color.LemonChiffon
        Me.lblQty3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblQty3.Location = New System.Drawing.Point(23, 273)
        Me.lblQty3.Name = "lblQty3"
        Me.lblQty3.Size = New System.Drawing.Size(92, 25)
        Me.lblQty3.TabIndex = 78
        Me.lblQty3.Text = "Discount"
        Me.lblQty3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtDiscount
        '
        Me.txtDiscount.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDiscount.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDiscount.Location = New System.Drawing.Point(151, 273)
        Me.txtDiscount.MaxLength = 15
        Me.txtDiscount.Multiline = True
        Me.txtDiscount.Name = "txtDiscount"
        Me.txtDiscount.ReadOnly = True
        Me.txtDiscount.Size = New System.Drawing.Size(138, 25)
        Me.txtDiscount.TabIndex = 77
        Me.txtDiscount.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtDiscount, "Pendapatan Lain-lain")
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
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Controls.Add(Me.chkBeban)
        Me.Panel2.Controls.Add(Me.txtBeban)
        Me.Panel2.Controls.Add(Me.grpItem)
        Me.Panel2.Controls.Add(Me.grpHeader)
        Me.Panel2.Controls.Add(Me.lblMode)
        Me.Panel2.Controls.Add(Me.Splitter1)
        Me.Panel2.Controls.Add(Me.lblQty3)
        Me.Panel2.Controls.Add(Me.chkDisc)
        Me.Panel2.Controls.Add(Me.txtDiscount)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(366, 650)
        Me.Panel2.TabIndex = 33
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.BackColor = System.Drawing.Color.LemonChiffon
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label8.Location = New System.Drawing.Point(23, 301)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(92, 25)
        Me.Label8.TabIndex = 81
        Me.Label8.Text = "Beban"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chkBeban
        '
        Me.chkBeban.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkBeban.AutoSize = True
        Me.chkBeban.ForeColor = System.Drawing.Color.White
        Me.chkBeban.Location = New System.Drawing.Point(129, 307)
        Me.chkBeban.Name = "chkBeban"
        Me.chkBeban.Size = New System.Drawing.Size(15, 14)
        Me.chkBeban.TabIndex = 82
        Me.chkBeban.UseVisualStyleBackColor = True
        '
        'txtBeban
        '
        Me.txtBeban.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBeban.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBeban.Location = New System.Drawing.Point(151, 301)
        Me.txtBeban.MaxLength = 15
        Me.txtBeban.Multiline = True
        Me.txtBeban.Name = "txtBeban"
        Me.txtBeban.ReadOnly = True
        Me.txtBeban.Size = New System.Drawing.Size(138, 25)
        Me.txtBeban.TabIndex = 80
        Me.txtBeban.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.txtBeban, "Beban Tambahan")
        '
        'grpItem
        '
        Me.grpItem.Controls.Add(Me.dtTglROG)
        Me.grpItem.Controls.Add(Me.Label10)
        Me.grpItem.Controls.Add(Me.dtTglPO)
        Me.grpItem.Controls.Add(Me.Label9)
        Me.grpItem.Controls.Add(Me.grpbtnRecipe)
        Me.grpItem.Controls.Add(Me.txtOutletID)
        Me.grpItem.Controls.Add(Me.txtOutletName)
        Me.grpItem.Controls.Add(Me.btnOutlet)
        Me.grpItem.Controls.Add(Me.Label5)
        Me.grpItem.Controls.Add(Me.btnROG)
        Me.grpItem.Controls.Add(Me.txtNilaiROG)
        Me.grpItem.Controls.Add(Me.lblTotalBrg)
        Me.grpItem.Controls.Add(Me.lblNoPO)
        Me.grpItem.Controls.Add(Me.txtNoROG)
        Me.grpItem.Controls.Add(Me.lblSatuan3)
        Me.grpItem.Controls.Add(Me.lblSatuan1)
        Me.grpItem.Controls.Add(Me.Label3)
        Me.grpItem.Controls.Add(Me.txtNoPO)
        Me.grpItem.Location = New System.Drawing.Point(3, 359)
        Me.grpItem.Name = "grpItem"
        Me.grpItem.Size = New System.Drawing.Size(350, 225)
        Me.grpItem.TabIndex = 60
        Me.grpItem.TabStop = False
        Me.grpItem.Text = "Detail Invoice"
        '
        'dtTglROG
        '
        Me.dtTglROG.CustomFormat = "dd-MM-yyyy"
        Me.dtTglROG.Enabled = False
        Me.dtTglROG.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtTglROG.Location = New System.Drawing.Point(246, 82)
        Me.dtTglROG.MaxDate = New Date(2100, 12, 31, 0, 0, 0, 0)
        Me.dtTglROG.MinDate = New Date(2020, 1, 1, 0, 0, 0, 0)
        Me.dtTglROG.Name = "dtTglROG"
        Me.dtTglROG.Size = New System.Drawing.Size(89, 20)
        Me.dtTglROG.TabIndex = 112
        '
        'Label10
        '
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label10.Location = New System.Drawing.Point(190, 82)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(53, 20)
        Me.Label10.TabIndex = 111
        Me.Label10.Text = "Tgl ROG"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dtTglPO
        '
        Me.dtTglPO.CustomFormat = "dd-MM-yyyy"
        Me.dtTglPO.Enabled = False
        Me.dtTglPO.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtTglPO.Location = New System.Drawing.Point(98, 82)
        Me.dtTglPO.MaxDate = New Date(2100, 12, 31, 0, 0, 0, 0)
        Me.dtTglPO.MinDate = New Date(2020, 1, 1, 0, 0, 0, 0)
        Me.dtTglPO.Name = "dtTglPO"
        Me.dtTglPO.Size = New System.Drawing.Size(89, 20)
        Me.dtTglPO.TabIndex = 110
        '
        'Label9
        '
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label9.Location = New System.Drawing.Point(11, 82)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(81, 20)
        Me.Label9.TabIndex = 109
        Me.Label9.Text = "Tgl PO"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grpbtnRecipe
        '
        Me.grpbtnRecipe.Controls.Add(Me.btnNew)
        Me.grpbtnRecipe.Controls.Add(Me.btnDelete)
        Me.grpbtnRecipe.Controls.Add(Me.btnAdd)
        Me.grpbtnRecipe.Location = New System.Drawing.Point(58, 141)
        Me.grpbtnRecipe.Name = "grpbtnRecipe"
        Me.grpbtnRecipe.Size = New System.Drawing.Size(284, 73)
        Me.grpbtnRecipe.TabIndex = 108
        Me.grpbtnRecipe.TabStop = False
        Me.grpbtnRecipe.Text = "Item Command"
        '
        'btnNew
        '
        Me.btnNew.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnNew.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold)
        Me.btnNew.Image = My.Resources.Resources.editcopy
        Me.btnNew.Location = New System.Drawing.Point(137, 16)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(72, 54)
        Me.btnNew.TabIndex = 6
        Me.btnNew.Text = "New Item"
        Me.btnNew.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnNew.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnDelete.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold)
        Me.btnDelete.Image = My.Resources.Resources.editdelete
        Me.btnDelete.Location = New System.Drawing.Point(3, 16)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(72, 54)
        Me.btnDelete.TabIndex = 5
        Me.btnDelete.Text = "Delete Item"
        Me.btnDelete.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'btnAdd
        '
        Me.btnAdd.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnAdd.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold)
        Me.btnAdd.Image = My.Resources.Resources.edit_add
        Me.btnAdd.Location = New System.Drawing.Point(209, 16)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(72, 54)
        Me.btnAdd.TabIndex = 4
        Me.btnAdd.Text = "Add Item"
        Me.btnAdd.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.btnAdd, "Tambahkan Item...")
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'txtOutletID
        '
        Me.txtOutletID.Location = New System.Drawing.Point(98, 16)
        Me.txtOutletID.Name = "txtOutletID"
        Me.txtOutletID.ReadOnly = True
        Me.txtOutletID.Size = New System.Drawing.Size(39, 20)
        Me.txtOutletID.TabIndex = 105
        '
        'txtOutletName
        '
        Me.txtOutletName.Location = New System.Drawing.Point(139, 16)
        Me.txtOutletName.Name = "txtOutletName"
        Me.txtOutletName.ReadOnly = True
        Me.txtOutletName.Size = New System.Drawing.Size(71, 20)
        Me.txtOutletName.TabIndex = 104
        '
        'btnOutlet
        '
        Me.btnOutlet.Image = My.Resources.Resources.magnifier
        Me.btnOutlet.Location = New System.Drawing.Point(212, 15)
        Me.btnOutlet.Name = "btnOutlet"
        Me.btnOutlet.Size = New System.Drawing.Size(28, 23)
        Me.btnOutlet.TabIndex = 103
        Me.btnOutlet.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label5.Location = New System.Drawing.Point(11, 16)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(81, 20)
        Me.Label5.TabIndex = 102
        Me.Label5.Text = "Outlet"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnROG
        '
        Me.btnROG.Image = My.Resources.Resources.magnifier
        Me.btnROG.Location = New System.Drawing.Point(268, 37)
        Me.btnROG.Name = "btnROG"
        Me.btnROG.Size = New System.Drawing.Size(28, 23)
        Me.btnROG.TabIndex = 97
        Me.btnROG.UseVisualStyleBackColor = True
        '
        'txtNilaiROG
        '
        Me.txtNilaiROG.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNilaiROG.Location = New System.Drawing.Point(98, 104)
        Me.txtNilaiROG.Name = "txtNilaiROG"
        Me.txtNilaiROG.ReadOnly = True
        Me.txtNilaiROG.Size = New System.Drawing.Size(122, 21)
        Me.txtNilaiROG.TabIndex = 93
        Me.txtNilaiROG.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblTotalBrg
        '
        Me.lblTotalBrg.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTotalBrg.Location = New System.Drawing.Point(11, 104)
        Me.lblTotalBrg.Name = "lblTotalBrg"
        Me.lblTotalBrg.Size = New System.Drawing.Size(81, 20)
        Me.lblTotalBrg.TabIndex = 92
        Me.lblTotalBrg.Text = "Nilai ROG"
        Me.lblTotalBrg.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblNoPO
        '
        Me.lblNoPO.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblNoPO.Location = New System.Drawing.Point(11, 38)
        Me.lblNoPO.Name = "lblNoPO"
        Me.lblNoPO.Size = New System.Drawing.Size(81, 20)
        Me.lblNoPO.TabIndex = 96
        Me.lblNoPO.Text = "No ROG"
        Me.lblNoPO.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtNoROG
        '
        Me.txtNoROG.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNoROG.Location = New System.Drawing.Point(98, 38)
        Me.txtNoROG.Name = "txtNoROG"
        Me.txtNoROG.ReadOnly = True
        Me.txtNoROG.Size = New System.Drawing.Size(168, 20)
        Me.txtNoROG.TabIndex = 95
        '
        'lblSatuan3
        '
        Me.lblSatuan3.AutoSize = True
        Me.lblSatuan3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSatuan3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblSatuan3.Location = New System.Drawing.Point(182, 104)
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
        Me.lblSatuan1.Location = New System.Drawing.Point(182, 62)
        Me.lblSatuan1.Name = "lblSatuan1"
        Me.lblSatuan1.Size = New System.Drawing.Size(0, 15)
        Me.lblSatuan1.TabIndex = 89
        Me.lblSatuan1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label3.Location = New System.Drawing.Point(11, 60)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(81, 20)
        Me.Label3.TabIndex = 50
        Me.Label3.Text = "No.PO"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtNoPO
        '
        Me.txtNoPO.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNoPO.Location = New System.Drawing.Point(98, 59)
        Me.txtNoPO.Name = "txtNoPO"
        Me.txtNoPO.ReadOnly = True
        Me.txtNoPO.Size = New System.Drawing.Size(168, 20)
        Me.txtNoPO.TabIndex = 45
        '
        'grpHeader
        '
        Me.grpHeader.Controls.Add(Me.dtTempo)
        Me.grpHeader.Controls.Add(Me.Label7)
        Me.grpHeader.Controls.Add(Me.txtSupplierHari)
        Me.grpHeader.Controls.Add(Me.Label4)
        Me.grpHeader.Controls.Add(Me.txtNoTerima)
        Me.grpHeader.Controls.Add(Me.lblStatusPO)
        Me.grpHeader.Controls.Add(Me.txtSupplierID)
        Me.grpHeader.Controls.Add(Me.txtSupplierName)
        Me.grpHeader.Controls.Add(Me.btnSupplier)
        Me.grpHeader.Controls.Add(Me.txtKeterangan)
        Me.grpHeader.Controls.Add(Me.Label12)
        Me.grpHeader.Controls.Add(Me.Label13)
        Me.grpHeader.Controls.Add(Me.dtTglINV)
        Me.grpHeader.Controls.Add(Me.Label11)
        Me.grpHeader.Controls.Add(Me.Label1)
        Me.grpHeader.Controls.Add(Me.grpbtnMenu)
        Me.grpHeader.Controls.Add(Me.Label6)
        Me.grpHeader.Controls.Add(Me.txtNoINV)
        Me.grpHeader.Location = New System.Drawing.Point(3, 9)
        Me.grpHeader.Name = "grpHeader"
        Me.grpHeader.Size = New System.Drawing.Size(350, 261)
        Me.grpHeader.TabIndex = 59
        Me.grpHeader.TabStop = False
        Me.grpHeader.Text = "Invoice Supplier"
        '
        'dtTempo
        '
        Me.dtTempo.CustomFormat = "dd-MM-yyyy"
        Me.dtTempo.Enabled = False
        Me.dtTempo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtTempo.Location = New System.Drawing.Point(202, 166)
        Me.dtTempo.MaxDate = New Date(2100, 12, 31, 0, 0, 0, 0)
        Me.dtTempo.MinDate = New Date(2022, 1, 1, 0, 0, 0, 0)
        Me.dtTempo.Name = "dtTempo"
        Me.dtTempo.Size = New System.Drawing.Size(89, 20)
        Me.dtTempo.TabIndex = 102
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(154, 170)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(44, 13)
        Me.Label7.TabIndex = 101
        Me.Label7.Text = "Hari  -->"
        '
        'txtSupplierHari
        '
        Me.txtSupplierHari.Location = New System.Drawing.Point(114, 166)
        Me.txtSupplierHari.Name = "txtSupplierHari"
        Me.txtSupplierHari.ReadOnly = True
        Me.txtSupplierHari.Size = New System.Drawing.Size(39, 20)
        Me.txtSupplierHari.TabIndex = 100
        '
        'Label4
        '
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label4.Location = New System.Drawing.Point(11, 166)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(100, 20)
        Me.Label4.TabIndex = 99
        Me.Label4.Text = "Jatuh Tempo"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtNoTerima
        '
        Me.txtNoTerima.Location = New System.Drawing.Point(114, 188)
        Me.txtNoTerima.Name = "txtNoTerima"
        Me.txtNoTerima.Size = New System.Drawing.Size(126, 20)
        Me.txtNoTerima.TabIndex = 98
        '
        'lblStatusPO
        '
        Me.lblStatusPO.AutoSize = True
        Me.lblStatusPO.BackColor = System.Drawing.Color.White
        Me.lblStatusPO.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblStatusPO.Font = New System.Drawing.Font("Times New Roman", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatusPO.Location = New System.Drawing.Point(212, 48)
        Me.lblStatusPO.Name = "lblStatusPO"
        Me.lblStatusPO.Size = New System.Drawing.Size(127, 24)
        Me.lblStatusPO.TabIndex = 92
        Me.lblStatusPO.Text = "Status Invoice"
        Me.lblStatusPO.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtSupplierID
        '
        Me.txtSupplierID.Location = New System.Drawing.Point(114, 145)
        Me.txtSupplierID.Name = "txtSupplierID"
        Me.txtSupplierID.ReadOnly = True
        Me.txtSupplierID.Size = New System.Drawing.Size(39, 20)
        Me.txtSupplierID.TabIndex = 91
        '
        'txtSupplierName
        '
        Me.txtSupplierName.Location = New System.Drawing.Point(155, 145)
        Me.txtSupplierName.Name = "txtSupplierName"
        Me.txtSupplierName.ReadOnly = True
        Me.txtSupplierName.Size = New System.Drawing.Size(159, 20)
        Me.txtSupplierName.TabIndex = 90
        '
        'btnSupplier
        '
        Me.btnSupplier.Image = My.Resources.Resources.magnifier
        Me.btnSupplier.Location = New System.Drawing.Point(315, 143)
        Me.btnSupplier.Name = "btnSupplier"
        Me.btnSupplier.Size = New System.Drawing.Size(28, 23)
        Me.btnSupplier.TabIndex = 89
        Me.btnSupplier.UseVisualStyleBackColor = True
        '
        'txtKeterangan
        '
        Me.txtKeterangan.Location = New System.Drawing.Point(114, 210)
        Me.txtKeterangan.MaxLength = 100
        Me.txtKeterangan.Multiline = True
        Me.txtKeterangan.Name = "txtKeterangan"
        Me.txtKeterangan.Size = New System.Drawing.Size(228, 41)
        Me.txtKeterangan.TabIndex = 75
        '
        'Label12
        '
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label12.Location = New System.Drawing.Point(11, 188)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(100, 20)
        Me.Label12.TabIndex = 68
        Me.Label12.Text = "No. Tanda Terima"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label13.Location = New System.Drawing.Point(11, 210)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(100, 20)
        Me.Label13.TabIndex = 74
        Me.Label13.Text = "Keterangan"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dtTglINV
        '
        Me.dtTglINV.CustomFormat = "dd-MM-yyyy"
        Me.dtTglINV.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtTglINV.Location = New System.Drawing.Point(114, 123)
        Me.dtTglINV.MaxDate = New Date(2100, 12, 31, 0, 0, 0, 0)
        Me.dtTglINV.MinDate = New Date(2020, 1, 1, 0, 0, 0, 0)
        Me.dtTglINV.Name = "dtTglINV"
        Me.dtTglINV.Size = New System.Drawing.Size(89, 20)
        Me.dtTglINV.TabIndex = 70
        '
        'Label11
        '
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label11.Location = New System.Drawing.Point(11, 145)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(100, 20)
        Me.Label11.TabIndex = 66
        Me.Label11.Text = "Supplier"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grpbtnMenu
        '
        Me.grpbtnMenu.Controls.Add(Me.btnEditINV)
        Me.grpbtnMenu.Controls.Add(Me.btnSaveINV)
        Me.grpbtnMenu.Controls.Add(Me.btnNewINV)
        Me.grpbtnMenu.Location = New System.Drawing.Point(5, 20)
        Me.grpbtnMenu.Name = "grpbtnMenu"
        Me.grpbtnMenu.Size = New System.Drawing.Size(198, 73)
        Me.grpbtnMenu.TabIndex = 61
        Me.grpbtnMenu.TabStop = False
        Me.grpbtnMenu.Text = "Command"
        '
        'btnEditINV
        '
        Me.btnEditINV.BackColor = System.Drawing.Color.PaleTurquoise
        Me.btnEditINV.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnEditINV.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEditINV.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btnEditINV.Image = My.Resources.Resources.edit24
        Me.btnEditINV.Location = New System.Drawing.Point(55, 16)
        Me.btnEditINV.Name = "btnEditINV"
        Me.btnEditINV.Size = New System.Drawing.Size(52, 54)
        Me.btnEditINV.TabIndex = 8
        Me.btnEditINV.Text = "Edit"
        Me.btnEditINV.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnEditINV.UseVisualStyleBackColor = True
        '
        'btnSaveINV
        '
        Me.btnSaveINV.BackColor = System.Drawing.Color.Green
        Me.btnSaveINV.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnSaveINV.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveINV.ForeColor = System.Drawing.Color.Ivory
        Me.btnSaveINV.Image = My.Resources.Resources.filesave
        Me.btnSaveINV.Location = New System.Drawing.Point(116, 16)
        Me.btnSaveINV.Name = "btnSaveINV"
        Me.btnSaveINV.Size = New System.Drawing.Size(79, 54)
        Me.btnSaveINV.TabIndex = 7
        Me.btnSaveINV.Text = "Save"
        Me.btnSaveINV.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnSaveINV.UseVisualStyleBackColor = False
        '
        'btnNewINV
        '
        Me.btnNewINV.BackColor = System.Drawing.Color.PaleTurquoise
        Me.btnNewINV.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnNewINV.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNewINV.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btnNewINV.Image = My.Resources.Resources.folder_new
        Me.btnNewINV.Location = New System.Drawing.Point(3, 16)
        Me.btnNewINV.Name = "btnNewINV"
        Me.btnNewINV.Size = New System.Drawing.Size(52, 54)
        Me.btnNewINV.TabIndex = 6
        Me.btnNewINV.Text = "New"
        Me.btnNewINV.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnNewINV.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label6.Location = New System.Drawing.Point(11, 102)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(100, 20)
        Me.Label6.TabIndex = 32
        Me.Label6.Text = "No INV"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtNoINV
        '
        Me.txtNoINV.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNoINV.Location = New System.Drawing.Point(114, 101)
        Me.txtNoINV.Name = "txtNoINV"
        Me.txtNoINV.Size = New System.Drawing.Size(153, 20)
        Me.txtNoINV.TabIndex = 5
        '
        'lblMode
        '
        Me.lblMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMode.ForeColor = System.Drawing.Color.RoyalBlue
        Me.lblMode.Location = New System.Drawing.Point(86, 595)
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
        'frmTransInvoice
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1231, 650)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel2)
        Me.Location = New System.Drawing.Point(10, 10)
        Me.Name = "frmTransInvoice"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Invoice Supplier"
        Me.Panel1.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.DGVGridDP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.DGVGridChild, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.DGVGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.grpItem.ResumeLayout(False)
        Me.grpItem.PerformLayout()
        Me.grpbtnRecipe.ResumeLayout(False)
        Me.grpHeader.ResumeLayout(False)
        Me.grpHeader.PerformLayout()
        Me.grpbtnMenu.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents txtNoINV As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents Splitter1 As Splitter
    Friend WithEvents DGVGrid As DataGridView
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents Panel4 As Panel
    Friend WithEvents Panel3 As Panel
    Friend WithEvents lblMode As Label
    Friend WithEvents Panel5 As Panel
    Friend WithEvents Panel6 As Panel
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents DGVGridChild As DataGridView
    Friend WithEvents grpItem As GroupBox
    Friend WithEvents Label3 As Label
    Friend WithEvents txtNoPO As TextBox
    Friend WithEvents grpHeader As GroupBox
    Friend WithEvents grpbtnMenu As GroupBox
    Friend WithEvents SaveFileDialog1 As SaveFileDialog
    Friend WithEvents lblTotal As Label
    Friend WithEvents txtTotalInvoice As TextBox
    Friend WithEvents dtTglINV As DateTimePicker
    Friend WithEvents Label12 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents txtKeterangan As TextBox
    Friend WithEvents Label13 As Label
    Friend WithEvents Panel7 As Panel
    Friend WithEvents btnSaveINV As Button
    Friend WithEvents btnNewINV As Button
    Friend WithEvents btnPrint As Button
    Friend WithEvents PrintDialog1 As PrintDialog
    Friend WithEvents Label16 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents dtTo As DateTimePicker
    Friend WithEvents dtFrom As DateTimePicker
    Friend WithEvents btnSupplier As Button
    Friend WithEvents lblSatuan3 As Label
    Friend WithEvents lblSatuan1 As Label
    Friend WithEvents txtSupplierName As TextBox
    Friend WithEvents txtSupplierID As TextBox
    Friend WithEvents lblStatusPO As Label
    Friend WithEvents txtNilaiROG As TextBox
    Friend WithEvents lblTotalBrg As Label
    Friend WithEvents btnROG As Button
    Friend WithEvents lblNoPO As Label
    Friend WithEvents txtNoROG As TextBox
    Friend WithEvents lblQty3 As Label
    Friend WithEvents txtDiscount As TextBox
    Friend WithEvents txtNoTerima As TextBox
    Friend WithEvents chkLunas As CheckBox
    Friend WithEvents cboLunas As ClassLibrary1.MComboBox
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents DGVGridDP As DataGridView
    Friend WithEvents chkDisc As CheckBox
    Friend WithEvents txtOutletID As TextBox
    Friend WithEvents txtOutletName As TextBox
    Friend WithEvents btnOutlet As Button
    Friend WithEvents Label5 As Label
    Friend WithEvents dtTempo As DateTimePicker
    Friend WithEvents Label7 As Label
    Friend WithEvents txtSupplierHari As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents grpbtnRecipe As GroupBox
    Friend WithEvents btnAdd As Button
    Friend WithEvents dtTglROG As DateTimePicker
    Friend WithEvents Label10 As Label
    Friend WithEvents dtTglPO As DateTimePicker
    Friend WithEvents Label9 As Label
    Friend WithEvents btnEditINV As Button
    Friend WithEvents btnDelete As Button
    Friend WithEvents btnNew As Button
    Friend WithEvents Label14 As Label
    Friend WithEvents txtTotalDP As TextBox
    Friend WithEvents Label17 As Label
    Friend WithEvents txtTotalROG As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents chkBeban As CheckBox
    Friend WithEvents txtBeban As TextBox
    Friend WithEvents Panel8 As Panel
    Friend WithEvents lblRow As Label
    Friend WithEvents txtSearch As TextBox
    Friend WithEvents btnFilter As Button
    Friend WithEvents btnExport As Button
End Class
