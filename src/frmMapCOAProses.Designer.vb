<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMapCOAProses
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
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.DGVGrid = New System.Windows.Forms.DataGridView()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.lblRow = New System.Windows.Forms.Label()
        Me.txtSearch = New System.Windows.Forms.TextBox()
        Me.btnFilter = New System.Windows.Forms.Button()
        Me.btnExport = New System.Windows.Forms.Button()
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.grpItem = New System.Windows.Forms.GroupBox()
        Me.btnClearAccKrd2 = New System.Windows.Forms.Button()
        Me.btnClearAccKrd1 = New System.Windows.Forms.Button()
        Me.btnClearAccDbt2 = New System.Windows.Forms.Button()
        Me.btnClearAccDbt1 = New System.Windows.Forms.Button()
        Me.txtID_Kredit2 = New System.Windows.Forms.TextBox()
        Me.txtNm_Kredit2 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtID_Kredit1 = New System.Windows.Forms.TextBox()
        Me.btnAccKredit2 = New System.Windows.Forms.Button()
        Me.txtNm_Kredit1 = New System.Windows.Forms.TextBox()
        Me.btnAccKredit1 = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtID_Debet2 = New System.Windows.Forms.TextBox()
        Me.txtNm_Debet2 = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtID_Debet1 = New System.Windows.Forms.TextBox()
        Me.btnAccDebet2 = New System.Windows.Forms.Button()
        Me.txtNm_Debet1 = New System.Windows.Forms.TextBox()
        Me.btnAccDebet1 = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.grpJurnal = New System.Windows.Forms.GroupBox()
        Me.txtIDProses = New System.Windows.Forms.TextBox()
        Me.txtNmProses = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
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
        Me.GroupBox2.SuspendLayout()
        CType(Me.DGVGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.grpItem.SuspendLayout()
        Me.grpJurnal.SuspendLayout()
        Me.grpbtnMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.Location = New System.Drawing.Point(11, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 20)
        Me.Label1.TabIndex = 24
        Me.Label1.Text = "ID Proses"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Panel1.Controls.Add(Me.Panel4)
        Me.Panel1.Controls.Add(Me.Panel3)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(477, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(754, 650)
        Me.Panel1.TabIndex = 32
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.GroupBox2)
        Me.Panel4.Controls.Add(Me.Panel7)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(0, 43)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(754, 607)
        Me.Panel4.TabIndex = 41
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.DGVGrid)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox2.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(754, 590)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "List Mapping"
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
        Me.DGVGrid.Size = New System.Drawing.Size(748, 571)
        Me.DGVGrid.TabIndex = 39
        '
        'Panel7
        '
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel7.Location = New System.Drawing.Point(0, 590)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(754, 17)
        Me.Panel7.TabIndex = 2
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Panel5)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(754, 43)
        Me.Panel3.TabIndex = 40
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.SystemColors.Control
        Me.Panel5.Controls.Add(Me.lblRow)
        Me.Panel5.Controls.Add(Me.txtSearch)
        Me.Panel5.Controls.Add(Me.btnFilter)
        Me.Panel5.Controls.Add(Me.btnExport)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(339, 43)
        Me.Panel5.TabIndex = 123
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
        Me.Splitter1.Location = New System.Drawing.Point(470, 0)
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
        Me.Panel2.Size = New System.Drawing.Size(477, 650)
        Me.Panel2.TabIndex = 33
        '
        'grpItem
        '
        Me.grpItem.Controls.Add(Me.btnClearAccKrd2)
        Me.grpItem.Controls.Add(Me.btnClearAccKrd1)
        Me.grpItem.Controls.Add(Me.btnClearAccDbt2)
        Me.grpItem.Controls.Add(Me.btnClearAccDbt1)
        Me.grpItem.Controls.Add(Me.txtID_Kredit2)
        Me.grpItem.Controls.Add(Me.txtNm_Kredit2)
        Me.grpItem.Controls.Add(Me.Label3)
        Me.grpItem.Controls.Add(Me.txtID_Kredit1)
        Me.grpItem.Controls.Add(Me.btnAccKredit2)
        Me.grpItem.Controls.Add(Me.txtNm_Kredit1)
        Me.grpItem.Controls.Add(Me.btnAccKredit1)
        Me.grpItem.Controls.Add(Me.Label4)
        Me.grpItem.Controls.Add(Me.txtID_Debet2)
        Me.grpItem.Controls.Add(Me.txtNm_Debet2)
        Me.grpItem.Controls.Add(Me.Label9)
        Me.grpItem.Controls.Add(Me.txtID_Debet1)
        Me.grpItem.Controls.Add(Me.btnAccDebet2)
        Me.grpItem.Controls.Add(Me.txtNm_Debet1)
        Me.grpItem.Controls.Add(Me.btnAccDebet1)
        Me.grpItem.Controls.Add(Me.Label7)
        Me.grpItem.Location = New System.Drawing.Point(3, 180)
        Me.grpItem.Name = "grpItem"
        Me.grpItem.Size = New System.Drawing.Size(461, 135)
        Me.grpItem.TabIndex = 60
        Me.grpItem.TabStop = False
        Me.grpItem.Text = "Detail Info COA"
        '
        'btnClearAccKrd2
        '
        Me.btnClearAccKrd2.Image = My.Resources.Resources.editdelete
        Me.btnClearAccKrd2.Location = New System.Drawing.Point(423, 106)
        Me.btnClearAccKrd2.Name = "btnClearAccKrd2"
        Me.btnClearAccKrd2.Size = New System.Drawing.Size(28, 23)
        Me.btnClearAccKrd2.TabIndex = 129
        Me.btnClearAccKrd2.UseVisualStyleBackColor = True
        '
        'btnClearAccKrd1
        '
        Me.btnClearAccKrd1.Image = My.Resources.Resources.editdelete
        Me.btnClearAccKrd1.Location = New System.Drawing.Point(423, 81)
        Me.btnClearAccKrd1.Name = "btnClearAccKrd1"
        Me.btnClearAccKrd1.Size = New System.Drawing.Size(28, 23)
        Me.btnClearAccKrd1.TabIndex = 128
        Me.btnClearAccKrd1.UseVisualStyleBackColor = True
        '
        'btnClearAccDbt2
        '
        Me.btnClearAccDbt2.Image = My.Resources.Resources.editdelete
        Me.btnClearAccDbt2.Location = New System.Drawing.Point(423, 43)
        Me.btnClearAccDbt2.Name = "btnClearAccDbt2"
        Me.btnClearAccDbt2.Size = New System.Drawing.Size(28, 23)
        Me.btnClearAccDbt2.TabIndex = 127
        Me.btnClearAccDbt2.UseVisualStyleBackColor = True
        '
        'btnClearAccDbt1
        '
        Me.btnClearAccDbt1.Image = My.Resources.Resources.editdelete
        Me.btnClearAccDbt1.Location = New System.Drawing.Point(423, 17)
        Me.btnClearAccDbt1.Name = "btnClearAccDbt1"
        Me.btnClearAccDbt1.Size = New System.Drawing.Size(28, 23)
        Me.btnClearAccDbt1.TabIndex = 126
        Me.btnClearAccDbt1.UseVisualStyleBackColor = True
        '
        'txtID_Kredit2
        '
        Me.txtID_Kredit2.Location = New System.Drawing.Point(85, 107)
        Me.txtID_Kredit2.Name = "txtID_Kredit2"
        Me.txtID_Kredit2.ReadOnly = True
        Me.txtID_Kredit2.Size = New System.Drawing.Size(103, 20)
        Me.txtID_Kredit2.TabIndex = 110
        Me.txtID_Kredit2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtNm_Kredit2
        '
        Me.txtNm_Kredit2.Location = New System.Drawing.Point(193, 107)
        Me.txtNm_Kredit2.Name = "txtNm_Kredit2"
        Me.txtNm_Kredit2.ReadOnly = True
        Me.txtNm_Kredit2.Size = New System.Drawing.Size(193, 20)
        Me.txtNm_Kredit2.TabIndex = 109
        '
        'Label3
        '
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label3.Location = New System.Drawing.Point(10, 107)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(71, 20)
        Me.Label3.TabIndex = 108
        Me.Label3.Text = "Acc Kred 2"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtID_Kredit1
        '
        Me.txtID_Kredit1.Location = New System.Drawing.Point(85, 83)
        Me.txtID_Kredit1.Name = "txtID_Kredit1"
        Me.txtID_Kredit1.ReadOnly = True
        Me.txtID_Kredit1.Size = New System.Drawing.Size(103, 20)
        Me.txtID_Kredit1.TabIndex = 107
        Me.txtID_Kredit1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnAccKredit2
        '
        Me.btnAccKredit2.Image = My.Resources.Resources.magnifier
        Me.btnAccKredit2.Location = New System.Drawing.Point(388, 106)
        Me.btnAccKredit2.Name = "btnAccKredit2"
        Me.btnAccKredit2.Size = New System.Drawing.Size(28, 23)
        Me.btnAccKredit2.TabIndex = 106
        Me.btnAccKredit2.UseVisualStyleBackColor = True
        '
        'txtNm_Kredit1
        '
        Me.txtNm_Kredit1.Location = New System.Drawing.Point(193, 83)
        Me.txtNm_Kredit1.Name = "txtNm_Kredit1"
        Me.txtNm_Kredit1.ReadOnly = True
        Me.txtNm_Kredit1.Size = New System.Drawing.Size(193, 20)
        Me.txtNm_Kredit1.TabIndex = 105
        '
        'btnAccKredit1
        '
        Me.btnAccKredit1.Image = My.Resources.Resources.magnifier
        Me.btnAccKredit1.Location = New System.Drawing.Point(388, 81)
        Me.btnAccKredit1.Name = "btnAccKredit1"
        Me.btnAccKredit1.Size = New System.Drawing.Size(28, 23)
        Me.btnAccKredit1.TabIndex = 104
        Me.btnAccKredit1.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label4.Location = New System.Drawing.Point(10, 83)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(71, 20)
        Me.Label4.TabIndex = 103
        Me.Label4.Text = "Acc Kred 1"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtID_Debet2
        '
        Me.txtID_Debet2.Location = New System.Drawing.Point(86, 43)
        Me.txtID_Debet2.Name = "txtID_Debet2"
        Me.txtID_Debet2.ReadOnly = True
        Me.txtID_Debet2.Size = New System.Drawing.Size(103, 20)
        Me.txtID_Debet2.TabIndex = 102
        Me.txtID_Debet2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtNm_Debet2
        '
        Me.txtNm_Debet2.Location = New System.Drawing.Point(194, 43)
        Me.txtNm_Debet2.Name = "txtNm_Debet2"
        Me.txtNm_Debet2.ReadOnly = True
        Me.txtNm_Debet2.Size = New System.Drawing.Size(193, 20)
        Me.txtNm_Debet2.TabIndex = 101
        '
        'Label9
        '
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label9.Location = New System.Drawing.Point(11, 43)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(71, 20)
        Me.Label9.TabIndex = 100
        Me.Label9.Text = "Acc Debet 2"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtID_Debet1
        '
        Me.txtID_Debet1.Location = New System.Drawing.Point(86, 19)
        Me.txtID_Debet1.Name = "txtID_Debet1"
        Me.txtID_Debet1.ReadOnly = True
        Me.txtID_Debet1.Size = New System.Drawing.Size(103, 20)
        Me.txtID_Debet1.TabIndex = 81
        Me.txtID_Debet1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnAccDebet2
        '
        Me.btnAccDebet2.Image = My.Resources.Resources.magnifier
        Me.btnAccDebet2.Location = New System.Drawing.Point(389, 42)
        Me.btnAccDebet2.Name = "btnAccDebet2"
        Me.btnAccDebet2.Size = New System.Drawing.Size(28, 23)
        Me.btnAccDebet2.TabIndex = 80
        Me.btnAccDebet2.UseVisualStyleBackColor = True
        '
        'txtNm_Debet1
        '
        Me.txtNm_Debet1.Location = New System.Drawing.Point(194, 19)
        Me.txtNm_Debet1.Name = "txtNm_Debet1"
        Me.txtNm_Debet1.ReadOnly = True
        Me.txtNm_Debet1.Size = New System.Drawing.Size(193, 20)
        Me.txtNm_Debet1.TabIndex = 79
        '
        'btnAccDebet1
        '
        Me.btnAccDebet1.Image = My.Resources.Resources.magnifier
        Me.btnAccDebet1.Location = New System.Drawing.Point(389, 17)
        Me.btnAccDebet1.Name = "btnAccDebet1"
        Me.btnAccDebet1.Size = New System.Drawing.Size(28, 23)
        Me.btnAccDebet1.TabIndex = 78
        Me.btnAccDebet1.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label7.Location = New System.Drawing.Point(11, 19)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(71, 20)
        Me.Label7.TabIndex = 48
        Me.Label7.Text = "Acc Debet 1"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grpJurnal
        '
        Me.grpJurnal.Controls.Add(Me.txtIDProses)
        Me.grpJurnal.Controls.Add(Me.txtNmProses)
        Me.grpJurnal.Controls.Add(Me.Label11)
        Me.grpJurnal.Controls.Add(Me.Label1)
        Me.grpJurnal.Location = New System.Drawing.Point(3, 99)
        Me.grpJurnal.Name = "grpJurnal"
        Me.grpJurnal.Size = New System.Drawing.Size(350, 69)
        Me.grpJurnal.TabIndex = 59
        Me.grpJurnal.TabStop = False
        Me.grpJurnal.Text = "Header"
        '
        'txtIDProses
        '
        Me.txtIDProses.Location = New System.Drawing.Point(118, 16)
        Me.txtIDProses.MaxLength = 2
        Me.txtIDProses.Name = "txtIDProses"
        Me.txtIDProses.ReadOnly = True
        Me.txtIDProses.Size = New System.Drawing.Size(71, 20)
        Me.txtIDProses.TabIndex = 98
        '
        'txtNmProses
        '
        Me.txtNmProses.Location = New System.Drawing.Point(118, 39)
        Me.txtNmProses.MaxLength = 20
        Me.txtNmProses.Name = "txtNmProses"
        Me.txtNmProses.ReadOnly = True
        Me.txtNmProses.Size = New System.Drawing.Size(226, 20)
        Me.txtNmProses.TabIndex = 97
        '
        'Label11
        '
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label11.Location = New System.Drawing.Point(11, 39)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(100, 20)
        Me.Label11.TabIndex = 66
        Me.Label11.Text = "Nama Proses"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grpbtnMenu
        '
        Me.grpbtnMenu.Controls.Add(Me.btnEditMapping)
        Me.grpbtnMenu.Controls.Add(Me.btnSaveMapping)
        Me.grpbtnMenu.Controls.Add(Me.btnNewMapping)
        Me.grpbtnMenu.Location = New System.Drawing.Point(14, 9)
        Me.grpbtnMenu.Name = "grpbtnMenu"
        Me.grpbtnMenu.Size = New System.Drawing.Size(234, 73)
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
        Me.btnSaveMapping.Location = New System.Drawing.Point(152, 16)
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
        'frmMapCOAProses
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1231, 650)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel2)
        Me.Location = New System.Drawing.Point(10, 10)
        Me.Name = "frmMapCOAProses"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "COA - PROSES"
        Me.Panel1.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.DGVGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.grpItem.ResumeLayout(False)
        Me.grpItem.PerformLayout()
        Me.grpJurnal.ResumeLayout(False)
        Me.grpJurnal.PerformLayout()
        Me.grpbtnMenu.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents lblMode As System.Windows.Forms.Label
    Friend WithEvents grpItem As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents grpJurnal As System.Windows.Forms.GroupBox
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents btnAccDebet1 As System.Windows.Forms.Button
    Friend WithEvents btnAccDebet2 As System.Windows.Forms.Button
    Friend WithEvents txtNm_Debet1 As System.Windows.Forms.TextBox
    Friend WithEvents txtID_Debet1 As System.Windows.Forms.TextBox
    Friend WithEvents grpbtnMenu As System.Windows.Forms.GroupBox
    Friend WithEvents btnEditMapping As System.Windows.Forms.Button
    Friend WithEvents btnSaveMapping As System.Windows.Forms.Button
    Friend WithEvents btnNewMapping As System.Windows.Forms.Button
    Friend WithEvents txtNmProses As System.Windows.Forms.TextBox
    Friend WithEvents txtID_Debet2 As System.Windows.Forms.TextBox
    Friend WithEvents txtNm_Debet2 As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtIDProses As System.Windows.Forms.TextBox
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents DGVGrid As System.Windows.Forms.DataGridView
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents txtID_Kredit2 As System.Windows.Forms.TextBox
    Friend WithEvents txtNm_Kredit2 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtID_Kredit1 As System.Windows.Forms.TextBox
    Friend WithEvents btnAccKredit2 As System.Windows.Forms.Button
    Friend WithEvents txtNm_Kredit1 As System.Windows.Forms.TextBox
    Friend WithEvents btnAccKredit1 As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnClearAccKrd2 As System.Windows.Forms.Button
    Friend WithEvents btnClearAccKrd1 As System.Windows.Forms.Button
    Friend WithEvents btnClearAccDbt2 As System.Windows.Forms.Button
    Friend WithEvents btnClearAccDbt1 As System.Windows.Forms.Button
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents lblRow As System.Windows.Forms.Label
    Friend WithEvents txtSearch As System.Windows.Forms.TextBox
    Friend WithEvents btnFilter As System.Windows.Forms.Button
    Friend WithEvents btnExport As Button
End Class
