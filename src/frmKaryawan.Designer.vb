<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmKaryawan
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
        Me.txtNamaKaryawan = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cboDept = New System.Windows.Forms.ComboBox()
        Me.cboJabatan = New System.Windows.Forms.ComboBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Splitter3 = New System.Windows.Forms.Splitter()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.DGVAkses = New System.Windows.Forms.DataGridView()
        Me.btnPerbarui = New System.Windows.Forms.Button()
        Me.Splitter2 = New System.Windows.Forms.Splitter()
        Me.cboAkses = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtAplikasi = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.DGVListUser = New System.Windows.Forms.DataGridView()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.lblRow = New System.Windows.Forms.Label()
        Me.txtSearch = New System.Windows.Forms.TextBox()
        Me.btnFilter = New System.Windows.Forms.Button()
        Me.btnExport = New System.Windows.Forms.Button()
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lblMode = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnEdit = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnNew = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.chkStatus = New System.Windows.Forms.CheckBox()
        Me.txtRePass = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtPass = New System.Windows.Forms.TextBox()
        Me.txtLoginid = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.Panel1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.DGVAkses, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel5.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.DGVListUser, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.Location = New System.Drawing.Point(11, 122)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 20)
        Me.Label1.TabIndex = 24
        Me.Label1.Text = "Nama Karyawan"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtNamaKaryawan
        '
        Me.txtNamaKaryawan.Location = New System.Drawing.Point(117, 121)
        Me.txtNamaKaryawan.MaxLength = 50
        Me.txtNamaKaryawan.Name = "txtNamaKaryawan"
        Me.txtNamaKaryawan.Size = New System.Drawing.Size(161, 20)
        Me.txtNamaKaryawan.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.txtNamaKaryawan, "Isi Nama Anda!")
        '
        'Label4
        '
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label4.Location = New System.Drawing.Point(11, 144)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(100, 20)
        Me.Label4.TabIndex = 28
        Me.Label4.Text = "Departemen"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label5.Location = New System.Drawing.Point(11, 166)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(100, 20)
        Me.Label5.TabIndex = 29
        Me.Label5.Text = "Jabatan"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboDept
        '
        Me.cboDept.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDept.FormattingEnabled = True
        Me.cboDept.Items.AddRange(New Object() {"", "TEAM ENTRY", "KN REWARDS"})
        Me.cboDept.Location = New System.Drawing.Point(117, 143)
        Me.cboDept.Name = "cboDept"
        Me.cboDept.Size = New System.Drawing.Size(117, 21)
        Me.cboDept.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.cboDept, "Pilih Departemen!")
        '
        'cboJabatan
        '
        Me.cboJabatan.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboJabatan.FormattingEnabled = True
        Me.cboJabatan.Items.AddRange(New Object() {"", "TEAM ENTRY", "KN REWARDS"})
        Me.cboJabatan.Location = New System.Drawing.Point(117, 165)
        Me.cboJabatan.Name = "cboJabatan"
        Me.cboJabatan.Size = New System.Drawing.Size(117, 21)
        Me.cboJabatan.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.cboJabatan, "Pilih Jabatan!")
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Panel1.Controls.Add(Me.Panel4)
        Me.Panel1.Controls.Add(Me.Panel3)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(325, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(584, 493)
        Me.Panel1.TabIndex = 32
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.Splitter3)
        Me.Panel4.Controls.Add(Me.Panel6)
        Me.Panel4.Controls.Add(Me.Panel5)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(0, 43)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(584, 450)
        Me.Panel4.TabIndex = 41
        '
        'Splitter3
        '
        Me.Splitter3.BackColor = System.Drawing.Color.Maroon
        Me.Splitter3.Dock = System.Windows.Forms.DockStyle.Right
        Me.Splitter3.Location = New System.Drawing.Point(294, 0)
        Me.Splitter3.Name = "Splitter3"
        Me.Splitter3.Size = New System.Drawing.Size(3, 450)
        Me.Splitter3.TabIndex = 40
        Me.Splitter3.TabStop = False
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.GroupBox3)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel6.Location = New System.Drawing.Point(297, 0)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(287, 450)
        Me.Panel6.TabIndex = 43
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.GroupBox4)
        Me.GroupBox3.Controls.Add(Me.btnPerbarui)
        Me.GroupBox3.Controls.Add(Me.Splitter2)
        Me.GroupBox3.Controls.Add(Me.cboAkses)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.txtAplikasi)
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox3.ForeColor = System.Drawing.SystemColors.Control
        Me.GroupBox3.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(287, 450)
        Me.GroupBox3.TabIndex = 42
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Hak Akses"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.DGVAkses)
        Me.GroupBox4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox4.ForeColor = System.Drawing.SystemColors.Control
        Me.GroupBox4.Location = New System.Drawing.Point(3, 125)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(281, 322)
        Me.GroupBox4.TabIndex = 43
        Me.GroupBox4.TabStop = False
        '
        'DGVAkses
        '
        Me.DGVAkses.AllowUserToAddRows = False
        Me.DGVAkses.AllowUserToDeleteRows = False
        Me.DGVAkses.AllowUserToResizeRows = False
        Me.DGVAkses.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGVAkses.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVAkses.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGVAkses.Location = New System.Drawing.Point(3, 16)
        Me.DGVAkses.MultiSelect = False
        Me.DGVAkses.Name = "DGVAkses"
        Me.DGVAkses.ReadOnly = True
        Me.DGVAkses.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGVAkses.Size = New System.Drawing.Size(275, 303)
        Me.DGVAkses.TabIndex = 40
        '
        'btnPerbarui
        '
        Me.btnPerbarui.BackColor = System.Drawing.SystemColors.Window
        Me.btnPerbarui.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnPerbarui.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnPerbarui.Location = New System.Drawing.Point(3, 100)
        Me.btnPerbarui.Name = "btnPerbarui"
        Me.btnPerbarui.Size = New System.Drawing.Size(281, 25)
        Me.btnPerbarui.TabIndex = 41
        Me.btnPerbarui.Text = "PERBARUI AKSES"
        Me.ToolTip1.SetToolTip(Me.btnPerbarui, "Edit data...")
        Me.btnPerbarui.UseVisualStyleBackColor = False
        '
        'Splitter2
        '
        Me.Splitter2.BackColor = System.Drawing.Color.Gold
        Me.Splitter2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter2.Location = New System.Drawing.Point(3, 97)
        Me.Splitter2.Name = "Splitter2"
        Me.Splitter2.Size = New System.Drawing.Size(281, 3)
        Me.Splitter2.TabIndex = 41
        Me.Splitter2.TabStop = False
        '
        'cboAkses
        '
        Me.cboAkses.Dock = System.Windows.Forms.DockStyle.Top
        Me.cboAkses.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAkses.FormattingEnabled = True
        Me.cboAkses.Items.AddRange(New Object() {"", "NO", "READ", "NEW", "EDIT", "FULL", "CUSTOM"})
        Me.cboAkses.Location = New System.Drawing.Point(3, 76)
        Me.cboAkses.Name = "cboAkses"
        Me.cboAkses.Size = New System.Drawing.Size(281, 21)
        Me.cboAkses.TabIndex = 45
        '
        'Label7
        '
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label7.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label7.Location = New System.Drawing.Point(3, 56)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(281, 20)
        Me.Label7.TabIndex = 46
        Me.Label7.Text = "Akses"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtAplikasi
        '
        Me.txtAplikasi.Dock = System.Windows.Forms.DockStyle.Top
        Me.txtAplikasi.Location = New System.Drawing.Point(3, 36)
        Me.txtAplikasi.MaxLength = 50
        Me.txtAplikasi.Name = "txtAplikasi"
        Me.txtAplikasi.ReadOnly = True
        Me.txtAplikasi.Size = New System.Drawing.Size(281, 20)
        Me.txtAplikasi.TabIndex = 41
        Me.ToolTip1.SetToolTip(Me.txtAplikasi, "Isi Nama Anda!")
        '
        'Label10
        '
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label10.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label10.Location = New System.Drawing.Point(3, 16)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(281, 20)
        Me.Label10.TabIndex = 47
        Me.Label10.Text = "Aplikasi"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.GroupBox2)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(584, 450)
        Me.Panel5.TabIndex = 40
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.DGVListUser)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox2.ForeColor = System.Drawing.SystemColors.Control
        Me.GroupBox2.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(584, 450)
        Me.GroupBox2.TabIndex = 43
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "List Pegawai"
        '
        'DGVListUser
        '
        Me.DGVListUser.AllowUserToAddRows = False
        Me.DGVListUser.AllowUserToDeleteRows = False
        Me.DGVListUser.AllowUserToResizeRows = False
        Me.DGVListUser.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGVListUser.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVListUser.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGVListUser.Location = New System.Drawing.Point(3, 16)
        Me.DGVListUser.MultiSelect = False
        Me.DGVListUser.Name = "DGVListUser"
        Me.DGVListUser.ReadOnly = True
        Me.DGVListUser.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGVListUser.Size = New System.Drawing.Size(578, 431)
        Me.DGVListUser.TabIndex = 39
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Panel7)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(584, 43)
        Me.Panel3.TabIndex = 40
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
        Me.Splitter1.Size = New System.Drawing.Size(3, 489)
        Me.Splitter1.TabIndex = 20
        Me.Splitter1.TabStop = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.PaleTurquoise
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.lblMode)
        Me.Panel2.Controls.Add(Me.Splitter1)
        Me.Panel2.Controls.Add(Me.GroupBox1)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.chkStatus)
        Me.Panel2.Controls.Add(Me.txtRePass)
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Controls.Add(Me.txtPass)
        Me.Panel2.Controls.Add(Me.txtLoginid)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.cboJabatan)
        Me.Panel2.Controls.Add(Me.txtNamaKaryawan)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.cboDept)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(325, 493)
        Me.Panel2.TabIndex = 33
        '
        'lblMode
        '
        Me.lblMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMode.ForeColor = System.Drawing.Color.RoyalBlue
        Me.lblMode.Location = New System.Drawing.Point(82, 284)
        Me.lblMode.Name = "lblMode"
        Me.lblMode.Size = New System.Drawing.Size(147, 20)
        Me.lblMode.TabIndex = 44
        Me.lblMode.Text = "Mode: "
        Me.lblMode.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        'Label3
        '
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label3.Location = New System.Drawing.Point(11, 234)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(100, 20)
        Me.Label3.TabIndex = 41
        Me.Label3.Text = "Status"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkStatus
        '
        Me.chkStatus.AutoSize = True
        Me.chkStatus.Location = New System.Drawing.Point(117, 238)
        Me.chkStatus.Name = "chkStatus"
        Me.chkStatus.Size = New System.Drawing.Size(56, 17)
        Me.chkStatus.TabIndex = 11
        Me.chkStatus.Text = "Active"
        Me.chkStatus.UseVisualStyleBackColor = True
        '
        'txtRePass
        '
        Me.txtRePass.Location = New System.Drawing.Point(117, 212)
        Me.txtRePass.MaxLength = 5
        Me.txtRePass.Name = "txtRePass"
        Me.txtRePass.Size = New System.Drawing.Size(100, 20)
        Me.txtRePass.TabIndex = 10
        Me.ToolTip1.SetToolTip(Me.txtRePass, "Ulangi Password!")
        Me.txtRePass.UseSystemPasswordChar = True
        '
        'Label9
        '
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label9.Location = New System.Drawing.Point(11, 211)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(100, 20)
        Me.Label9.TabIndex = 37
        Me.Label9.Text = "Retype Password"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtPass
        '
        Me.txtPass.Location = New System.Drawing.Point(117, 189)
        Me.txtPass.MaxLength = 5
        Me.txtPass.Name = "txtPass"
        Me.txtPass.Size = New System.Drawing.Size(100, 20)
        Me.txtPass.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me.txtPass, "isi Password 5 digit!")
        Me.txtPass.UseSystemPasswordChar = True
        '
        'txtLoginid
        '
        Me.txtLoginid.Location = New System.Drawing.Point(117, 99)
        Me.txtLoginid.MaxLength = 3
        Me.txtLoginid.Name = "txtLoginid"
        Me.txtLoginid.Size = New System.Drawing.Size(54, 20)
        Me.txtLoginid.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.txtLoginid, "ID Login Harus Angka!!!")
        '
        'Label8
        '
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label8.Location = New System.Drawing.Point(11, 188)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(100, 20)
        Me.Label8.TabIndex = 34
        Me.Label8.Text = "Password"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label6.Location = New System.Drawing.Point(11, 100)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(100, 20)
        Me.Label6.TabIndex = 32
        Me.Label6.Text = "Login ID"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip1.ToolTipTitle = "Info"
        '
        'frmKaryawan
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(909, 493)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel2)
        Me.Location = New System.Drawing.Point(10, 10)
        Me.Name = "frmKaryawan"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Master Karyawan"
        Me.Panel1.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        CType(Me.DGVAkses, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.DGVListUser, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As Label
    Friend WithEvents txtNamaKaryawan As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents cboDept As ComboBox
    Friend WithEvents cboJabatan As ComboBox
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents txtRePass As TextBox
    Friend WithEvents Label9 As Label
    Friend WithEvents txtPass As TextBox
    Friend WithEvents txtLoginid As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents btnNew As Button
    Friend WithEvents Splitter1 As Splitter
    Friend WithEvents DGVListUser As DataGridView
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents Label3 As Label
    Friend WithEvents chkStatus As CheckBox
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents btnDelete As Button
    Friend WithEvents btnEdit As Button
    Friend WithEvents btnSave As Button
    Friend WithEvents Panel4 As Panel
    Friend WithEvents Panel3 As Panel
    Friend WithEvents lblMode As Label
    Friend WithEvents SaveFileDialog1 As SaveFileDialog
    Friend WithEvents Panel5 As Panel
    Friend WithEvents Panel6 As Panel
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents GroupBox4 As GroupBox
    Friend WithEvents DGVAkses As DataGridView
    Friend WithEvents btnPerbarui As Button
    Friend WithEvents Splitter2 As Splitter
    Friend WithEvents cboAkses As ComboBox
    Friend WithEvents Label7 As Label
    Friend WithEvents txtAplikasi As TextBox
    Friend WithEvents Label10 As Label
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents Splitter3 As Splitter
    Friend WithEvents Panel7 As Panel
    Friend WithEvents lblRow As Label
    Friend WithEvents txtSearch As TextBox
    Friend WithEvents btnFilter As Button
    Friend WithEvents btnExport As Button
End Class
