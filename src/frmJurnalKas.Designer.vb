<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmJurnalKas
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
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.DGVGridChild = New System.Windows.Forms.DataGridView()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.DGVGrid = New System.Windows.Forms.DataGridView()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.btnPrintBukti = New System.Windows.Forms.Button()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.txtDebet = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtKredit = New System.Windows.Forms.TextBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel8 = New System.Windows.Forms.Panel()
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnEditAll = New System.Windows.Forms.Button()
        Me.btnSaveAll = New System.Windows.Forms.Button()
        Me.btnNewAll = New System.Windows.Forms.Button()
        Me.grpItem = New System.Windows.Forms.GroupBox()
        Me.txtKdSubJurnal = New System.Windows.Forms.TextBox()
        Me.btnSubJurnal = New System.Windows.Forms.Button()
        Me.txtNmSubJurnal = New System.Windows.Forms.TextBox()
        Me.btnAcc = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtNilai = New System.Windows.Forms.TextBox()
        Me.rbKredit = New System.Windows.Forms.RadioButton()
        Me.rbDebet = New System.Windows.Forms.RadioButton()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.cboOutlet = New System.Windows.Forms.ComboBox()
        Me.cboNamaAccount = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.grpbtnRecipe = New System.Windows.Forms.GroupBox()
        Me.btnNew = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.txtNoAccount = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtKetItem = New System.Windows.Forms.TextBox()
        Me.grpJurnal = New System.Windows.Forms.GroupBox()
        Me.txtPayment = New System.Windows.Forms.TextBox()
        Me.btnPayment = New System.Windows.Forms.Button()
        Me.txtKetJurnal = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.dtTglJurnal = New System.Windows.Forms.DateTimePicker()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtNoJurnal = New System.Windows.Forms.TextBox()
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
        Me.GroupBox2.SuspendLayout()
        CType(Me.DGVGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel7.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.grpItem.SuspendLayout()
        Me.grpbtnRecipe.SuspendLayout()
        Me.grpJurnal.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.Location = New System.Drawing.Point(11, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 20)
        Me.Label1.TabIndex = 24
        Me.Label1.Text = "Tanggal Jurnal"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.BackColor = System.Drawing.Color.LemonChiffon
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label4.Location = New System.Drawing.Point(440, 8)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(57, 25)
        Me.Label4.TabIndex = 28
        Me.Label4.Text = "Debet"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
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
        Me.Panel6.Location = New System.Drawing.Point(0, 274)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(865, 293)
        Me.Panel6.TabIndex = 1
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.DGVGridChild)
        Me.GroupBox3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox3.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(865, 293)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Detail"
        '
        'DGVGridChild
        '
        Me.DGVGridChild.AllowUserToAddRows = False
        Me.DGVGridChild.AllowUserToDeleteRows = False
        Me.DGVGridChild.AllowUserToResizeRows = False
        Me.DGVGridChild.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGVGridChild.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVGridChild.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGVGridChild.Location = New System.Drawing.Point(3, 16)
        Me.DGVGridChild.MultiSelect = False
        Me.DGVGridChild.Name = "DGVGridChild"
        Me.DGVGridChild.ReadOnly = True
        Me.DGVGridChild.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGVGridChild.Size = New System.Drawing.Size(859, 274)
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
        Me.GroupBox2.Text = "Jurnal Kas"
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
        Me.Panel7.Controls.Add(Me.btnPrintBukti)
        Me.Panel7.Controls.Add(Me.btnPrint)
        Me.Panel7.Controls.Add(Me.txtDebet)
        Me.Panel7.Controls.Add(Me.Label4)
        Me.Panel7.Controls.Add(Me.Label10)
        Me.Panel7.Controls.Add(Me.txtKredit)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel7.Location = New System.Drawing.Point(0, 567)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(865, 40)
        Me.Panel7.TabIndex = 2
        '
        'btnPrintBukti
        '
        Me.btnPrintBukti.Image = My.Resources.Resources.print
        Me.btnPrintBukti.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPrintBukti.Location = New System.Drawing.Point(83, 6)
        Me.btnPrintBukti.Name = "btnPrintBukti"
        Me.btnPrintBukti.Size = New System.Drawing.Size(98, 30)
        Me.btnPrintBukti.TabIndex = 75
        Me.btnPrintBukti.Text = "Print Bukti"
        Me.btnPrintBukti.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnPrintBukti.UseVisualStyleBackColor = True
        '
        'btnPrint
        '
        Me.btnPrint.Image = My.Resources.Resources.print
        Me.btnPrint.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPrint.Location = New System.Drawing.Point(6, 6)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(71, 30)
        Me.btnPrint.TabIndex = 74
        Me.btnPrint.Text = "Print"
        Me.btnPrint.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'txtDebet
        '
        Me.txtDebet.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDebet.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDebet.Location = New System.Drawing.Point(499, 8)
        Me.txtDebet.MaxLength = 15
        Me.txtDebet.Multiline = True
        Me.txtDebet.Name = "txtDebet"
        Me.txtDebet.ReadOnly = True
        Me.txtDebet.Size = New System.Drawing.Size(139, 25)
        Me.txtDebet.TabIndex = 9
        Me.txtDebet.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label10
        '
        Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.BackColor = System.Drawing.Color.LemonChiffon
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label10.Location = New System.Drawing.Point(651, 8)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(57, 25)
        Me.Label10.TabIndex = 73
        Me.Label10.Text = "Kredit"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtKredit
        '
        Me.txtKredit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtKredit.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtKredit.Location = New System.Drawing.Point(710, 8)
        Me.txtKredit.MaxLength = 15
        Me.txtKredit.Multiline = True
        Me.txtKredit.Name = "txtKredit"
        Me.txtKredit.ReadOnly = True
        Me.txtKredit.Size = New System.Drawing.Size(139, 25)
        Me.txtKredit.TabIndex = 72
        Me.txtKredit.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Panel8)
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
        Me.Panel8.TabIndex = 123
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
        Me.Label16.Location = New System.Drawing.Point(511, 12)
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
        Me.Label15.Location = New System.Drawing.Point(366, 13)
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
        Me.dtTo.Location = New System.Drawing.Point(540, 12)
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
        Me.dtFrom.Location = New System.Drawing.Point(414, 13)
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
        Me.Panel2.Controls.Add(Me.GroupBox1)
        Me.Panel2.Controls.Add(Me.grpItem)
        Me.Panel2.Controls.Add(Me.grpJurnal)
        Me.Panel2.Controls.Add(Me.lblMode)
        Me.Panel2.Controls.Add(Me.Splitter1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(366, 650)
        Me.Panel2.TabIndex = 33
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnEditAll)
        Me.GroupBox1.Controls.Add(Me.btnSaveAll)
        Me.GroupBox1.Controls.Add(Me.btnNewAll)
        Me.GroupBox1.Location = New System.Drawing.Point(14, 11)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(339, 73)
        Me.GroupBox1.TabIndex = 63
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Command"
        '
        'btnEditAll
        '
        Me.btnEditAll.BackColor = System.Drawing.Color.PaleTurquoise
        Me.btnEditAll.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnEditAll.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEditAll.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btnEditAll.Image = My.Resources.Resources.edit24
        Me.btnEditAll.Location = New System.Drawing.Point(72, 16)
        Me.btnEditAll.Name = "btnEditAll"
        Me.btnEditAll.Size = New System.Drawing.Size(69, 54)
        Me.btnEditAll.TabIndex = 8
        Me.btnEditAll.Text = "Edit"
        Me.btnEditAll.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnEditAll.UseVisualStyleBackColor = True
        '
        'btnSaveAll
        '
        Me.btnSaveAll.BackColor = System.Drawing.Color.Green
        Me.btnSaveAll.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnSaveAll.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveAll.ForeColor = System.Drawing.Color.Ivory
        Me.btnSaveAll.Image = My.Resources.Resources.filesave
        Me.btnSaveAll.Location = New System.Drawing.Point(257, 16)
        Me.btnSaveAll.Name = "btnSaveAll"
        Me.btnSaveAll.Size = New System.Drawing.Size(79, 54)
        Me.btnSaveAll.TabIndex = 7
        Me.btnSaveAll.Text = "Save"
        Me.btnSaveAll.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnSaveAll.UseVisualStyleBackColor = False
        '
        'btnNewAll
        '
        Me.btnNewAll.BackColor = System.Drawing.Color.PaleTurquoise
        Me.btnNewAll.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnNewAll.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNewAll.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btnNewAll.Image = My.Resources.Resources.folder_new
        Me.btnNewAll.Location = New System.Drawing.Point(3, 16)
        Me.btnNewAll.Name = "btnNewAll"
        Me.btnNewAll.Size = New System.Drawing.Size(69, 54)
        Me.btnNewAll.TabIndex = 6
        Me.btnNewAll.Text = "New"
        Me.btnNewAll.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnNewAll.UseVisualStyleBackColor = True
        '
        'grpItem
        '
        Me.grpItem.Controls.Add(Me.txtKdSubJurnal)
        Me.grpItem.Controls.Add(Me.btnSubJurnal)
        Me.grpItem.Controls.Add(Me.txtNmSubJurnal)
        Me.grpItem.Controls.Add(Me.btnAcc)
        Me.grpItem.Controls.Add(Me.Label9)
        Me.grpItem.Controls.Add(Me.Label14)
        Me.grpItem.Controls.Add(Me.txtNilai)
        Me.grpItem.Controls.Add(Me.rbKredit)
        Me.grpItem.Controls.Add(Me.rbDebet)
        Me.grpItem.Controls.Add(Me.Label12)
        Me.grpItem.Controls.Add(Me.cboOutlet)
        Me.grpItem.Controls.Add(Me.cboNamaAccount)
        Me.grpItem.Controls.Add(Me.Label3)
        Me.grpItem.Controls.Add(Me.Label7)
        Me.grpItem.Controls.Add(Me.grpbtnRecipe)
        Me.grpItem.Controls.Add(Me.txtNoAccount)
        Me.grpItem.Controls.Add(Me.Label5)
        Me.grpItem.Controls.Add(Me.Label8)
        Me.grpItem.Controls.Add(Me.txtKetItem)
        Me.grpItem.Location = New System.Drawing.Point(3, 263)
        Me.grpItem.Name = "grpItem"
        Me.grpItem.Size = New System.Drawing.Size(350, 303)
        Me.grpItem.TabIndex = 60
        Me.grpItem.TabStop = False
        Me.grpItem.Text = "Detail"
        '
        'txtKdSubJurnal
        '
        Me.txtKdSubJurnal.Enabled = False
        Me.txtKdSubJurnal.Location = New System.Drawing.Point(117, 60)
        Me.txtKdSubJurnal.Name = "txtKdSubJurnal"
        Me.txtKdSubJurnal.Size = New System.Drawing.Size(63, 20)
        Me.txtKdSubJurnal.TabIndex = 81
        '
        'btnSubJurnal
        '
        Me.btnSubJurnal.Image = My.Resources.Resources.magnifier
        Me.btnSubJurnal.Location = New System.Drawing.Point(316, 59)
        Me.btnSubJurnal.Name = "btnSubJurnal"
        Me.btnSubJurnal.Size = New System.Drawing.Size(28, 23)
        Me.btnSubJurnal.TabIndex = 80
        Me.btnSubJurnal.UseVisualStyleBackColor = True
        '
        'txtNmSubJurnal
        '
        Me.txtNmSubJurnal.Enabled = False
        Me.txtNmSubJurnal.Location = New System.Drawing.Point(185, 60)
        Me.txtNmSubJurnal.Name = "txtNmSubJurnal"
        Me.txtNmSubJurnal.Size = New System.Drawing.Size(125, 20)
        Me.txtNmSubJurnal.TabIndex = 79
        '
        'btnAcc
        '
        Me.btnAcc.Image = My.Resources.Resources.magnifier
        Me.btnAcc.Location = New System.Drawing.Point(316, 36)
        Me.btnAcc.Name = "btnAcc"
        Me.btnAcc.Size = New System.Drawing.Size(28, 23)
        Me.btnAcc.TabIndex = 78
        Me.btnAcc.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label9.Location = New System.Drawing.Point(51, 60)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(60, 20)
        Me.Label9.TabIndex = 76
        Me.Label9.Text = "Sub Jurnal"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Me.Label14.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label14.Location = New System.Drawing.Point(11, 194)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(100, 25)
        Me.Label14.TabIndex = 75
        Me.Label14.Text = "Nilai"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtNilai
        '
        Me.txtNilai.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNilai.Location = New System.Drawing.Point(117, 194)
        Me.txtNilai.MaxLength = 20
        Me.txtNilai.Name = "txtNilai"
        Me.txtNilai.Size = New System.Drawing.Size(227, 25)
        Me.txtNilai.TabIndex = 74
        '
        'rbKredit
        '
        Me.rbKredit.AutoSize = True
        Me.rbKredit.Location = New System.Drawing.Point(202, 172)
        Me.rbKredit.Name = "rbKredit"
        Me.rbKredit.Size = New System.Drawing.Size(52, 17)
        Me.rbKredit.TabIndex = 62
        Me.rbKredit.TabStop = True
        Me.rbKredit.Text = "Kredit"
        Me.rbKredit.UseVisualStyleBackColor = True
        '
        'rbDebet
        '
        Me.rbDebet.AutoSize = True
        Me.rbDebet.Location = New System.Drawing.Point(118, 172)
        Me.rbDebet.Name = "rbDebet"
        Me.rbDebet.Size = New System.Drawing.Size(54, 17)
        Me.rbDebet.TabIndex = 61
        Me.rbDebet.TabStop = True
        Me.rbDebet.Text = "Debet"
        Me.rbDebet.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label12.Location = New System.Drawing.Point(11, 83)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(100, 20)
        Me.Label12.TabIndex = 68
        Me.Label12.Text = "Outlet"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboOutlet
        '
        Me.cboOutlet.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboOutlet.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboOutlet.Enabled = False
        Me.cboOutlet.FormattingEnabled = True
        Me.cboOutlet.Location = New System.Drawing.Point(117, 82)
        Me.cboOutlet.Name = "cboOutlet"
        Me.cboOutlet.Size = New System.Drawing.Size(227, 21)
        Me.cboOutlet.TabIndex = 69
        '
        'cboNamaAccount
        '
        Me.cboNamaAccount.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cboNamaAccount.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboNamaAccount.Enabled = False
        Me.cboNamaAccount.FormattingEnabled = True
        Me.cboNamaAccount.Location = New System.Drawing.Point(117, 37)
        Me.cboNamaAccount.Name = "cboNamaAccount"
        Me.cboNamaAccount.Size = New System.Drawing.Size(193, 21)
        Me.cboNamaAccount.TabIndex = 60
        '
        'Label3
        '
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label3.Location = New System.Drawing.Point(11, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(100, 20)
        Me.Label3.TabIndex = 50
        Me.Label3.Text = "No Account"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label7.Location = New System.Drawing.Point(11, 38)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(100, 20)
        Me.Label7.TabIndex = 48
        Me.Label7.Text = "Nama Account"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grpbtnRecipe
        '
        Me.grpbtnRecipe.Controls.Add(Me.btnNew)
        Me.grpbtnRecipe.Controls.Add(Me.btnDelete)
        Me.grpbtnRecipe.Controls.Add(Me.btnAdd)
        Me.grpbtnRecipe.Location = New System.Drawing.Point(51, 227)
        Me.grpbtnRecipe.Name = "grpbtnRecipe"
        Me.grpbtnRecipe.Size = New System.Drawing.Size(293, 73)
        Me.grpbtnRecipe.TabIndex = 43
        Me.grpbtnRecipe.TabStop = False
        Me.grpbtnRecipe.Text = "Command"
        '
        'btnNew
        '
        Me.btnNew.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnNew.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold)
        Me.btnNew.Image = My.Resources.Resources.editcopy
        Me.btnNew.Location = New System.Drawing.Point(146, 16)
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
        Me.btnAdd.Location = New System.Drawing.Point(218, 16)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(72, 54)
        Me.btnAdd.TabIndex = 4
        Me.btnAdd.Text = "Add"
        Me.btnAdd.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.btnAdd, "Tambahkan Item...")
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'txtNoAccount
        '
        Me.txtNoAccount.Location = New System.Drawing.Point(117, 15)
        Me.txtNoAccount.MaxLength = 7
        Me.txtNoAccount.Name = "txtNoAccount"
        Me.txtNoAccount.ReadOnly = True
        Me.txtNoAccount.Size = New System.Drawing.Size(105, 20)
        Me.txtNoAccount.TabIndex = 45
        '
        'Label5
        '
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label5.Location = New System.Drawing.Point(11, 171)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(100, 20)
        Me.Label5.TabIndex = 55
        Me.Label5.Text = "Type"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label8.Location = New System.Drawing.Point(11, 106)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(100, 20)
        Me.Label8.TabIndex = 52
        Me.Label8.Text = "Keterangan"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtKetItem
        '
        Me.txtKetItem.Enabled = False
        Me.txtKetItem.Location = New System.Drawing.Point(117, 106)
        Me.txtKetItem.MaxLength = 100
        Me.txtKetItem.Multiline = True
        Me.txtKetItem.Name = "txtKetItem"
        Me.txtKetItem.Size = New System.Drawing.Size(227, 60)
        Me.txtKetItem.TabIndex = 51
        '
        'grpJurnal
        '
        Me.grpJurnal.Controls.Add(Me.txtPayment)
        Me.grpJurnal.Controls.Add(Me.btnPayment)
        Me.grpJurnal.Controls.Add(Me.txtKetJurnal)
        Me.grpJurnal.Controls.Add(Me.Label13)
        Me.grpJurnal.Controls.Add(Me.dtTglJurnal)
        Me.grpJurnal.Controls.Add(Me.Label11)
        Me.grpJurnal.Controls.Add(Me.Label1)
        Me.grpJurnal.Controls.Add(Me.Label6)
        Me.grpJurnal.Controls.Add(Me.txtNoJurnal)
        Me.grpJurnal.Location = New System.Drawing.Point(3, 87)
        Me.grpJurnal.Name = "grpJurnal"
        Me.grpJurnal.Size = New System.Drawing.Size(350, 170)
        Me.grpJurnal.TabIndex = 59
        Me.grpJurnal.TabStop = False
        Me.grpJurnal.Text = "Jurnal Kas"
        '
        'txtPayment
        '
        Me.txtPayment.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPayment.Location = New System.Drawing.Point(117, 63)
        Me.txtPayment.MaxLength = 7
        Me.txtPayment.Name = "txtPayment"
        Me.txtPayment.ReadOnly = True
        Me.txtPayment.Size = New System.Drawing.Size(193, 20)
        Me.txtPayment.TabIndex = 81
        '
        'btnPayment
        '
        Me.btnPayment.Image = My.Resources.Resources.magnifier
        Me.btnPayment.Location = New System.Drawing.Point(316, 61)
        Me.btnPayment.Name = "btnPayment"
        Me.btnPayment.Size = New System.Drawing.Size(28, 23)
        Me.btnPayment.TabIndex = 80
        Me.btnPayment.UseVisualStyleBackColor = True
        '
        'txtKetJurnal
        '
        Me.txtKetJurnal.Enabled = False
        Me.txtKetJurnal.Location = New System.Drawing.Point(117, 87)
        Me.txtKetJurnal.MaxLength = 100
        Me.txtKetJurnal.Multiline = True
        Me.txtKetJurnal.Name = "txtKetJurnal"
        Me.txtKetJurnal.Size = New System.Drawing.Size(227, 74)
        Me.txtKetJurnal.TabIndex = 75
        '
        'Label13
        '
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label13.Location = New System.Drawing.Point(11, 87)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(100, 20)
        Me.Label13.TabIndex = 74
        Me.Label13.Text = "Keterangan"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dtTglJurnal
        '
        Me.dtTglJurnal.CustomFormat = "dd-MM-yyyy"
        Me.dtTglJurnal.Enabled = False
        Me.dtTglJurnal.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtTglJurnal.Location = New System.Drawing.Point(117, 40)
        Me.dtTglJurnal.MaxDate = New Date(2100, 12, 31, 0, 0, 0, 0)
        Me.dtTglJurnal.MinDate = New Date(2020, 1, 1, 0, 0, 0, 0)
        Me.dtTglJurnal.Name = "dtTglJurnal"
        Me.dtTglJurnal.Size = New System.Drawing.Size(105, 20)
        Me.dtTglJurnal.TabIndex = 70
        '
        'Label11
        '
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label11.Location = New System.Drawing.Point(11, 63)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(100, 20)
        Me.Label11.TabIndex = 66
        Me.Label11.Text = "Dibayar Kepada"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label6.Location = New System.Drawing.Point(11, 18)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(100, 20)
        Me.Label6.TabIndex = 32
        Me.Label6.Text = "No Bukti"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtNoJurnal
        '
        Me.txtNoJurnal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNoJurnal.Location = New System.Drawing.Point(117, 17)
        Me.txtNoJurnal.MaxLength = 7
        Me.txtNoJurnal.Name = "txtNoJurnal"
        Me.txtNoJurnal.ReadOnly = True
        Me.txtNoJurnal.Size = New System.Drawing.Size(227, 20)
        Me.txtNoJurnal.TabIndex = 5
        Me.txtNoJurnal.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblMode
        '
        Me.lblMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMode.ForeColor = System.Drawing.Color.RoyalBlue
        Me.lblMode.Location = New System.Drawing.Point(82, 583)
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
        'frmJurnalKas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1231, 650)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel2)
        Me.Location = New System.Drawing.Point(10, 10)
        Me.Name = "frmJurnalKas"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Jurnal Kas"
        Me.Panel1.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.DGVGridChild, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.DGVGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.grpItem.ResumeLayout(False)
        Me.grpItem.PerformLayout()
        Me.grpbtnRecipe.ResumeLayout(False)
        Me.grpJurnal.ResumeLayout(False)
        Me.grpJurnal.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents txtDebet As TextBox
    Friend WithEvents txtNoJurnal As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents Splitter1 As Splitter
    Friend WithEvents DGVGrid As DataGridView
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents grpbtnRecipe As GroupBox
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
    Friend WithEvents Label7 As Label
    Friend WithEvents txtNoAccount As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents txtKetItem As TextBox
    Friend WithEvents grpJurnal As GroupBox
    Friend WithEvents btnAdd As Button
    Friend WithEvents cboNamaAccount As ComboBox
    Friend WithEvents SaveFileDialog1 As SaveFileDialog
    Friend WithEvents Label10 As Label
    Friend WithEvents txtKredit As TextBox
    Friend WithEvents dtTglJurnal As DateTimePicker
    Friend WithEvents cboOutlet As ComboBox
    Friend WithEvents Label12 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents txtNilai As TextBox
    Friend WithEvents rbKredit As RadioButton
    Friend WithEvents rbDebet As RadioButton
    Friend WithEvents txtKetJurnal As TextBox
    Friend WithEvents Label13 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents Panel7 As Panel
    Friend WithEvents btnPrint As Button
    Friend WithEvents PrintDialog1 As PrintDialog
    Friend WithEvents btnPrintBukti As Button
    Friend WithEvents btnAcc As Button
    Friend WithEvents btnSubJurnal As Button
    Friend WithEvents txtNmSubJurnal As TextBox
    Friend WithEvents txtKdSubJurnal As TextBox
    Friend WithEvents Label16 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents dtTo As DateTimePicker
    Friend WithEvents dtFrom As DateTimePicker
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents btnEditAll As Button
    Friend WithEvents btnSaveAll As Button
    Friend WithEvents btnNewAll As Button
    Friend WithEvents btnNew As Button
    Friend WithEvents btnDelete As Button
    Friend WithEvents Panel8 As Panel
    Friend WithEvents lblRow As Label
    Friend WithEvents txtSearch As TextBox
    Friend WithEvents btnFilter As Button
    Friend WithEvents btnExport As Button
    Friend WithEvents btnPayment As Button
    Friend WithEvents txtPayment As TextBox
End Class
