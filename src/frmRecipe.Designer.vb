<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRecipe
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
        Me.txtNama = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.DGVGridChild = New System.Windows.Forms.DataGridView()
        Me.grpRecipe = New System.Windows.Forms.GroupBox()
        Me.btnSaveRecipe = New System.Windows.Forms.Button()
        Me.btnBarang = New System.Windows.Forms.Button()
        Me.cboNamaBarang = New System.Windows.Forms.ComboBox()
        Me.txtSatuan = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.chkToGo = New System.Windows.Forms.CheckBox()
        Me.grpbtnRecipe = New System.Windows.Forms.GroupBox()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnEdit = New System.Windows.Forms.Button()
        Me.btnNew = New System.Windows.Forms.Button()
        Me.chkDineIn = New System.Windows.Forms.CheckBox()
        Me.txtKdBarang = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtQty = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.DGVGrid = New System.Windows.Forms.DataGridView()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.btnDownload = New System.Windows.Forms.Button()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.lblRow = New System.Windows.Forms.Label()
        Me.txtSearch = New System.Windows.Forms.TextBox()
        Me.btnFilter = New System.Windows.Forms.Button()
        Me.btnExport = New System.Windows.Forms.Button()
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.btnSearchRecipe = New System.Windows.Forms.Button()
        Me.btnCopyRecipe = New System.Windows.Forms.Button()
        Me.cboCopyMenu = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.grpMenu = New System.Windows.Forms.GroupBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtKode = New System.Windows.Forms.TextBox()
        Me.txtHarga = New System.Windows.Forms.TextBox()
        Me.lblMode = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.Panel1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.DGVGridChild, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpRecipe.SuspendLayout()
        Me.grpbtnRecipe.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.DGVGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.grpMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.Location = New System.Drawing.Point(11, 36)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 20)
        Me.Label1.TabIndex = 24
        Me.Label1.Text = "Nama Menu"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtNama
        '
        Me.txtNama.Location = New System.Drawing.Point(117, 35)
        Me.txtNama.MaxLength = 50
        Me.txtNama.Name = "txtNama"
        Me.txtNama.ReadOnly = True
        Me.txtNama.Size = New System.Drawing.Size(182, 20)
        Me.txtNama.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.txtNama, "Isi Nama Barang!")
        '
        'Label4
        '
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label4.Location = New System.Drawing.Point(11, 58)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(100, 25)
        Me.Label4.TabIndex = 28
        Me.Label4.Text = "Harga Menu"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Panel1.Controls.Add(Me.Panel4)
        Me.Panel1.Controls.Add(Me.Panel3)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(325, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1020, 528)
        Me.Panel1.TabIndex = 32
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.Panel6)
        Me.Panel4.Controls.Add(Me.Panel5)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(0, 43)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1020, 485)
        Me.Panel4.TabIndex = 41
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.GroupBox3)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel6.Location = New System.Drawing.Point(414, 0)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(606, 485)
        Me.Panel6.TabIndex = 1
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.DGVGridChild)
        Me.GroupBox3.Controls.Add(Me.grpRecipe)
        Me.GroupBox3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox3.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(606, 485)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Item Recipe"
        '
        'DGVGridChild
        '
        Me.DGVGridChild.AllowUserToAddRows = False
        Me.DGVGridChild.AllowUserToResizeRows = False
        Me.DGVGridChild.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGVGridChild.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVGridChild.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGVGridChild.Location = New System.Drawing.Point(3, 230)
        Me.DGVGridChild.MultiSelect = False
        Me.DGVGridChild.Name = "DGVGridChild"
        Me.DGVGridChild.ReadOnly = True
        Me.DGVGridChild.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGVGridChild.Size = New System.Drawing.Size(600, 252)
        Me.DGVGridChild.TabIndex = 40
        '
        'grpRecipe
        '
        Me.grpRecipe.Controls.Add(Me.btnSaveRecipe)
        Me.grpRecipe.Controls.Add(Me.btnBarang)
        Me.grpRecipe.Controls.Add(Me.cboNamaBarang)
        Me.grpRecipe.Controls.Add(Me.txtSatuan)
        Me.grpRecipe.Controls.Add(Me.Label3)
        Me.grpRecipe.Controls.Add(Me.Label7)
        Me.grpRecipe.Controls.Add(Me.chkToGo)
        Me.grpRecipe.Controls.Add(Me.grpbtnRecipe)
        Me.grpRecipe.Controls.Add(Me.chkDineIn)
        Me.grpRecipe.Controls.Add(Me.txtKdBarang)
        Me.grpRecipe.Controls.Add(Me.Label5)
        Me.grpRecipe.Controls.Add(Me.Label8)
        Me.grpRecipe.Controls.Add(Me.txtQty)
        Me.grpRecipe.Controls.Add(Me.Label9)
        Me.grpRecipe.Dock = System.Windows.Forms.DockStyle.Top
        Me.grpRecipe.Location = New System.Drawing.Point(3, 16)
        Me.grpRecipe.Name = "grpRecipe"
        Me.grpRecipe.Size = New System.Drawing.Size(600, 214)
        Me.grpRecipe.TabIndex = 60
        Me.grpRecipe.TabStop = False
        '
        'btnSaveRecipe
        '
        Me.btnSaveRecipe.BackColor = System.Drawing.SystemColors.Control
        Me.btnSaveRecipe.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveRecipe.ForeColor = System.Drawing.Color.ForestGreen
        Me.btnSaveRecipe.Image = My.Resources.Resources.filesave
        Me.btnSaveRecipe.Location = New System.Drawing.Point(376, 70)
        Me.btnSaveRecipe.Name = "btnSaveRecipe"
        Me.btnSaveRecipe.Size = New System.Drawing.Size(108, 82)
        Me.btnSaveRecipe.TabIndex = 5
        Me.btnSaveRecipe.Text = "Save Recipe"
        Me.btnSaveRecipe.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnSaveRecipe.UseVisualStyleBackColor = False
        '
        'btnBarang
        '
        Me.btnBarang.BackColor = System.Drawing.SystemColors.Control
        Me.btnBarang.Image = My.Resources.Resources.magnifier
        Me.btnBarang.Location = New System.Drawing.Point(276, 36)
        Me.btnBarang.Name = "btnBarang"
        Me.btnBarang.Size = New System.Drawing.Size(28, 23)
        Me.btnBarang.TabIndex = 80
        Me.btnBarang.UseVisualStyleBackColor = False
        '
        'cboNamaBarang
        '
        Me.cboNamaBarang.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cboNamaBarang.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboNamaBarang.FormattingEnabled = True
        Me.cboNamaBarang.Location = New System.Drawing.Point(117, 37)
        Me.cboNamaBarang.Name = "cboNamaBarang"
        Me.cboNamaBarang.Size = New System.Drawing.Size(158, 21)
        Me.cboNamaBarang.TabIndex = 60
        '
        'txtSatuan
        '
        Me.txtSatuan.Enabled = False
        Me.txtSatuan.Location = New System.Drawing.Point(117, 82)
        Me.txtSatuan.MaxLength = 7
        Me.txtSatuan.Name = "txtSatuan"
        Me.txtSatuan.Size = New System.Drawing.Size(48, 20)
        Me.txtSatuan.TabIndex = 59
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.HotTrack
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label3.ForeColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.Label3.Location = New System.Drawing.Point(11, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(100, 20)
        Me.Label3.TabIndex = 50
        Me.Label3.Text = "Kode Barang"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.SystemColors.HotTrack
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label7.ForeColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.Label7.Location = New System.Drawing.Point(11, 38)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(100, 20)
        Me.Label7.TabIndex = 48
        Me.Label7.Text = "Nama Barang"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkToGo
        '
        Me.chkToGo.AutoSize = True
        Me.chkToGo.ForeColor = System.Drawing.Color.White
        Me.chkToGo.Location = New System.Drawing.Point(204, 107)
        Me.chkToGo.Name = "chkToGo"
        Me.chkToGo.Size = New System.Drawing.Size(56, 17)
        Me.chkToGo.TabIndex = 58
        Me.chkToGo.Text = "To Go"
        Me.chkToGo.UseVisualStyleBackColor = True
        '
        'grpbtnRecipe
        '
        Me.grpbtnRecipe.Controls.Add(Me.btnSave)
        Me.grpbtnRecipe.Controls.Add(Me.btnEdit)
        Me.grpbtnRecipe.Controls.Add(Me.btnNew)
        Me.grpbtnRecipe.Location = New System.Drawing.Point(11, 135)
        Me.grpbtnRecipe.Name = "grpbtnRecipe"
        Me.grpbtnRecipe.Size = New System.Drawing.Size(293, 73)
        Me.grpbtnRecipe.TabIndex = 43
        Me.grpbtnRecipe.TabStop = False
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.SystemColors.Control
        Me.btnSave.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold)
        Me.btnSave.Image = My.Resources.Resources.edit_add
        Me.btnSave.Location = New System.Drawing.Point(218, 16)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(72, 54)
        Me.btnSave.TabIndex = 4
        Me.btnSave.Text = "Add/Save"
        Me.btnSave.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.btnSave, "Tambahkan Item...")
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'btnEdit
        '
        Me.btnEdit.BackColor = System.Drawing.SystemColors.Control
        Me.btnEdit.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnEdit.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold)
        Me.btnEdit.Image = My.Resources.Resources.edit24
        Me.btnEdit.Location = New System.Drawing.Point(75, 16)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(72, 54)
        Me.btnEdit.TabIndex = 3
        Me.btnEdit.Text = "Edit Item"
        Me.btnEdit.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnEdit.UseVisualStyleBackColor = False
        '
        'btnNew
        '
        Me.btnNew.BackColor = System.Drawing.SystemColors.Control
        Me.btnNew.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnNew.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold)
        Me.btnNew.Image = My.Resources.Resources.editcopy
        Me.btnNew.Location = New System.Drawing.Point(3, 16)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(72, 54)
        Me.btnNew.TabIndex = 1
        Me.btnNew.Text = "New Item"
        Me.btnNew.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnNew.UseVisualStyleBackColor = False
        '
        'chkDineIn
        '
        Me.chkDineIn.AutoSize = True
        Me.chkDineIn.ForeColor = System.Drawing.Color.White
        Me.chkDineIn.Location = New System.Drawing.Point(118, 107)
        Me.chkDineIn.Name = "chkDineIn"
        Me.chkDineIn.Size = New System.Drawing.Size(60, 17)
        Me.chkDineIn.TabIndex = 57
        Me.chkDineIn.Text = "Dine In"
        Me.chkDineIn.UseVisualStyleBackColor = True
        '
        'txtKdBarang
        '
        Me.txtKdBarang.Enabled = False
        Me.txtKdBarang.Location = New System.Drawing.Point(117, 15)
        Me.txtKdBarang.MaxLength = 7
        Me.txtKdBarang.Name = "txtKdBarang"
        Me.txtKdBarang.Size = New System.Drawing.Size(84, 20)
        Me.txtKdBarang.TabIndex = 45
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.HotTrack
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label5.ForeColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.Label5.Location = New System.Drawing.Point(11, 104)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(100, 20)
        Me.Label5.TabIndex = 55
        Me.Label5.Text = "Type"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.SystemColors.HotTrack
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label8.ForeColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.Label8.Location = New System.Drawing.Point(11, 60)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(100, 20)
        Me.Label8.TabIndex = 52
        Me.Label8.Text = "Qty Bahan"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtQty
        '
        Me.txtQty.Location = New System.Drawing.Point(117, 60)
        Me.txtQty.MaxLength = 7
        Me.txtQty.Name = "txtQty"
        Me.txtQty.Size = New System.Drawing.Size(68, 20)
        Me.txtQty.TabIndex = 51
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.SystemColors.HotTrack
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label9.ForeColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.Label9.Location = New System.Drawing.Point(11, 82)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(100, 20)
        Me.Label9.TabIndex = 54
        Me.Label9.Text = "Satuan"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.GroupBox2)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(414, 485)
        Me.Panel5.TabIndex = 0
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.DGVGrid)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox2.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(414, 485)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Master Menu"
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
        Me.DGVGrid.Size = New System.Drawing.Size(408, 466)
        Me.DGVGrid.TabIndex = 39
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.btnDownload)
        Me.Panel3.Controls.Add(Me.Panel7)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1020, 43)
        Me.Panel3.TabIndex = 40
        '
        'btnDownload
        '
        Me.btnDownload.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnDownload.Image = My.Resources.Resources.redo
        Me.btnDownload.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDownload.Location = New System.Drawing.Point(935, 0)
        Me.btnDownload.Name = "btnDownload"
        Me.btnDownload.Size = New System.Drawing.Size(85, 43)
        Me.btnDownload.TabIndex = 62
        Me.btnDownload.Text = "Download Recipe"
        Me.btnDownload.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnDownload.UseVisualStyleBackColor = True
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.SystemColors.Control
        Me.Panel7.Controls.Add(Me.lblRow)
        Me.Panel7.Controls.Add(Me.txtSearch)
        Me.Panel7.Controls.Add(Me.btnFilter)
        Me.Panel7.Controls.Add(Me.btnExport)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel7.Location = New System.Drawing.Point(0, 0)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(339, 43)
        Me.Panel7.TabIndex = 41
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
        'Splitter1
        '
        Me.Splitter1.BackColor = System.Drawing.Color.Maroon
        Me.Splitter1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Splitter1.Location = New System.Drawing.Point(318, 0)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(3, 524)
        Me.Splitter1.TabIndex = 20
        Me.Splitter1.TabStop = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.PaleTurquoise
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.btnSearchRecipe)
        Me.Panel2.Controls.Add(Me.btnCopyRecipe)
        Me.Panel2.Controls.Add(Me.cboCopyMenu)
        Me.Panel2.Controls.Add(Me.Label10)
        Me.Panel2.Controls.Add(Me.grpMenu)
        Me.Panel2.Controls.Add(Me.lblMode)
        Me.Panel2.Controls.Add(Me.Splitter1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(325, 528)
        Me.Panel2.TabIndex = 33
        '
        'btnSearchRecipe
        '
        Me.btnSearchRecipe.Image = My.Resources.Resources.magnifier
        Me.btnSearchRecipe.Location = New System.Drawing.Point(278, 225)
        Me.btnSearchRecipe.Name = "btnSearchRecipe"
        Me.btnSearchRecipe.Size = New System.Drawing.Size(28, 23)
        Me.btnSearchRecipe.TabIndex = 81
        Me.btnSearchRecipe.UseVisualStyleBackColor = True
        '
        'btnCopyRecipe
        '
        Me.btnCopyRecipe.BackColor = System.Drawing.Color.PaleTurquoise
        Me.btnCopyRecipe.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCopyRecipe.ForeColor = System.Drawing.SystemColors.MenuHighlight
        Me.btnCopyRecipe.Location = New System.Drawing.Point(234, 253)
        Me.btnCopyRecipe.Name = "btnCopyRecipe"
        Me.btnCopyRecipe.Size = New System.Drawing.Size(72, 54)
        Me.btnCopyRecipe.TabIndex = 4
        Me.btnCopyRecipe.Text = "Copy Recipe"
        Me.btnCopyRecipe.UseVisualStyleBackColor = True
        '
        'cboCopyMenu
        '
        Me.cboCopyMenu.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cboCopyMenu.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboCopyMenu.FormattingEnabled = True
        Me.cboCopyMenu.Location = New System.Drawing.Point(14, 226)
        Me.cboCopyMenu.Name = "cboCopyMenu"
        Me.cboCopyMenu.Size = New System.Drawing.Size(263, 21)
        Me.cboCopyMenu.TabIndex = 64
        '
        'Label10
        '
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(14, 192)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(115, 31)
        Me.Label10.TabIndex = 63
        Me.Label10.Text = "Copy Recipe From"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grpMenu
        '
        Me.grpMenu.Controls.Add(Me.txtNama)
        Me.grpMenu.Controls.Add(Me.Label1)
        Me.grpMenu.Controls.Add(Me.Label4)
        Me.grpMenu.Controls.Add(Me.Label6)
        Me.grpMenu.Controls.Add(Me.txtKode)
        Me.grpMenu.Controls.Add(Me.txtHarga)
        Me.grpMenu.Location = New System.Drawing.Point(3, 9)
        Me.grpMenu.Name = "grpMenu"
        Me.grpMenu.Size = New System.Drawing.Size(309, 92)
        Me.grpMenu.TabIndex = 59
        Me.grpMenu.TabStop = False
        Me.grpMenu.Text = "Menu"
        '
        'Label6
        '
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label6.Location = New System.Drawing.Point(11, 14)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(100, 20)
        Me.Label6.TabIndex = 32
        Me.Label6.Text = "Kode"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtKode
        '
        Me.txtKode.Location = New System.Drawing.Point(117, 13)
        Me.txtKode.MaxLength = 7
        Me.txtKode.Name = "txtKode"
        Me.txtKode.ReadOnly = True
        Me.txtKode.Size = New System.Drawing.Size(118, 20)
        Me.txtKode.TabIndex = 5
        '
        'txtHarga
        '
        Me.txtHarga.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHarga.Location = New System.Drawing.Point(117, 58)
        Me.txtHarga.MaxLength = 15
        Me.txtHarga.Multiline = True
        Me.txtHarga.Name = "txtHarga"
        Me.txtHarga.ReadOnly = True
        Me.txtHarga.Size = New System.Drawing.Size(118, 25)
        Me.txtHarga.TabIndex = 9
        '
        'lblMode
        '
        Me.lblMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMode.ForeColor = System.Drawing.Color.RoyalBlue
        Me.lblMode.Location = New System.Drawing.Point(75, 464)
        Me.lblMode.Name = "lblMode"
        Me.lblMode.Size = New System.Drawing.Size(184, 20)
        Me.lblMode.TabIndex = 44
        Me.lblMode.Text = "Mode: "
        Me.lblMode.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip1.ToolTipTitle = "Info"
        '
        'frmRecipe
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1345, 528)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel2)
        Me.Location = New System.Drawing.Point(10, 10)
        Me.Name = "frmRecipe"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Master Recipe"
        Me.Panel1.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.DGVGridChild, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpRecipe.ResumeLayout(False)
        Me.grpRecipe.PerformLayout()
        Me.grpbtnRecipe.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.DGVGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.grpMenu.ResumeLayout(False)
        Me.grpMenu.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtNama As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents txtHarga As System.Windows.Forms.TextBox
    Friend WithEvents txtKode As System.Windows.Forms.TextBox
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
    Friend WithEvents grpRecipe As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents chkToGo As System.Windows.Forms.CheckBox
    Friend WithEvents chkDineIn As System.Windows.Forms.CheckBox
    Friend WithEvents txtKdBarang As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtQty As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents grpMenu As System.Windows.Forms.GroupBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents cboCopyMenu As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents btnSaveRecipe As System.Windows.Forms.Button
    Friend WithEvents btnCopyRecipe As System.Windows.Forms.Button
    Friend WithEvents txtSatuan As System.Windows.Forms.TextBox
    Friend WithEvents cboNamaBarang As System.Windows.Forms.ComboBox
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents btnBarang As System.Windows.Forms.Button
    Friend WithEvents btnSearchRecipe As System.Windows.Forms.Button
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents lblRow As System.Windows.Forms.Label
    Friend WithEvents txtSearch As System.Windows.Forms.TextBox
    Friend WithEvents btnFilter As System.Windows.Forms.Button
    Friend WithEvents btnExport As System.Windows.Forms.Button
    Friend WithEvents btnDownload As System.Windows.Forms.Button
End Class
