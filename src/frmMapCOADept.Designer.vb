<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMapCOADept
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
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.DGVGridChild = New System.Windows.Forms.DataGridView()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.DGVGrid = New System.Windows.Forms.DataGridView()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.lblRow = New System.Windows.Forms.Label()
        Me.txtSearch = New System.Windows.Forms.TextBox()
        Me.btnFilter = New System.Windows.Forms.Button()
        Me.btnExport = New System.Windows.Forms.Button()
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.grpItem = New System.Windows.Forms.GroupBox()
        Me.btnClearSJ = New System.Windows.Forms.Button()
        Me.btnClearHPP = New System.Windows.Forms.Button()
        Me.btnClearROG = New System.Windows.Forms.Button()
        Me.txtID_AccSJ = New System.Windows.Forms.TextBox()
        Me.txtNm_AccSJ = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.btnAccSJ = New System.Windows.Forms.Button()
        Me.txtID_AccHPP = New System.Windows.Forms.TextBox()
        Me.txtNm_AccHPP = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtNmDetail = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtIDDetail = New System.Windows.Forms.TextBox()
        Me.txtID_AccDef = New System.Windows.Forms.TextBox()
        Me.btnAccHPP = New System.Windows.Forms.Button()
        Me.txtNm_AccDef = New System.Windows.Forms.TextBox()
        Me.btnAccDef = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.grpbtnRecipe = New System.Windows.Forms.GroupBox()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.btnNew = New System.Windows.Forms.Button()
        Me.grpJurnal = New System.Windows.Forms.GroupBox()
        Me.rbTidakAda = New System.Windows.Forms.RadioButton()
        Me.rbPerlengkapan = New System.Windows.Forms.RadioButton()
        Me.rbTransferOut = New System.Windows.Forms.RadioButton()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtIDDeptMenu = New System.Windows.Forms.TextBox()
        Me.txtNmDept = New System.Windows.Forms.TextBox()
        Me.cboDept = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtIDDeptBrg = New System.Windows.Forms.TextBox()
        Me.grpbtnMenu = New System.Windows.Forms.GroupBox()
        Me.btnEditMapping = New System.Windows.Forms.Button()
        Me.btnSaveMapping = New System.Windows.Forms.Button()
        Me.btnNewMapping = New System.Windows.Forms.Button()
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
        Me.Panel3.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.grpItem.SuspendLayout()
        Me.grpbtnRecipe.SuspendLayout()
        Me.grpJurnal.SuspendLayout()
        Me.grpbtnMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.Location = New System.Drawing.Point(11, 38)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 20)
        Me.Label1.TabIndex = 24
        Me.Label1.Text = "ID Dept"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Panel1.Controls.Add(Me.Panel4)
        Me.Panel1.Controls.Add(Me.Panel3)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(443, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(788, 650)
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
        Me.Panel4.Size = New System.Drawing.Size(788, 607)
        Me.Panel4.TabIndex = 41
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.GroupBox3)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel6.Location = New System.Drawing.Point(0, 274)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(788, 316)
        Me.Panel6.TabIndex = 1
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.DGVGridChild)
        Me.GroupBox3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox3.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(788, 316)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "List Detail"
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
        Me.DGVGridChild.Size = New System.Drawing.Size(782, 297)
        Me.DGVGridChild.TabIndex = 40
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.GroupBox2)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(788, 274)
        Me.Panel5.TabIndex = 0
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.DGVGrid)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox2.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(788, 274)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "List Mapping"
        '
        'DGVGrid
        '
        Me.DGVGrid.AllowUserToAddRows = False
        Me.DGVGrid.AllowUserToDeleteRows = False
        Me.DGVGrid.AllowUserToResizeRows = False
        Me.DGVGrid.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.DisplayedCells
        Me.DGVGrid.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGVGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGVGrid.Location = New System.Drawing.Point(3, 16)
        Me.DGVGrid.MultiSelect = False
        Me.DGVGrid.Name = "DGVGrid"
        Me.DGVGrid.ReadOnly = True
        Me.DGVGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGVGrid.Size = New System.Drawing.Size(782, 255)
        Me.DGVGrid.TabIndex = 39
        '
        'Panel7
        '
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel7.Location = New System.Drawing.Point(0, 590)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(788, 17)
        Me.Panel7.TabIndex = 2
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Panel8)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(788, 43)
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
        'Splitter1
        '
        Me.Splitter1.BackColor = System.Drawing.Color.Maroon
        Me.Splitter1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Splitter1.Location = New System.Drawing.Point(436, 0)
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
        Me.Panel2.Controls.Add(Me.grpJurnal)
        Me.Panel2.Controls.Add(Me.grpbtnMenu)
        Me.Panel2.Controls.Add(Me.lblMode)
        Me.Panel2.Controls.Add(Me.Splitter1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(443, 650)
        Me.Panel2.TabIndex = 33
        '
        'grpItem
        '
        Me.grpItem.Controls.Add(Me.btnClearSJ)
        Me.grpItem.Controls.Add(Me.btnClearHPP)
        Me.grpItem.Controls.Add(Me.btnClearROG)
        Me.grpItem.Controls.Add(Me.txtID_AccSJ)
        Me.grpItem.Controls.Add(Me.txtNm_AccSJ)
        Me.grpItem.Controls.Add(Me.Label5)
        Me.grpItem.Controls.Add(Me.btnAccSJ)
        Me.grpItem.Controls.Add(Me.txtID_AccHPP)
        Me.grpItem.Controls.Add(Me.txtNm_AccHPP)
        Me.grpItem.Controls.Add(Me.Label9)
        Me.grpItem.Controls.Add(Me.txtNmDetail)
        Me.grpItem.Controls.Add(Me.Label13)
        Me.grpItem.Controls.Add(Me.txtIDDetail)
        Me.grpItem.Controls.Add(Me.txtID_AccDef)
        Me.grpItem.Controls.Add(Me.btnAccHPP)
        Me.grpItem.Controls.Add(Me.txtNm_AccDef)
        Me.grpItem.Controls.Add(Me.btnAccDef)
        Me.grpItem.Controls.Add(Me.Label3)
        Me.grpItem.Controls.Add(Me.Label7)
        Me.grpItem.Controls.Add(Me.grpbtnRecipe)
        Me.grpItem.Location = New System.Drawing.Point(3, 254)
        Me.grpItem.Name = "grpItem"
        Me.grpItem.Size = New System.Drawing.Size(427, 219)
        Me.grpItem.TabIndex = 60
        Me.grpItem.TabStop = False
        Me.grpItem.Text = "Detail"
        '
        'btnClearSJ
        '
        Me.btnClearSJ.Image = My.Resources.Resources.editdelete
        Me.btnClearSJ.Location = New System.Drawing.Point(398, 108)
        Me.btnClearSJ.Name = "btnClearSJ"
        Me.btnClearSJ.Size = New System.Drawing.Size(28, 23)
        Me.btnClearSJ.TabIndex = 128
        Me.btnClearSJ.UseVisualStyleBackColor = True
        '
        'btnClearHPP
        '
        Me.btnClearHPP.Image = My.Resources.Resources.editdelete
        Me.btnClearHPP.Location = New System.Drawing.Point(398, 84)
        Me.btnClearHPP.Name = "btnClearHPP"
        Me.btnClearHPP.Size = New System.Drawing.Size(28, 23)
        Me.btnClearHPP.TabIndex = 127
        Me.btnClearHPP.UseVisualStyleBackColor = True
        '
        'btnClearROG
        '
        Me.btnClearROG.Image = My.Resources.Resources.editdelete
        Me.btnClearROG.Location = New System.Drawing.Point(398, 59)
        Me.btnClearROG.Name = "btnClearROG"
        Me.btnClearROG.Size = New System.Drawing.Size(28, 23)
        Me.btnClearROG.TabIndex = 126
        Me.btnClearROG.UseVisualStyleBackColor = True
        '
        'txtID_AccSJ
        '
        Me.txtID_AccSJ.Location = New System.Drawing.Point(86, 109)
        Me.txtID_AccSJ.Name = "txtID_AccSJ"
        Me.txtID_AccSJ.ReadOnly = True
        Me.txtID_AccSJ.Size = New System.Drawing.Size(88, 20)
        Me.txtID_AccSJ.TabIndex = 106
        '
        'txtNm_AccSJ
        '
        Me.txtNm_AccSJ.Location = New System.Drawing.Point(176, 109)
        Me.txtNm_AccSJ.Name = "txtNm_AccSJ"
        Me.txtNm_AccSJ.ReadOnly = True
        Me.txtNm_AccSJ.Size = New System.Drawing.Size(193, 20)
        Me.txtNm_AccSJ.TabIndex = 105
        '
        'Label5
        '
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label5.Location = New System.Drawing.Point(11, 109)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(71, 20)
        Me.Label5.TabIndex = 104
        Me.Label5.Text = "Acc SJ"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnAccSJ
        '
        Me.btnAccSJ.Image = My.Resources.Resources.magnifier
        Me.btnAccSJ.Location = New System.Drawing.Point(370, 108)
        Me.btnAccSJ.Name = "btnAccSJ"
        Me.btnAccSJ.Size = New System.Drawing.Size(28, 23)
        Me.btnAccSJ.TabIndex = 103
        Me.btnAccSJ.UseVisualStyleBackColor = True
        '
        'txtID_AccHPP
        '
        Me.txtID_AccHPP.Location = New System.Drawing.Point(86, 85)
        Me.txtID_AccHPP.Name = "txtID_AccHPP"
        Me.txtID_AccHPP.ReadOnly = True
        Me.txtID_AccHPP.Size = New System.Drawing.Size(88, 20)
        Me.txtID_AccHPP.TabIndex = 102
        '
        'txtNm_AccHPP
        '
        Me.txtNm_AccHPP.Location = New System.Drawing.Point(176, 85)
        Me.txtNm_AccHPP.Name = "txtNm_AccHPP"
        Me.txtNm_AccHPP.ReadOnly = True
        Me.txtNm_AccHPP.Size = New System.Drawing.Size(193, 20)
        Me.txtNm_AccHPP.TabIndex = 101
        '
        'Label9
        '
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label9.Location = New System.Drawing.Point(11, 85)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(71, 20)
        Me.Label9.TabIndex = 100
        Me.Label9.Text = "Acc HPP"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtNmDetail
        '
        Me.txtNmDetail.Location = New System.Drawing.Point(86, 38)
        Me.txtNmDetail.MaxLength = 20
        Me.txtNmDetail.Name = "txtNmDetail"
        Me.txtNmDetail.ReadOnly = True
        Me.txtNmDetail.Size = New System.Drawing.Size(226, 20)
        Me.txtNmDetail.TabIndex = 99
        '
        'Label13
        '
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label13.Location = New System.Drawing.Point(11, 39)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(72, 20)
        Me.Label13.TabIndex = 98
        Me.Label13.Text = "Nama Detail"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtIDDetail
        '
        Me.txtIDDetail.Location = New System.Drawing.Point(86, 16)
        Me.txtIDDetail.MaxLength = 2
        Me.txtIDDetail.Name = "txtIDDetail"
        Me.txtIDDetail.ReadOnly = True
        Me.txtIDDetail.Size = New System.Drawing.Size(63, 20)
        Me.txtIDDetail.TabIndex = 82
        '
        'txtID_AccDef
        '
        Me.txtID_AccDef.Location = New System.Drawing.Point(86, 61)
        Me.txtID_AccDef.Name = "txtID_AccDef"
        Me.txtID_AccDef.ReadOnly = True
        Me.txtID_AccDef.Size = New System.Drawing.Size(88, 20)
        Me.txtID_AccDef.TabIndex = 81
        '
        'btnAccHPP
        '
        Me.btnAccHPP.Image = My.Resources.Resources.magnifier
        Me.btnAccHPP.Location = New System.Drawing.Point(370, 84)
        Me.btnAccHPP.Name = "btnAccHPP"
        Me.btnAccHPP.Size = New System.Drawing.Size(28, 23)
        Me.btnAccHPP.TabIndex = 80
        Me.btnAccHPP.UseVisualStyleBackColor = True
        '
        'txtNm_AccDef
        '
        Me.txtNm_AccDef.Location = New System.Drawing.Point(176, 61)
        Me.txtNm_AccDef.Name = "txtNm_AccDef"
        Me.txtNm_AccDef.ReadOnly = True
        Me.txtNm_AccDef.Size = New System.Drawing.Size(193, 20)
        Me.txtNm_AccDef.TabIndex = 79
        '
        'btnAccDef
        '
        Me.btnAccDef.Image = My.Resources.Resources.magnifier
        Me.btnAccDef.Location = New System.Drawing.Point(370, 59)
        Me.btnAccDef.Name = "btnAccDef"
        Me.btnAccDef.Size = New System.Drawing.Size(28, 23)
        Me.btnAccDef.TabIndex = 78
        Me.btnAccDef.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label3.Location = New System.Drawing.Point(11, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(72, 20)
        Me.Label3.TabIndex = 50
        Me.Label3.Text = "ID Detail"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label7.Location = New System.Drawing.Point(11, 61)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(71, 20)
        Me.Label7.TabIndex = 48
        Me.Label7.Text = "Acc ROG"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grpbtnRecipe
        '
        Me.grpbtnRecipe.Controls.Add(Me.btnAdd)
        Me.grpbtnRecipe.Controls.Add(Me.btnNew)
        Me.grpbtnRecipe.Location = New System.Drawing.Point(235, 139)
        Me.grpbtnRecipe.Name = "grpbtnRecipe"
        Me.grpbtnRecipe.Size = New System.Drawing.Size(182, 73)
        Me.grpbtnRecipe.TabIndex = 43
        Me.grpbtnRecipe.TabStop = False
        Me.grpbtnRecipe.Text = "Command"
        '
        'btnAdd
        '
        Me.btnAdd.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnAdd.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold)
        Me.btnAdd.Image = My.Resources.Resources.edit_add
        Me.btnAdd.Location = New System.Drawing.Point(107, 16)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(72, 54)
        Me.btnAdd.TabIndex = 4
        Me.btnAdd.Text = "Add Item"
        Me.btnAdd.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.btnAdd, "Tambahkan Item...")
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'btnNew
        '
        Me.btnNew.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnNew.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold)
        Me.btnNew.Image = My.Resources.Resources.editcopy
        Me.btnNew.Location = New System.Drawing.Point(3, 16)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(72, 54)
        Me.btnNew.TabIndex = 1
        Me.btnNew.Text = "New Item"
        Me.btnNew.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnNew.UseVisualStyleBackColor = True
        '
        'grpJurnal
        '
        Me.grpJurnal.Controls.Add(Me.rbTidakAda)
        Me.grpJurnal.Controls.Add(Me.rbPerlengkapan)
        Me.grpJurnal.Controls.Add(Me.rbTransferOut)
        Me.grpJurnal.Controls.Add(Me.Label4)
        Me.grpJurnal.Controls.Add(Me.txtIDDeptMenu)
        Me.grpJurnal.Controls.Add(Me.txtNmDept)
        Me.grpJurnal.Controls.Add(Me.cboDept)
        Me.grpJurnal.Controls.Add(Me.Label11)
        Me.grpJurnal.Controls.Add(Me.Label1)
        Me.grpJurnal.Controls.Add(Me.Label6)
        Me.grpJurnal.Controls.Add(Me.txtIDDeptBrg)
        Me.grpJurnal.Location = New System.Drawing.Point(3, 99)
        Me.grpJurnal.Name = "grpJurnal"
        Me.grpJurnal.Size = New System.Drawing.Size(396, 139)
        Me.grpJurnal.TabIndex = 59
        Me.grpJurnal.TabStop = False
        Me.grpJurnal.Text = "Header"
        '
        'rbTidakAda
        '
        Me.rbTidakAda.AutoSize = True
        Me.rbTidakAda.Location = New System.Drawing.Point(89, 96)
        Me.rbTidakAda.Name = "rbTidakAda"
        Me.rbTidakAda.Size = New System.Drawing.Size(74, 17)
        Me.rbTidakAda.TabIndex = 102
        Me.rbTidakAda.TabStop = True
        Me.rbTidakAda.Text = "Tidak Ada"
        Me.rbTidakAda.UseVisualStyleBackColor = True
        '
        'rbPerlengkapan
        '
        Me.rbPerlengkapan.AutoSize = True
        Me.rbPerlengkapan.Location = New System.Drawing.Point(273, 96)
        Me.rbPerlengkapan.Name = "rbPerlengkapan"
        Me.rbPerlengkapan.Size = New System.Drawing.Size(91, 17)
        Me.rbPerlengkapan.TabIndex = 101
        Me.rbPerlengkapan.TabStop = True
        Me.rbPerlengkapan.Text = "Perlengkapan"
        Me.rbPerlengkapan.UseVisualStyleBackColor = True
        '
        'rbTransferOut
        '
        Me.rbTransferOut.AutoSize = True
        Me.rbTransferOut.Location = New System.Drawing.Point(181, 96)
        Me.rbTransferOut.Name = "rbTransferOut"
        Me.rbTransferOut.Size = New System.Drawing.Size(79, 17)
        Me.rbTransferOut.TabIndex = 100
        Me.rbTransferOut.TabStop = True
        Me.rbTransferOut.Text = "Tranfer Out"
        Me.rbTransferOut.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label4.Location = New System.Drawing.Point(11, 96)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(72, 20)
        Me.Label4.TabIndex = 99
        Me.Label4.Text = "Transfer"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtIDDeptMenu
        '
        Me.txtIDDeptMenu.Location = New System.Drawing.Point(86, 38)
        Me.txtIDDeptMenu.MaxLength = 2
        Me.txtIDDeptMenu.Name = "txtIDDeptMenu"
        Me.txtIDDeptMenu.ReadOnly = True
        Me.txtIDDeptMenu.Size = New System.Drawing.Size(41, 20)
        Me.txtIDDeptMenu.TabIndex = 98
        '
        'txtNmDept
        '
        Me.txtNmDept.Location = New System.Drawing.Point(85, 61)
        Me.txtNmDept.MaxLength = 20
        Me.txtNmDept.Name = "txtNmDept"
        Me.txtNmDept.ReadOnly = True
        Me.txtNmDept.Size = New System.Drawing.Size(226, 20)
        Me.txtNmDept.TabIndex = 97
        '
        'cboDept
        '
        Me.cboDept.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboDept.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDept.Enabled = False
        Me.cboDept.FormattingEnabled = True
        Me.cboDept.Items.AddRange(New Object() {"BARANG", "MENU"})
        Me.cboDept.Location = New System.Drawing.Point(85, 15)
        Me.cboDept.Name = "cboDept"
        Me.cboDept.Size = New System.Drawing.Size(89, 21)
        Me.cboDept.TabIndex = 96
        '
        'Label11
        '
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label11.Location = New System.Drawing.Point(11, 61)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(72, 20)
        Me.Label11.TabIndex = 66
        Me.Label11.Text = "Nama Dept"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label6.Location = New System.Drawing.Point(11, 16)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(71, 20)
        Me.Label6.TabIndex = 32
        Me.Label6.Text = "Departemen"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtIDDeptBrg
        '
        Me.txtIDDeptBrg.Location = New System.Drawing.Point(86, 38)
        Me.txtIDDeptBrg.MaxLength = 2
        Me.txtIDDeptBrg.Name = "txtIDDeptBrg"
        Me.txtIDDeptBrg.ReadOnly = True
        Me.txtIDDeptBrg.Size = New System.Drawing.Size(41, 20)
        Me.txtIDDeptBrg.TabIndex = 45
        '
        'grpbtnMenu
        '
        Me.grpbtnMenu.Controls.Add(Me.btnEditMapping)
        Me.grpbtnMenu.Controls.Add(Me.btnSaveMapping)
        Me.grpbtnMenu.Controls.Add(Me.btnNewMapping)
        Me.grpbtnMenu.Location = New System.Drawing.Point(14, 9)
        Me.grpbtnMenu.Name = "grpbtnMenu"
        Me.grpbtnMenu.Size = New System.Drawing.Size(274, 73)
        Me.grpbtnMenu.TabIndex = 76
        Me.grpbtnMenu.TabStop = False
        Me.grpbtnMenu.Text = "Command"
        '
        'btnEditMapping
        '
        Me.btnEditMapping.BackColor = System.Drawing.Color.PaleTurquoise
        Me.btnEditMapping.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnEditMapping.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEditMapping.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btnEditMapping.Image = My.Resources.Resources.edit24
        Me.btnEditMapping.Location = New System.Drawing.Point(55, 16)
        Me.btnEditMapping.Name = "btnEditMapping"
        Me.btnEditMapping.Size = New System.Drawing.Size(52, 54)
        Me.btnEditMapping.TabIndex = 8
        Me.btnEditMapping.Text = "Edit"
        Me.btnEditMapping.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnEditMapping.UseVisualStyleBackColor = True
        '
        'btnSaveMapping
        '
        Me.btnSaveMapping.BackColor = System.Drawing.Color.Green
        Me.btnSaveMapping.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnSaveMapping.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveMapping.ForeColor = System.Drawing.Color.Ivory
        Me.btnSaveMapping.Image = My.Resources.Resources.filesave
        Me.btnSaveMapping.Location = New System.Drawing.Point(192, 16)
        Me.btnSaveMapping.Name = "btnSaveMapping"
        Me.btnSaveMapping.Size = New System.Drawing.Size(79, 54)
        Me.btnSaveMapping.TabIndex = 7
        Me.btnSaveMapping.Text = "Save"
        Me.btnSaveMapping.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnSaveMapping.UseVisualStyleBackColor = False
        '
        'btnNewMapping
        '
        Me.btnNewMapping.BackColor = System.Drawing.Color.PaleTurquoise
        Me.btnNewMapping.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnNewMapping.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNewMapping.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btnNewMapping.Image = My.Resources.Resources.folder_new
        Me.btnNewMapping.Location = New System.Drawing.Point(3, 16)
        Me.btnNewMapping.Name = "btnNewMapping"
        Me.btnNewMapping.Size = New System.Drawing.Size(52, 54)
        Me.btnNewMapping.TabIndex = 6
        Me.btnNewMapping.Text = "New"
        Me.btnNewMapping.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnNewMapping.UseVisualStyleBackColor = True
        '
        'lblMode
        '
        Me.lblMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMode.ForeColor = System.Drawing.Color.RoyalBlue
        Me.lblMode.Location = New System.Drawing.Point(127, 476)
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
        'frmMapCOADept
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1231, 650)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel2)
        Me.Location = New System.Drawing.Point(10, 10)
        Me.Name = "frmMapCOADept"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "COA - BRG & MENU"
        Me.Panel1.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.DGVGridChild, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.DGVGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.grpItem.ResumeLayout(False)
        Me.grpItem.PerformLayout()
        Me.grpbtnRecipe.ResumeLayout(False)
        Me.grpJurnal.ResumeLayout(False)
        Me.grpJurnal.PerformLayout()
        Me.grpbtnMenu.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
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
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtIDDeptBrg As System.Windows.Forms.TextBox
    Friend WithEvents grpJurnal As System.Windows.Forms.GroupBox
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents btnAccDef As System.Windows.Forms.Button
    Friend WithEvents btnAccHPP As System.Windows.Forms.Button
    Friend WithEvents txtNm_AccDef As System.Windows.Forms.TextBox
    Friend WithEvents txtID_AccDef As System.Windows.Forms.TextBox
    Friend WithEvents grpbtnMenu As System.Windows.Forms.GroupBox
    Friend WithEvents btnEditMapping As System.Windows.Forms.Button
    Friend WithEvents btnSaveMapping As System.Windows.Forms.Button
    Friend WithEvents btnNewMapping As System.Windows.Forms.Button
    Friend WithEvents cboDept As System.Windows.Forms.ComboBox
    Friend WithEvents txtNmDept As System.Windows.Forms.TextBox
    Friend WithEvents txtNmDetail As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtIDDetail As System.Windows.Forms.TextBox
    Friend WithEvents txtID_AccHPP As System.Windows.Forms.TextBox
    Friend WithEvents txtNm_AccHPP As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents grpbtnRecipe As System.Windows.Forms.GroupBox
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnNew As System.Windows.Forms.Button
    Friend WithEvents txtIDDeptMenu As System.Windows.Forms.TextBox
    Friend WithEvents rbTidakAda As System.Windows.Forms.RadioButton
    Friend WithEvents rbPerlengkapan As System.Windows.Forms.RadioButton
    Friend WithEvents rbTransferOut As System.Windows.Forms.RadioButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtID_AccSJ As System.Windows.Forms.TextBox
    Friend WithEvents txtNm_AccSJ As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btnAccSJ As System.Windows.Forms.Button
    Friend WithEvents btnClearSJ As System.Windows.Forms.Button
    Friend WithEvents btnClearHPP As System.Windows.Forms.Button
    Friend WithEvents btnClearROG As System.Windows.Forms.Button
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents lblRow As System.Windows.Forms.Label
    Friend WithEvents txtSearch As System.Windows.Forms.TextBox
    Friend WithEvents btnFilter As System.Windows.Forms.Button
    Friend WithEvents btnExport As System.Windows.Forms.Button
End Class
