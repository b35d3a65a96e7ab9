<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMasterProduksi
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
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.DGVGrid = New System.Windows.Forms.DataGridView()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.GroupBahan = New System.Windows.Forms.GroupBox()
        Me.DGVGridBahan = New System.Windows.Forms.DataGridView()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.lblSatuanBahan = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtQtyBahan = New System.Windows.Forms.TextBox()
        Me.txtNmBrgBahan = New System.Windows.Forms.TextBox()
        Me.btnBrgBahan = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtKdBrgBahan = New System.Windows.Forms.TextBox()
        Me.btnNewBahan = New System.Windows.Forms.Button()
        Me.btnDeleteBahan = New System.Windows.Forms.Button()
        Me.btnEditBahan = New System.Windows.Forms.Button()
        Me.btnAddBahan = New System.Windows.Forms.Button()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.GroupHasil = New System.Windows.Forms.GroupBox()
        Me.DGVGridHasil = New System.Windows.Forms.DataGridView()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.lblSatuanHasil = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtQtyHasil = New System.Windows.Forms.TextBox()
        Me.txtNmBrgHasil = New System.Windows.Forms.TextBox()
        Me.btnBrgHasil = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtKdBrgHasil = New System.Windows.Forms.TextBox()
        Me.btnNewHasil = New System.Windows.Forms.Button()
        Me.btnDeleteHasil = New System.Windows.Forms.Button()
        Me.btnEditHasil = New System.Windows.Forms.Button()
        Me.btnAddHasil = New System.Windows.Forms.Button()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.lblRow = New System.Windows.Forms.Label()
        Me.txtSearch = New System.Windows.Forms.TextBox()
        Me.btnFilter = New System.Windows.Forms.Button()
        Me.btnExport = New System.Windows.Forms.Button()
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.txtKeterangan = New System.Windows.Forms.RichTextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.bitCK = New System.Windows.Forms.CheckBox()
        Me.bitAktif = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnEdit = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnNew = New System.Windows.Forms.Button()
        Me.txtKode = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.Panel1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.DGVGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel8.SuspendLayout()
        Me.GroupBahan.SuspendLayout()
        CType(Me.DGVGridBahan, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.GroupHasil.SuspendLayout()
        CType(Me.DGVGridHasil, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.Location = New System.Drawing.Point(11, 123)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 20)
        Me.Label1.TabIndex = 24
        Me.Label1.Text = "Nama Produksi"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtNama
        '
        Me.txtNama.Location = New System.Drawing.Point(117, 122)
        Me.txtNama.MaxLength = 50
        Me.txtNama.Name = "txtNama"
        Me.txtNama.Size = New System.Drawing.Size(190, 20)
        Me.txtNama.TabIndex = 6
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Panel1.Controls.Add(Me.Panel4)
        Me.Panel1.Controls.Add(Me.Panel3)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(325, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(697, 493)
        Me.Panel1.TabIndex = 32
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.Panel6)
        Me.Panel4.Controls.Add(Me.Panel5)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(0, 43)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(697, 450)
        Me.Panel4.TabIndex = 41
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.GroupBox2)
        Me.Panel6.Controls.Add(Me.Panel8)
        Me.Panel6.Controls.Add(Me.Panel7)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel6.Location = New System.Drawing.Point(0, 0)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(697, 450)
        Me.Panel6.TabIndex = 43
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.DGVGrid)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox2.ForeColor = System.Drawing.Color.Yellow
        Me.GroupBox2.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(697, 150)
        Me.GroupBox2.TabIndex = 41
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "List Produksi"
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
        Me.DGVGrid.Size = New System.Drawing.Size(691, 131)
        Me.DGVGrid.TabIndex = 39
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.GroupBahan)
        Me.Panel8.Controls.Add(Me.GroupBox3)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel8.Location = New System.Drawing.Point(0, 150)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(697, 150)
        Me.Panel8.TabIndex = 1
        '
        'GroupBahan
        '
        Me.GroupBahan.Controls.Add(Me.DGVGridBahan)
        Me.GroupBahan.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBahan.ForeColor = System.Drawing.Color.Yellow
        Me.GroupBahan.Location = New System.Drawing.Point(319, 0)
        Me.GroupBahan.Name = "GroupBahan"
        Me.GroupBahan.Size = New System.Drawing.Size(378, 150)
        Me.GroupBahan.TabIndex = 40
        Me.GroupBahan.TabStop = False
        Me.GroupBahan.Text = "Bahan Baku"
        '
        'DGVGridBahan
        '
        Me.DGVGridBahan.AllowUserToAddRows = False
        Me.DGVGridBahan.AllowUserToDeleteRows = False
        Me.DGVGridBahan.AllowUserToResizeRows = False
        Me.DGVGridBahan.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DGVGridBahan.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGVGridBahan.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVGridBahan.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGVGridBahan.Location = New System.Drawing.Point(3, 16)
        Me.DGVGridBahan.MultiSelect = False
        Me.DGVGridBahan.Name = "DGVGridBahan"
        Me.DGVGridBahan.ReadOnly = True
        Me.DGVGridBahan.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGVGridBahan.Size = New System.Drawing.Size(372, 131)
        Me.DGVGridBahan.TabIndex = 39
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.lblSatuanBahan)
        Me.GroupBox3.Controls.Add(Me.Label22)
        Me.GroupBox3.Controls.Add(Me.txtQtyBahan)
        Me.GroupBox3.Controls.Add(Me.txtNmBrgBahan)
        Me.GroupBox3.Controls.Add(Me.btnBrgBahan)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.txtKdBrgBahan)
        Me.GroupBox3.Controls.Add(Me.btnNewBahan)
        Me.GroupBox3.Controls.Add(Me.btnDeleteBahan)
        Me.GroupBox3.Controls.Add(Me.btnEditBahan)
        Me.GroupBox3.Controls.Add(Me.btnAddBahan)
        Me.GroupBox3.Dock = System.Windows.Forms.DockStyle.Left
        Me.GroupBox3.ForeColor = System.Drawing.Color.Yellow
        Me.GroupBox3.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(319, 150)
        Me.GroupBox3.TabIndex = 41
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Detail Bahan Baku"
        '
        'lblSatuanBahan
        '
        Me.lblSatuanBahan.AutoSize = True
        Me.lblSatuanBahan.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSatuanBahan.ForeColor = System.Drawing.Color.White
        Me.lblSatuanBahan.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblSatuanBahan.Location = New System.Drawing.Point(133, 70)
        Me.lblSatuanBahan.Name = "lblSatuanBahan"
        Me.lblSatuanBahan.Size = New System.Drawing.Size(0, 15)
        Me.lblSatuanBahan.TabIndex = 102
        Me.lblSatuanBahan.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label22
        '
        Me.Label22.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label22.ForeColor = System.Drawing.Color.White
        Me.Label22.Location = New System.Drawing.Point(6, 67)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(37, 20)
        Me.Label22.TabIndex = 101
        Me.Label22.Text = "Qty"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtQtyBahan
        '
        Me.txtQtyBahan.Location = New System.Drawing.Point(45, 68)
        Me.txtQtyBahan.Name = "txtQtyBahan"
        Me.txtQtyBahan.Size = New System.Drawing.Size(78, 20)
        Me.txtQtyBahan.TabIndex = 100
        Me.txtQtyBahan.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtNmBrgBahan
        '
        Me.txtNmBrgBahan.Location = New System.Drawing.Point(45, 44)
        Me.txtNmBrgBahan.Name = "txtNmBrgBahan"
        Me.txtNmBrgBahan.ReadOnly = True
        Me.txtNmBrgBahan.Size = New System.Drawing.Size(199, 20)
        Me.txtNmBrgBahan.TabIndex = 99
        '
        'btnBrgBahan
        '
        Me.btnBrgBahan.Image = My.Resources.Resources.magnifier
        Me.btnBrgBahan.Location = New System.Drawing.Point(119, 19)
        Me.btnBrgBahan.Name = "btnBrgBahan"
        Me.btnBrgBahan.Size = New System.Drawing.Size(28, 23)
        Me.btnBrgBahan.TabIndex = 98
        Me.btnBrgBahan.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(6, 20)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(37, 20)
        Me.Label3.TabIndex = 97
        Me.Label3.Text = "Kode"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(6, 44)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(37, 20)
        Me.Label4.TabIndex = 96
        Me.Label4.Text = "Nama"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtKdBrgBahan
        '
        Me.txtKdBrgBahan.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtKdBrgBahan.Location = New System.Drawing.Point(45, 20)
        Me.txtKdBrgBahan.MaxLength = 7
        Me.txtKdBrgBahan.Name = "txtKdBrgBahan"
        Me.txtKdBrgBahan.ReadOnly = True
        Me.txtKdBrgBahan.Size = New System.Drawing.Size(71, 20)
        Me.txtKdBrgBahan.TabIndex = 95
        Me.txtKdBrgBahan.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnNewBahan
        '
        Me.btnNewBahan.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnNewBahan.Image = My.Resources.Resources.rename
        Me.btnNewBahan.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnNewBahan.Location = New System.Drawing.Point(250, 15)
        Me.btnNewBahan.Name = "btnNewBahan"
        Me.btnNewBahan.Size = New System.Drawing.Size(61, 30)
        Me.btnNewBahan.TabIndex = 67
        Me.btnNewBahan.Text = "New"
        Me.btnNewBahan.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnNewBahan.UseVisualStyleBackColor = True
        '
        'btnDeleteBahan
        '
        Me.btnDeleteBahan.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnDeleteBahan.Image = My.Resources.Resources.edit_remove
        Me.btnDeleteBahan.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDeleteBahan.Location = New System.Drawing.Point(250, 111)
        Me.btnDeleteBahan.Name = "btnDeleteBahan"
        Me.btnDeleteBahan.Size = New System.Drawing.Size(61, 30)
        Me.btnDeleteBahan.TabIndex = 66
        Me.btnDeleteBahan.Text = "Delete"
        Me.btnDeleteBahan.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnDeleteBahan.UseVisualStyleBackColor = True
        '
        'btnEditBahan
        '
        Me.btnEditBahan.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnEditBahan.Image = My.Resources.Resources.edit24
        Me.btnEditBahan.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnEditBahan.Location = New System.Drawing.Point(250, 79)
        Me.btnEditBahan.Name = "btnEditBahan"
        Me.btnEditBahan.Size = New System.Drawing.Size(61, 30)
        Me.btnEditBahan.TabIndex = 65
        Me.btnEditBahan.Text = "Edit"
        Me.btnEditBahan.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnEditBahan.UseVisualStyleBackColor = True
        '
        'btnAddBahan
        '
        Me.btnAddBahan.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnAddBahan.Image = My.Resources.Resources.edit_add
        Me.btnAddBahan.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAddBahan.Location = New System.Drawing.Point(250, 47)
        Me.btnAddBahan.Name = "btnAddBahan"
        Me.btnAddBahan.Size = New System.Drawing.Size(61, 30)
        Me.btnAddBahan.TabIndex = 64
        Me.btnAddBahan.Text = "Save"
        Me.btnAddBahan.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAddBahan.UseVisualStyleBackColor = True
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.GroupHasil)
        Me.Panel7.Controls.Add(Me.GroupBox4)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel7.Location = New System.Drawing.Point(0, 300)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(697, 150)
        Me.Panel7.TabIndex = 0
        '
        'GroupHasil
        '
        Me.GroupHasil.Controls.Add(Me.DGVGridHasil)
        Me.GroupHasil.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupHasil.ForeColor = System.Drawing.Color.Yellow
        Me.GroupHasil.Location = New System.Drawing.Point(319, 0)
        Me.GroupHasil.Name = "GroupHasil"
        Me.GroupHasil.Size = New System.Drawing.Size(378, 150)
        Me.GroupHasil.TabIndex = 41
        Me.GroupHasil.TabStop = False
        Me.GroupHasil.Text = "Hasil Produksi"
        '
        'DGVGridHasil
        '
        Me.DGVGridHasil.AllowUserToAddRows = False
        Me.DGVGridHasil.AllowUserToDeleteRows = False
        Me.DGVGridHasil.AllowUserToResizeRows = False
        Me.DGVGridHasil.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DGVGridHasil.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGVGridHasil.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVGridHasil.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGVGridHasil.Location = New System.Drawing.Point(3, 16)
        Me.DGVGridHasil.MultiSelect = False
        Me.DGVGridHasil.Name = "DGVGridHasil"
        Me.DGVGridHasil.ReadOnly = True
        Me.DGVGridHasil.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGVGridHasil.Size = New System.Drawing.Size(372, 131)
        Me.DGVGridHasil.TabIndex = 39
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.lblSatuanHasil)
        Me.GroupBox4.Controls.Add(Me.Label5)
        Me.GroupBox4.Controls.Add(Me.txtQtyHasil)
        Me.GroupBox4.Controls.Add(Me.txtNmBrgHasil)
        Me.GroupBox4.Controls.Add(Me.btnBrgHasil)
        Me.GroupBox4.Controls.Add(Me.Label8)
        Me.GroupBox4.Controls.Add(Me.Label9)
        Me.GroupBox4.Controls.Add(Me.txtKdBrgHasil)
        Me.GroupBox4.Controls.Add(Me.btnNewHasil)
        Me.GroupBox4.Controls.Add(Me.btnDeleteHasil)
        Me.GroupBox4.Controls.Add(Me.btnEditHasil)
        Me.GroupBox4.Controls.Add(Me.btnAddHasil)
        Me.GroupBox4.Dock = System.Windows.Forms.DockStyle.Left
        Me.GroupBox4.ForeColor = System.Drawing.Color.Yellow
        Me.GroupBox4.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(319, 150)
        Me.GroupBox4.TabIndex = 42
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Detail Hasil"
        '
        'lblSatuanHasil
        '
        Me.lblSatuanHasil.AutoSize = True
        Me.lblSatuanHasil.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSatuanHasil.ForeColor = System.Drawing.Color.White
        Me.lblSatuanHasil.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblSatuanHasil.Location = New System.Drawing.Point(140, 67)
        Me.lblSatuanHasil.Name = "lblSatuanHasil"
        Me.lblSatuanHasil.Size = New System.Drawing.Size(0, 15)
        Me.lblSatuanHasil.TabIndex = 109
        Me.lblSatuanHasil.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(6, 63)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(46, 20)
        Me.Label5.TabIndex = 108
        Me.Label5.Text = "Min Qty"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtQtyHasil
        '
        Me.txtQtyHasil.Location = New System.Drawing.Point(55, 63)
        Me.txtQtyHasil.Name = "txtQtyHasil"
        Me.txtQtyHasil.Size = New System.Drawing.Size(78, 20)
        Me.txtQtyHasil.TabIndex = 107
        Me.txtQtyHasil.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtNmBrgHasil
        '
        Me.txtNmBrgHasil.Location = New System.Drawing.Point(45, 40)
        Me.txtNmBrgHasil.Name = "txtNmBrgHasil"
        Me.txtNmBrgHasil.ReadOnly = True
        Me.txtNmBrgHasil.Size = New System.Drawing.Size(199, 20)
        Me.txtNmBrgHasil.TabIndex = 106
        '
        'btnBrgHasil
        '
        Me.btnBrgHasil.Image = My.Resources.Resources.magnifier
        Me.btnBrgHasil.Location = New System.Drawing.Point(119, 15)
        Me.btnBrgHasil.Name = "btnBrgHasil"
        Me.btnBrgHasil.Size = New System.Drawing.Size(28, 23)
        Me.btnBrgHasil.TabIndex = 105
        Me.btnBrgHasil.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(6, 16)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(37, 20)
        Me.Label8.TabIndex = 104
        Me.Label8.Text = "Kode"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(6, 40)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(37, 20)
        Me.Label9.TabIndex = 103
        Me.Label9.Text = "Nama"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtKdBrgHasil
        '
        Me.txtKdBrgHasil.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtKdBrgHasil.Location = New System.Drawing.Point(45, 16)
        Me.txtKdBrgHasil.MaxLength = 7
        Me.txtKdBrgHasil.Name = "txtKdBrgHasil"
        Me.txtKdBrgHasil.ReadOnly = True
        Me.txtKdBrgHasil.Size = New System.Drawing.Size(71, 20)
        Me.txtKdBrgHasil.TabIndex = 102
        Me.txtKdBrgHasil.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnNewHasil
        '
        Me.btnNewHasil.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnNewHasil.Image = My.Resources.Resources.rename
        Me.btnNewHasil.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnNewHasil.Location = New System.Drawing.Point(250, 17)
        Me.btnNewHasil.Name = "btnNewHasil"
        Me.btnNewHasil.Size = New System.Drawing.Size(61, 30)
        Me.btnNewHasil.TabIndex = 70
        Me.btnNewHasil.Text = "New"
        Me.btnNewHasil.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnNewHasil.UseVisualStyleBackColor = True
        '
        'btnDeleteHasil
        '
        Me.btnDeleteHasil.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnDeleteHasil.Image = My.Resources.Resources.edit_remove
        Me.btnDeleteHasil.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDeleteHasil.Location = New System.Drawing.Point(250, 114)
        Me.btnDeleteHasil.Name = "btnDeleteHasil"
        Me.btnDeleteHasil.Size = New System.Drawing.Size(61, 30)
        Me.btnDeleteHasil.TabIndex = 69
        Me.btnDeleteHasil.Text = "Delete"
        Me.btnDeleteHasil.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnDeleteHasil.UseVisualStyleBackColor = True
        '
        'btnEditHasil
        '
        Me.btnEditHasil.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnEditHasil.Image = My.Resources.Resources.edit24
        Me.btnEditHasil.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnEditHasil.Location = New System.Drawing.Point(250, 81)
        Me.btnEditHasil.Name = "btnEditHasil"
        Me.btnEditHasil.Size = New System.Drawing.Size(61, 30)
        Me.btnEditHasil.TabIndex = 68
        Me.btnEditHasil.Text = "Edit"
        Me.btnEditHasil.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnEditHasil.UseVisualStyleBackColor = True
        '
        'btnAddHasil
        '
        Me.btnAddHasil.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnAddHasil.Image = My.Resources.Resources.edit_add
        Me.btnAddHasil.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAddHasil.Location = New System.Drawing.Point(250, 49)
        Me.btnAddHasil.Name = "btnAddHasil"
        Me.btnAddHasil.Size = New System.Drawing.Size(61, 30)
        Me.btnAddHasil.TabIndex = 67
        Me.btnAddHasil.Text = "Save"
        Me.btnAddHasil.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAddHasil.UseVisualStyleBackColor = True
        '
        'Panel5
        '
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(697, 450)
        Me.Panel5.TabIndex = 42
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Panel9)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(697, 43)
        Me.Panel3.TabIndex = 40
        '
        'Panel9
        '
        Me.Panel9.BackColor = System.Drawing.SystemColors.Control
        Me.Panel9.Controls.Add(Me.lblRow)
        Me.Panel9.Controls.Add(Me.txtSearch)
        Me.Panel9.Controls.Add(Me.btnFilter)
        Me.Panel9.Controls.Add(Me.btnExport)
        Me.Panel9.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel9.Location = New System.Drawing.Point(0, 0)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(339, 43)
        Me.Panel9.TabIndex = 41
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
        Me.Splitter1.Size = New System.Drawing.Size(3, 489)
        Me.Splitter1.TabIndex = 20
        Me.Splitter1.TabStop = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.PaleTurquoise
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.txtKeterangan)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.bitCK)
        Me.Panel2.Controls.Add(Me.bitAktif)
        Me.Panel2.Controls.Add(Me.Splitter1)
        Me.Panel2.Controls.Add(Me.GroupBox1)
        Me.Panel2.Controls.Add(Me.txtKode)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.txtNama)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(325, 493)
        Me.Panel2.TabIndex = 33
        '
        'txtKeterangan
        '
        Me.txtKeterangan.Location = New System.Drawing.Point(117, 185)
        Me.txtKeterangan.MaxLength = 150
        Me.txtKeterangan.Name = "txtKeterangan"
        Me.txtKeterangan.Size = New System.Drawing.Size(190, 62)
        Me.txtKeterangan.TabIndex = 53
        Me.txtKeterangan.Text = ""
        '
        'Label7
        '
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label7.Location = New System.Drawing.Point(11, 185)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(100, 20)
        Me.Label7.TabIndex = 52
        Me.Label7.Text = "Keterangan"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'bitCK
        '
        Me.bitCK.AutoSize = True
        Me.bitCK.Location = New System.Drawing.Point(118, 165)
        Me.bitCK.Name = "bitCK"
        Me.bitCK.Size = New System.Drawing.Size(98, 17)
        Me.bitCK.TabIndex = 51
        Me.bitCK.Text = "Central Kitchen"
        Me.bitCK.UseVisualStyleBackColor = True
        '
        'bitAktif
        '
        Me.bitAktif.AutoSize = True
        Me.bitAktif.Location = New System.Drawing.Point(118, 146)
        Me.bitAktif.Name = "bitAktif"
        Me.bitAktif.Size = New System.Drawing.Size(56, 17)
        Me.bitAktif.TabIndex = 50
        Me.bitAktif.Text = "Active"
        Me.bitAktif.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnDelete)
        Me.GroupBox1.Controls.Add(Me.btnEdit)
        Me.GroupBox1.Controls.Add(Me.btnSave)
        Me.GroupBox1.Controls.Add(Me.btnNew)
        Me.GroupBox1.Location = New System.Drawing.Point(10, 10)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(297, 73)
        Me.GroupBox1.TabIndex = 43
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Command"
        '
        'btnDelete
        '
        Me.btnDelete.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnDelete.Image = My.Resources.Resources.editdelete
        Me.btnDelete.Location = New System.Drawing.Point(219, 16)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(72, 54)
        Me.btnDelete.TabIndex = 4
        Me.btnDelete.Text = "Delete"
        Me.btnDelete.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.btnDelete, "Delete data...")
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'btnEdit
        '
        Me.btnEdit.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnEdit.Image = My.Resources.Resources.edit24
        Me.btnEdit.Location = New System.Drawing.Point(147, 16)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(72, 54)
        Me.btnEdit.TabIndex = 3
        Me.btnEdit.Text = "Edit"
        Me.btnEdit.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.btnEdit, "Edit data...")
        Me.btnEdit.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnSave.Image = My.Resources.Resources.filesave
        Me.btnSave.Location = New System.Drawing.Point(75, 16)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(72, 54)
        Me.btnSave.TabIndex = 2
        Me.btnSave.Text = "Save"
        Me.btnSave.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.btnSave, "Simpan data...")
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnNew
        '
        Me.btnNew.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnNew.Image = My.Resources.Resources.edit_add
        Me.btnNew.Location = New System.Drawing.Point(3, 16)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(72, 54)
        Me.btnNew.TabIndex = 1
        Me.btnNew.Text = "New"
        Me.btnNew.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.btnNew, "New data...")
        Me.btnNew.UseVisualStyleBackColor = True
        '
        'txtKode
        '
        Me.txtKode.Enabled = False
        Me.txtKode.Location = New System.Drawing.Point(117, 99)
        Me.txtKode.MaxLength = 7
        Me.txtKode.Name = "txtKode"
        Me.txtKode.ReadOnly = True
        Me.txtKode.Size = New System.Drawing.Size(72, 20)
        Me.txtKode.TabIndex = 5
        '
        'Label6
        '
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label6.Location = New System.Drawing.Point(11, 100)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(100, 20)
        Me.Label6.TabIndex = 32
        Me.Label6.Text = "No Produksi"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip1.ToolTipTitle = "Info"
        '
        'frmMasterProduksi
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1022, 493)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel2)
        Me.Location = New System.Drawing.Point(10, 10)
        Me.Name = "frmMasterProduksi"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Master Produksi"
        Me.Panel1.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.DGVGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel8.ResumeLayout(False)
        Me.GroupBahan.ResumeLayout(False)
        CType(Me.DGVGridBahan, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.GroupHasil.ResumeLayout(False)
        CType(Me.DGVGridHasil, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtNama As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents txtKode As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents btnNew As System.Windows.Forms.Button
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents DGVGridBahan As System.Windows.Forms.DataGridView
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents GroupHasil As System.Windows.Forms.GroupBox
    Friend WithEvents DGVGridHasil As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBahan As System.Windows.Forms.GroupBox
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents btnAddBahan As System.Windows.Forms.Button
    Friend WithEvents bitCK As System.Windows.Forms.CheckBox
    Friend WithEvents bitAktif As System.Windows.Forms.CheckBox
    Friend WithEvents txtKeterangan As System.Windows.Forms.RichTextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents DGVGrid As System.Windows.Forms.DataGridView
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents btnDeleteBahan As System.Windows.Forms.Button
    Friend WithEvents btnEditBahan As System.Windows.Forms.Button
    Friend WithEvents btnDeleteHasil As System.Windows.Forms.Button
    Friend WithEvents btnEditHasil As System.Windows.Forms.Button
    Friend WithEvents btnAddHasil As System.Windows.Forms.Button
    Friend WithEvents btnNewBahan As System.Windows.Forms.Button
    Friend WithEvents btnNewHasil As System.Windows.Forms.Button
    Friend WithEvents txtNmBrgBahan As System.Windows.Forms.TextBox
    Friend WithEvents btnBrgBahan As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtKdBrgBahan As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txtQtyBahan As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtQtyHasil As System.Windows.Forms.TextBox
    Friend WithEvents txtNmBrgHasil As System.Windows.Forms.TextBox
    Friend WithEvents btnBrgHasil As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtKdBrgHasil As System.Windows.Forms.TextBox
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents lblSatuanBahan As System.Windows.Forms.Label
    Friend WithEvents lblSatuanHasil As System.Windows.Forms.Label
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents lblRow As System.Windows.Forms.Label
    Friend WithEvents txtSearch As System.Windows.Forms.TextBox
    Friend WithEvents btnFilter As System.Windows.Forms.Button
    Friend WithEvents btnExport As System.Windows.Forms.Button
End Class
