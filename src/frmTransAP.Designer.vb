<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTransAP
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
        Me.DGVGridChild = New System.Windows.Forms.DataGridView()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.txtSisaBayar = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtDP = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtTagihan = New System.Windows.Forms.TextBox()
        Me.dtTempo = New System.Windows.Forms.DateTimePicker()
        Me.grpbtnRecipe = New System.Windows.Forms.GroupBox()
        Me.btnNew = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.txtNoINV = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.dtINV = New System.Windows.Forms.DateTimePicker()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.btnINV = New System.Windows.Forms.Button()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.DGVGrid = New System.Windows.Forms.DataGridView()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.txtTotalTagihan = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.lblTotal = New System.Windows.Forms.Label()
        Me.txtTotalPayment = New System.Windows.Forms.TextBox()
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
        Me.chkBayar = New System.Windows.Forms.CheckBox()
        Me.grpItem = New System.Windows.Forms.GroupBox()
        Me.lblOutlet = New System.Windows.Forms.Label()
        Me.txtOutletID = New System.Windows.Forms.TextBox()
        Me.txtOutletName = New System.Windows.Forms.TextBox()
        Me.btnOutlet = New System.Windows.Forms.Button()
        Me.btnCopyTagihan = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtNmACC = New System.Windows.Forms.TextBox()
        Me.dtTglBayar = New System.Windows.Forms.DateTimePicker()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.btnACC = New System.Windows.Forms.Button()
        Me.txtNilaiBayar = New System.Windows.Forms.TextBox()
        Me.lblTotalBrg = New System.Windows.Forms.Label()
        Me.lblNoPO = New System.Windows.Forms.Label()
        Me.txtNoACC = New System.Windows.Forms.TextBox()
        Me.lblSatuan3 = New System.Windows.Forms.Label()
        Me.lblSatuan1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtNoMIB = New System.Windows.Forms.TextBox()
        Me.grpHeader = New System.Windows.Forms.GroupBox()
        Me.lblStatusPO = New System.Windows.Forms.Label()
        Me.txtSupplierID = New System.Windows.Forms.TextBox()
        Me.txtSupplierName = New System.Windows.Forms.TextBox()
        Me.btnSupplier = New System.Windows.Forms.Button()
        Me.txtKeterangan = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.dtTglAP = New System.Windows.Forms.DateTimePicker()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.grpbtnMenu = New System.Windows.Forms.GroupBox()
        Me.btnEditINV = New System.Windows.Forms.Button()
        Me.btnSaveAP = New System.Windows.Forms.Button()
        Me.btnNewINV = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtNoAP = New System.Windows.Forms.TextBox()
        Me.lblMode = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.Panel1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.DGVGridChild, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.grpbtnRecipe.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.DGVGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel7.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.grpItem.SuspendLayout()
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
        Me.Label1.Text = "Tanggal AP"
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
        Me.Panel6.Size = New System.Drawing.Size(865, 286)
        Me.Panel6.TabIndex = 1
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.DGVGridChild)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Right
        Me.GroupBox1.Location = New System.Drawing.Point(290, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(575, 286)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Detail Faktur/Invoice"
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
        Me.DGVGridChild.Size = New System.Drawing.Size(569, 267)
        Me.DGVGridChild.TabIndex = 40
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.GroupBox3.Controls.Add(Me.txtSisaBayar)
        Me.GroupBox3.Controls.Add(Me.Label12)
        Me.GroupBox3.Controls.Add(Me.txtDP)
        Me.GroupBox3.Controls.Add(Me.Label19)
        Me.GroupBox3.Controls.Add(Me.txtTagihan)
        Me.GroupBox3.Controls.Add(Me.dtTempo)
        Me.GroupBox3.Controls.Add(Me.grpbtnRecipe)
        Me.GroupBox3.Controls.Add(Me.txtNoINV)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Controls.Add(Me.dtINV)
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.btnINV)
        Me.GroupBox3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox3.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(865, 286)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Add Faktur/Invoice"
        '
        'txtSisaBayar
        '
        Me.txtSisaBayar.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSisaBayar.Location = New System.Drawing.Point(95, 145)
        Me.txtSisaBayar.Name = "txtSisaBayar"
        Me.txtSisaBayar.ReadOnly = True
        Me.txtSisaBayar.Size = New System.Drawing.Size(122, 21)
        Me.txtSisaBayar.TabIndex = 95
        Me.txtSisaBayar.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label12
        '
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(8, 145)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(81, 20)
        Me.Label12.TabIndex = 94
        Me.Label12.Text = "Sisa Tagihan"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDP
        '
        Me.txtDP.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDP.Location = New System.Drawing.Point(94, 94)
        Me.txtDP.Name = "txtDP"
        Me.txtDP.ReadOnly = True
        Me.txtDP.Size = New System.Drawing.Size(122, 21)
        Me.txtDP.TabIndex = 114
        Me.txtDP.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtDP.Visible = False
        '
        'Label19
        '
        Me.Label19.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.Location = New System.Drawing.Point(7, 94)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(81, 20)
        Me.Label19.TabIndex = 113
        Me.Label19.Text = "DP"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label19.Visible = False
        '
        'txtTagihan
        '
        Me.txtTagihan.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTagihan.Location = New System.Drawing.Point(94, 118)
        Me.txtTagihan.Name = "txtTagihan"
        Me.txtTagihan.ReadOnly = True
        Me.txtTagihan.Size = New System.Drawing.Size(122, 21)
        Me.txtTagihan.TabIndex = 93
        Me.txtTagihan.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'dtTempo
        '
        Me.dtTempo.CustomFormat = "dd-MM-yyyy"
        Me.dtTempo.Enabled = False
        Me.dtTempo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtTempo.Location = New System.Drawing.Point(94, 72)
        Me.dtTempo.MaxDate = New Date(2100, 12, 31, 0, 0, 0, 0)
        Me.dtTempo.MinDate = New Date(2020, 1, 1, 0, 0, 0, 0)
        Me.dtTempo.Name = "dtTempo"
        Me.dtTempo.Size = New System.Drawing.Size(89, 20)
        Me.dtTempo.TabIndex = 112
        '
        'grpbtnRecipe
        '
        Me.grpbtnRecipe.Controls.Add(Me.btnNew)
        Me.grpbtnRecipe.Controls.Add(Me.btnDelete)
        Me.grpbtnRecipe.Controls.Add(Me.btnAdd)
        Me.grpbtnRecipe.Location = New System.Drawing.Point(8, 182)
        Me.grpbtnRecipe.Name = "grpbtnRecipe"
        Me.grpbtnRecipe.Size = New System.Drawing.Size(279, 73)
        Me.grpbtnRecipe.TabIndex = 108
        Me.grpbtnRecipe.TabStop = False
        Me.grpbtnRecipe.Text = "Item Command"
        '
        'btnNew
        '
        Me.btnNew.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnNew.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold)
        Me.btnNew.Image = My.Resources.Resources.editcopy
        Me.btnNew.Location = New System.Drawing.Point(132, 16)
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
        Me.btnAdd.Location = New System.Drawing.Point(204, 16)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(72, 54)
        Me.btnAdd.TabIndex = 4
        Me.btnAdd.Text = "Add Item"
        Me.btnAdd.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.btnAdd, "Tambahkan Item...")
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'txtNoINV
        '
        Me.txtNoINV.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNoINV.Location = New System.Drawing.Point(94, 19)
        Me.txtNoINV.Name = "txtNoINV"
        Me.txtNoINV.ReadOnly = True
        Me.txtNoINV.Size = New System.Drawing.Size(164, 20)
        Me.txtNoINV.TabIndex = 95
        '
        'Label5
        '
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(7, 72)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(81, 20)
        Me.Label5.TabIndex = 111
        Me.Label5.Text = "Jatuh Tempo"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(7, 19)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(81, 20)
        Me.Label10.TabIndex = 96
        Me.Label10.Text = "No Invoice"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dtINV
        '
        Me.dtINV.CustomFormat = "dd-MM-yyyy"
        Me.dtINV.Enabled = False
        Me.dtINV.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtINV.Location = New System.Drawing.Point(94, 45)
        Me.dtINV.MaxDate = New Date(2100, 12, 31, 0, 0, 0, 0)
        Me.dtINV.MinDate = New Date(2020, 1, 1, 0, 0, 0, 0)
        Me.dtINV.Name = "dtINV"
        Me.dtINV.Size = New System.Drawing.Size(89, 20)
        Me.dtINV.TabIndex = 110
        '
        'Label8
        '
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(7, 118)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(81, 20)
        Me.Label8.TabIndex = 92
        Me.Label8.Text = "Tagihan"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(7, 45)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(81, 20)
        Me.Label7.TabIndex = 109
        Me.Label7.Text = "Tgl Invoice"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnINV
        '
        Me.btnINV.Image = My.Resources.Resources.magnifier
        Me.btnINV.Location = New System.Drawing.Point(259, 17)
        Me.btnINV.Name = "btnINV"
        Me.btnINV.Size = New System.Drawing.Size(28, 23)
        Me.btnINV.TabIndex = 97
        Me.btnINV.UseVisualStyleBackColor = True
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
        Me.GroupBox2.Text = "List Trans AP"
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
        Me.Panel7.Controls.Add(Me.txtTotalTagihan)
        Me.Panel7.Controls.Add(Me.Label17)
        Me.Panel7.Controls.Add(Me.btnPrint)
        Me.Panel7.Controls.Add(Me.lblTotal)
        Me.Panel7.Controls.Add(Me.txtTotalPayment)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel7.Location = New System.Drawing.Point(0, 560)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(865, 47)
        Me.Panel7.TabIndex = 2
        '
        'txtTotalTagihan
        '
        Me.txtTotalTagihan.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTotalTagihan.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalTagihan.Location = New System.Drawing.Point(386, 11)
        Me.txtTotalTagihan.MaxLength = 15
        Me.txtTotalTagihan.Multiline = True
        Me.txtTotalTagihan.Name = "txtTotalTagihan"
        Me.txtTotalTagihan.ReadOnly = True
        Me.txtTotalTagihan.Size = New System.Drawing.Size(181, 25)
        Me.txtTotalTagihan.TabIndex = 116
        Me.txtTotalTagihan.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label17
        '
        Me.Label17.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label17.BackColor = System.Drawing.Color.LemonChiffon
        Me.Label17.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label17.Location = New System.Drawing.Point(288, 11)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(92, 25)
        Me.Label17.TabIndex = 115
        Me.Label17.Text = "Total Tagihan"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnPrint
        '
        Me.btnPrint.Image = My.Resources.Resources.print
        Me.btnPrint.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPrint.Location = New System.Drawing.Point(2, 9)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(103, 30)
        Me.btnPrint.TabIndex = 74
        Me.btnPrint.Text = "Print AP"
        Me.btnPrint.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'lblTotal
        '
        Me.lblTotal.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTotal.BackColor = System.Drawing.Color.LemonChiffon
        Me.lblTotal.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTotal.Location = New System.Drawing.Point(577, 11)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(92, 25)
        Me.lblTotal.TabIndex = 73
        Me.lblTotal.Text = "Total Bayar"
        Me.lblTotal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtTotalPayment
        '
        Me.txtTotalPayment.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTotalPayment.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalPayment.Location = New System.Drawing.Point(676, 11)
        Me.txtTotalPayment.MaxLength = 15
        Me.txtTotalPayment.Multiline = True
        Me.txtTotalPayment.Name = "txtTotalPayment"
        Me.txtTotalPayment.ReadOnly = True
        Me.txtTotalPayment.Size = New System.Drawing.Size(180, 25)
        Me.txtTotalPayment.TabIndex = 72
        Me.txtTotalPayment.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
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
        Me.Panel8.TabIndex = 76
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
        Me.Label16.Location = New System.Drawing.Point(505, 12)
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
        Me.Label15.Location = New System.Drawing.Point(360, 13)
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
        Me.dtTo.Location = New System.Drawing.Point(534, 12)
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
        Me.dtFrom.Location = New System.Drawing.Point(408, 13)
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
        Me.Panel2.Controls.Add(Me.chkBayar)
        Me.Panel2.Controls.Add(Me.grpItem)
        Me.Panel2.Controls.Add(Me.grpHeader)
        Me.Panel2.Controls.Add(Me.lblMode)
        Me.Panel2.Controls.Add(Me.Splitter1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(366, 650)
        Me.Panel2.TabIndex = 33
        '
        'chkBayar
        '
        Me.chkBayar.AutoSize = True
        Me.chkBayar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkBayar.Location = New System.Drawing.Point(14, 260)
        Me.chkBayar.Name = "chkBayar"
        Me.chkBayar.Size = New System.Drawing.Size(128, 17)
        Me.chkBayar.TabIndex = 61
        Me.chkBayar.Text = "Input Pembayaran"
        Me.chkBayar.UseVisualStyleBackColor = True
        '
        'grpItem
        '
        Me.grpItem.Controls.Add(Me.lblOutlet)
        Me.grpItem.Controls.Add(Me.txtOutletID)
        Me.grpItem.Controls.Add(Me.txtOutletName)
        Me.grpItem.Controls.Add(Me.btnOutlet)
        Me.grpItem.Controls.Add(Me.btnCopyTagihan)
        Me.grpItem.Controls.Add(Me.Label4)
        Me.grpItem.Controls.Add(Me.txtNmACC)
        Me.grpItem.Controls.Add(Me.dtTglBayar)
        Me.grpItem.Controls.Add(Me.Label9)
        Me.grpItem.Controls.Add(Me.btnACC)
        Me.grpItem.Controls.Add(Me.txtNilaiBayar)
        Me.grpItem.Controls.Add(Me.lblTotalBrg)
        Me.grpItem.Controls.Add(Me.lblNoPO)
        Me.grpItem.Controls.Add(Me.txtNoACC)
        Me.grpItem.Controls.Add(Me.lblSatuan3)
        Me.grpItem.Controls.Add(Me.lblSatuan1)
        Me.grpItem.Controls.Add(Me.Label3)
        Me.grpItem.Controls.Add(Me.txtNoMIB)
        Me.grpItem.Location = New System.Drawing.Point(3, 282)
        Me.grpItem.Name = "grpItem"
        Me.grpItem.Size = New System.Drawing.Size(350, 167)
        Me.grpItem.TabIndex = 60
        Me.grpItem.TabStop = False
        Me.grpItem.Text = "Input Detail Pembayaran AP"
        '
        'lblOutlet
        '
        Me.lblOutlet.BackColor = System.Drawing.Color.Red
        Me.lblOutlet.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblOutlet.Location = New System.Drawing.Point(11, 104)
        Me.lblOutlet.Name = "lblOutlet"
        Me.lblOutlet.Size = New System.Drawing.Size(81, 20)
        Me.lblOutlet.TabIndex = 119
        Me.lblOutlet.Text = "Outlet"
        Me.lblOutlet.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtOutletID
        '
        Me.txtOutletID.Location = New System.Drawing.Point(98, 105)
        Me.txtOutletID.Name = "txtOutletID"
        Me.txtOutletID.ReadOnly = True
        Me.txtOutletID.Size = New System.Drawing.Size(39, 20)
        Me.txtOutletID.TabIndex = 118
        '
        'txtOutletName
        '
        Me.txtOutletName.Location = New System.Drawing.Point(139, 105)
        Me.txtOutletName.Name = "txtOutletName"
        Me.txtOutletName.ReadOnly = True
        Me.txtOutletName.Size = New System.Drawing.Size(71, 20)
        Me.txtOutletName.TabIndex = 117
        '
        'btnOutlet
        '
        Me.btnOutlet.Image = My.Resources.Resources.magnifier
        Me.btnOutlet.Location = New System.Drawing.Point(212, 103)
        Me.btnOutlet.Name = "btnOutlet"
        Me.btnOutlet.Size = New System.Drawing.Size(28, 23)
        Me.btnOutlet.TabIndex = 116
        Me.btnOutlet.UseVisualStyleBackColor = True
        '
        'btnCopyTagihan
        '
        Me.btnCopyTagihan.Image = My.Resources.Resources.up
        Me.btnCopyTagihan.Location = New System.Drawing.Point(269, 127)
        Me.btnCopyTagihan.Name = "btnCopyTagihan"
        Me.btnCopyTagihan.Size = New System.Drawing.Size(28, 23)
        Me.btnCopyTagihan.TabIndex = 115
        Me.btnCopyTagihan.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label4.Location = New System.Drawing.Point(11, 82)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(81, 20)
        Me.Label4.TabIndex = 114
        Me.Label4.Text = "Nama Account"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtNmACC
        '
        Me.txtNmACC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNmACC.Location = New System.Drawing.Point(98, 82)
        Me.txtNmACC.Name = "txtNmACC"
        Me.txtNmACC.ReadOnly = True
        Me.txtNmACC.Size = New System.Drawing.Size(237, 20)
        Me.txtNmACC.TabIndex = 113
        '
        'dtTglBayar
        '
        Me.dtTglBayar.CustomFormat = "dd-MM-yyyy"
        Me.dtTglBayar.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtTglBayar.Location = New System.Drawing.Point(98, 16)
        Me.dtTglBayar.MaxDate = New Date(2100, 12, 31, 0, 0, 0, 0)
        Me.dtTglBayar.MinDate = New Date(2020, 1, 1, 0, 0, 0, 0)
        Me.dtTglBayar.Name = "dtTglBayar"
        Me.dtTglBayar.Size = New System.Drawing.Size(89, 20)
        Me.dtTglBayar.TabIndex = 110
        '
        'Label9
        '
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label9.Location = New System.Drawing.Point(11, 16)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(81, 20)
        Me.Label9.TabIndex = 109
        Me.Label9.Text = "Tgl Bayar"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnACC
        '
        Me.btnACC.Image = My.Resources.Resources.magnifier
        Me.btnACC.Location = New System.Drawing.Point(268, 58)
        Me.btnACC.Name = "btnACC"
        Me.btnACC.Size = New System.Drawing.Size(28, 23)
        Me.btnACC.TabIndex = 97
        Me.btnACC.UseVisualStyleBackColor = True
        '
        'txtNilaiBayar
        '
        Me.txtNilaiBayar.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNilaiBayar.Location = New System.Drawing.Point(98, 128)
        Me.txtNilaiBayar.Name = "txtNilaiBayar"
        Me.txtNilaiBayar.Size = New System.Drawing.Size(168, 21)
        Me.txtNilaiBayar.TabIndex = 93
        Me.txtNilaiBayar.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblTotalBrg
        '
        Me.lblTotalBrg.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTotalBrg.Location = New System.Drawing.Point(11, 128)
        Me.lblTotalBrg.Name = "lblTotalBrg"
        Me.lblTotalBrg.Size = New System.Drawing.Size(81, 20)
        Me.lblTotalBrg.TabIndex = 92
        Me.lblTotalBrg.Text = "Jumlah Bayar"
        Me.lblTotalBrg.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblNoPO
        '
        Me.lblNoPO.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblNoPO.Location = New System.Drawing.Point(11, 60)
        Me.lblNoPO.Name = "lblNoPO"
        Me.lblNoPO.Size = New System.Drawing.Size(81, 20)
        Me.lblNoPO.TabIndex = 96
        Me.lblNoPO.Text = "No Account"
        Me.lblNoPO.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtNoACC
        '
        Me.txtNoACC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNoACC.Location = New System.Drawing.Point(98, 60)
        Me.txtNoACC.Name = "txtNoACC"
        Me.txtNoACC.ReadOnly = True
        Me.txtNoACC.Size = New System.Drawing.Size(168, 20)
        Me.txtNoACC.TabIndex = 95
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
        Me.lblSatuan1.Location = New System.Drawing.Point(182, 82)
        Me.lblSatuan1.Name = "lblSatuan1"
        Me.lblSatuan1.Size = New System.Drawing.Size(0, 15)
        Me.lblSatuan1.TabIndex = 89
        Me.lblSatuan1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label3.Location = New System.Drawing.Point(11, 39)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(81, 20)
        Me.Label3.TabIndex = 50
        Me.Label3.Text = "Kode Bayar"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtNoMIB
        '
        Me.txtNoMIB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNoMIB.Location = New System.Drawing.Point(98, 38)
        Me.txtNoMIB.Name = "txtNoMIB"
        Me.txtNoMIB.Size = New System.Drawing.Size(168, 20)
        Me.txtNoMIB.TabIndex = 45
        '
        'grpHeader
        '
        Me.grpHeader.Controls.Add(Me.lblStatusPO)
        Me.grpHeader.Controls.Add(Me.txtSupplierID)
        Me.grpHeader.Controls.Add(Me.txtSupplierName)
        Me.grpHeader.Controls.Add(Me.btnSupplier)
        Me.grpHeader.Controls.Add(Me.txtKeterangan)
        Me.grpHeader.Controls.Add(Me.Label13)
        Me.grpHeader.Controls.Add(Me.dtTglAP)
        Me.grpHeader.Controls.Add(Me.Label11)
        Me.grpHeader.Controls.Add(Me.Label1)
        Me.grpHeader.Controls.Add(Me.grpbtnMenu)
        Me.grpHeader.Controls.Add(Me.Label6)
        Me.grpHeader.Controls.Add(Me.txtNoAP)
        Me.grpHeader.Location = New System.Drawing.Point(3, 9)
        Me.grpHeader.Name = "grpHeader"
        Me.grpHeader.Size = New System.Drawing.Size(350, 220)
        Me.grpHeader.TabIndex = 59
        Me.grpHeader.TabStop = False
        Me.grpHeader.Text = "Transaksi Pembayaran AP"
        '
        'lblStatusPO
        '
        Me.lblStatusPO.AutoSize = True
        Me.lblStatusPO.BackColor = System.Drawing.Color.White
        Me.lblStatusPO.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblStatusPO.Font = New System.Drawing.Font("Times New Roman", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatusPO.Location = New System.Drawing.Point(212, 48)
        Me.lblStatusPO.Name = "lblStatusPO"
        Me.lblStatusPO.Size = New System.Drawing.Size(92, 24)
        Me.lblStatusPO.TabIndex = 92
        Me.lblStatusPO.Text = "Status AP"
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
        Me.txtKeterangan.Location = New System.Drawing.Point(114, 167)
        Me.txtKeterangan.MaxLength = 100
        Me.txtKeterangan.Multiline = True
        Me.txtKeterangan.Name = "txtKeterangan"
        Me.txtKeterangan.Size = New System.Drawing.Size(228, 41)
        Me.txtKeterangan.TabIndex = 75
        '
        'Label13
        '
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label13.Location = New System.Drawing.Point(11, 167)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(100, 20)
        Me.Label13.TabIndex = 74
        Me.Label13.Text = "Keterangan"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dtTglAP
        '
        Me.dtTglAP.CustomFormat = "dd-MM-yyyy"
        Me.dtTglAP.Enabled = False
        Me.dtTglAP.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtTglAP.Location = New System.Drawing.Point(114, 123)
        Me.dtTglAP.MaxDate = New Date(2100, 12, 31, 0, 0, 0, 0)
        Me.dtTglAP.MinDate = New Date(2020, 1, 1, 0, 0, 0, 0)
        Me.dtTglAP.Name = "dtTglAP"
        Me.dtTglAP.Size = New System.Drawing.Size(89, 20)
        Me.dtTglAP.TabIndex = 70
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
        Me.grpbtnMenu.Controls.Add(Me.btnSaveAP)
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
        'btnSaveAP
        '
        Me.btnSaveAP.BackColor = System.Drawing.Color.Green
        Me.btnSaveAP.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnSaveAP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveAP.ForeColor = System.Drawing.Color.Ivory
        Me.btnSaveAP.Image = My.Resources.Resources.filesave
        Me.btnSaveAP.Location = New System.Drawing.Point(116, 16)
        Me.btnSaveAP.Name = "btnSaveAP"
        Me.btnSaveAP.Size = New System.Drawing.Size(79, 54)
        Me.btnSaveAP.TabIndex = 7
        Me.btnSaveAP.Text = "Save"
        Me.btnSaveAP.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnSaveAP.UseVisualStyleBackColor = False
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
        Me.Label6.Text = "No AP"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtNoAP
        '
        Me.txtNoAP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNoAP.Location = New System.Drawing.Point(114, 101)
        Me.txtNoAP.Name = "txtNoAP"
        Me.txtNoAP.ReadOnly = True
        Me.txtNoAP.Size = New System.Drawing.Size(153, 20)
        Me.txtNoAP.TabIndex = 5
        '
        'lblMode
        '
        Me.lblMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMode.ForeColor = System.Drawing.Color.RoyalBlue
        Me.lblMode.Location = New System.Drawing.Point(85, 452)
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
        'frmTransAP
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1231, 650)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel2)
        Me.Location = New System.Drawing.Point(10, 10)
        Me.Name = "frmTransAP"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Pembayaran AP"
        Me.Panel1.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.DGVGridChild, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.grpbtnRecipe.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.DGVGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.grpItem.ResumeLayout(False)
        Me.grpItem.PerformLayout()
        Me.grpHeader.ResumeLayout(False)
        Me.grpHeader.PerformLayout()
        Me.grpbtnMenu.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents txtNoAP As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents DGVGrid As System.Windows.Forms.DataGridView
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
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
    Friend WithEvents txtNoMIB As System.Windows.Forms.TextBox
    Friend WithEvents grpHeader As System.Windows.Forms.GroupBox
    Friend WithEvents grpbtnMenu As System.Windows.Forms.GroupBox
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents lblTotal As System.Windows.Forms.Label
    Friend WithEvents txtTotalPayment As System.Windows.Forms.TextBox
    Friend WithEvents dtTglAP As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtKeterangan As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents btnSaveAP As System.Windows.Forms.Button
    Friend WithEvents btnNewINV As System.Windows.Forms.Button
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents dtTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnSupplier As System.Windows.Forms.Button
    Friend WithEvents lblSatuan3 As System.Windows.Forms.Label
    Friend WithEvents lblSatuan1 As System.Windows.Forms.Label
    Friend WithEvents txtSupplierName As System.Windows.Forms.TextBox
    Friend WithEvents txtSupplierID As System.Windows.Forms.TextBox
    Friend WithEvents lblStatusPO As System.Windows.Forms.Label
    Friend WithEvents txtNilaiBayar As System.Windows.Forms.TextBox
    Friend WithEvents lblTotalBrg As System.Windows.Forms.Label
    Friend WithEvents btnACC As System.Windows.Forms.Button
    Friend WithEvents lblNoPO As System.Windows.Forms.Label
    Friend WithEvents txtNoACC As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents grpbtnRecipe As System.Windows.Forms.GroupBox
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents dtTglBayar As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents btnEditINV As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnNew As System.Windows.Forms.Button
    Friend WithEvents txtTotalTagihan As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtNmACC As System.Windows.Forms.TextBox
    Friend WithEvents chkBayar As System.Windows.Forms.CheckBox
    Friend WithEvents txtDP As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtTagihan As System.Windows.Forms.TextBox
    Friend WithEvents dtTempo As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtNoINV As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents dtINV As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents btnINV As System.Windows.Forms.Button
    Friend WithEvents txtSisaBayar As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents btnCopyTagihan As System.Windows.Forms.Button
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents lblRow As System.Windows.Forms.Label
    Friend WithEvents txtSearch As System.Windows.Forms.TextBox
    Friend WithEvents btnFilter As System.Windows.Forms.Button
    Friend WithEvents btnExport As System.Windows.Forms.Button
    Friend WithEvents txtOutletID As TextBox
    Friend WithEvents txtOutletName As TextBox
    Friend WithEvents btnOutlet As Button
    Friend WithEvents lblOutlet As Label
End Class
