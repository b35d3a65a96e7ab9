<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMasterMenuItem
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
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.DGVItem = New System.Windows.Forms.DataGridView()
        Me.grpRecipe = New System.Windows.Forms.GroupBox()
        Me.btnSaveItemMenu = New System.Windows.Forms.Button()
        Me.btnItem = New System.Windows.Forms.Button()
        Me.cboMenuItem = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.grpbtnRecipe = New System.Windows.Forms.GroupBox()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnEdit = New System.Windows.Forms.Button()
        Me.btnNew = New System.Windows.Forms.Button()
        Me.txtMenuNo = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtKdMenuItem = New System.Windows.Forms.TextBox()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.DGVGrid = New System.Windows.Forms.DataGridView()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.lblRow = New System.Windows.Forms.Label()
        Me.txtSearch = New System.Windows.Forms.TextBox()
        Me.btnFilter = New System.Windows.Forms.Button()
        Me.btnExport = New System.Windows.Forms.Button()
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.grpMenu = New System.Windows.Forms.GroupBox()
        Me.txtNama = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtKode = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.lblMode = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.Panel1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.DGVItem, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpRecipe.SuspendLayout()
        Me.grpbtnRecipe.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.DGVGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.grpMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Panel1.Controls.Add(Me.Panel4)
        Me.Panel1.Controls.Add(Me.Panel3)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(292, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(997, 580)
        Me.Panel1.TabIndex = 32
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.Panel6)
        Me.Panel4.Controls.Add(Me.Panel5)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(0, 43)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(997, 537)
        Me.Panel4.TabIndex = 41
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.Panel7)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel6.Location = New System.Drawing.Point(532, 0)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(465, 537)
        Me.Panel6.TabIndex = 41
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.GroupBox2)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel7.Location = New System.Drawing.Point(0, 0)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(465, 537)
        Me.Panel7.TabIndex = 0
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.DGVItem)
        Me.GroupBox2.Controls.Add(Me.grpRecipe)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox2.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(465, 537)
        Me.GroupBox2.TabIndex = 41
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "List Item Menu"
        '
        'DGVItem
        '
        Me.DGVItem.AllowUserToAddRows = False
        Me.DGVItem.AllowUserToDeleteRows = False
        Me.DGVItem.AllowUserToResizeRows = False
        Me.DGVItem.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGVItem.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVItem.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGVItem.Location = New System.Drawing.Point(3, 178)
        Me.DGVItem.MultiSelect = False
        Me.DGVItem.Name = "DGVItem"
        Me.DGVItem.ReadOnly = True
        Me.DGVItem.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGVItem.Size = New System.Drawing.Size(459, 356)
        Me.DGVItem.TabIndex = 40
        '
        'grpRecipe
        '
        Me.grpRecipe.Controls.Add(Me.btnSaveItemMenu)
        Me.grpRecipe.Controls.Add(Me.btnItem)
        Me.grpRecipe.Controls.Add(Me.cboMenuItem)
        Me.grpRecipe.Controls.Add(Me.Label7)
        Me.grpRecipe.Controls.Add(Me.grpbtnRecipe)
        Me.grpRecipe.Controls.Add(Me.txtMenuNo)
        Me.grpRecipe.Controls.Add(Me.Label8)
        Me.grpRecipe.Controls.Add(Me.Label6)
        Me.grpRecipe.Controls.Add(Me.txtKdMenuItem)
        Me.grpRecipe.Dock = System.Windows.Forms.DockStyle.Top
        Me.grpRecipe.Location = New System.Drawing.Point(3, 16)
        Me.grpRecipe.Name = "grpRecipe"
        Me.grpRecipe.Size = New System.Drawing.Size(459, 162)
        Me.grpRecipe.TabIndex = 68
        Me.grpRecipe.TabStop = False
        Me.grpRecipe.Text = "Item Menu "
        '
        'btnSaveItemMenu
        '
        Me.btnSaveItemMenu.BackColor = System.Drawing.SystemColors.Control
        Me.btnSaveItemMenu.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveItemMenu.ForeColor = System.Drawing.Color.Green
        Me.btnSaveItemMenu.Image = My.Resources.Resources.filesave
        Me.btnSaveItemMenu.Location = New System.Drawing.Point(344, 37)
        Me.btnSaveItemMenu.Name = "btnSaveItemMenu"
        Me.btnSaveItemMenu.Size = New System.Drawing.Size(93, 88)
        Me.btnSaveItemMenu.TabIndex = 5
        Me.btnSaveItemMenu.Text = "Save Item"
        Me.btnSaveItemMenu.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnSaveItemMenu.UseVisualStyleBackColor = False
        '
        'btnItem
        '
        Me.btnItem.BackColor = System.Drawing.SystemColors.Control
        Me.btnItem.Image = My.Resources.Resources.magnifier
        Me.btnItem.Location = New System.Drawing.Point(271, 57)
        Me.btnItem.Name = "btnItem"
        Me.btnItem.Size = New System.Drawing.Size(28, 23)
        Me.btnItem.TabIndex = 80
        Me.btnItem.UseVisualStyleBackColor = False
        '
        'cboMenuItem
        '
        Me.cboMenuItem.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cboMenuItem.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboMenuItem.Enabled = False
        Me.cboMenuItem.FormattingEnabled = True
        Me.cboMenuItem.Location = New System.Drawing.Point(117, 58)
        Me.cboMenuItem.Name = "cboMenuItem"
        Me.cboMenuItem.Size = New System.Drawing.Size(154, 21)
        Me.cboMenuItem.TabIndex = 60
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.SystemColors.HotTrack
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label7.ForeColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.Label7.Location = New System.Drawing.Point(11, 59)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(100, 20)
        Me.Label7.TabIndex = 48
        Me.Label7.Text = "Nama Menu Item"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grpbtnRecipe
        '
        Me.grpbtnRecipe.Controls.Add(Me.btnAdd)
        Me.grpbtnRecipe.Controls.Add(Me.btnDelete)
        Me.grpbtnRecipe.Controls.Add(Me.btnEdit)
        Me.grpbtnRecipe.Controls.Add(Me.btnNew)
        Me.grpbtnRecipe.Location = New System.Drawing.Point(11, 85)
        Me.grpbtnRecipe.Name = "grpbtnRecipe"
        Me.grpbtnRecipe.Size = New System.Drawing.Size(301, 73)
        Me.grpbtnRecipe.TabIndex = 43
        Me.grpbtnRecipe.TabStop = False
        Me.grpbtnRecipe.Text = "Command"
        '
        'btnAdd
        '
        Me.btnAdd.BackColor = System.Drawing.SystemColors.Control
        Me.btnAdd.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnAdd.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAdd.Image = My.Resources.Resources.edit_add
        Me.btnAdd.Location = New System.Drawing.Point(219, 16)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(72, 54)
        Me.btnAdd.TabIndex = 4
        Me.btnAdd.Text = "Add to Grid"
        Me.btnAdd.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.btnAdd, "Tambahkan Item...")
        Me.btnAdd.UseVisualStyleBackColor = False
        '
        'btnDelete
        '
        Me.btnDelete.BackColor = System.Drawing.SystemColors.Control
        Me.btnDelete.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnDelete.Enabled = False
        Me.btnDelete.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold)
        Me.btnDelete.Image = My.Resources.Resources.editdelete
        Me.btnDelete.Location = New System.Drawing.Point(147, 16)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(72, 54)
        Me.btnDelete.TabIndex = 7
        Me.btnDelete.Text = "Delete Item"
        Me.btnDelete.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnDelete.UseVisualStyleBackColor = False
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
        'txtMenuNo
        '
        Me.txtMenuNo.Location = New System.Drawing.Point(117, 16)
        Me.txtMenuNo.MaxLength = 7
        Me.txtMenuNo.Name = "txtMenuNo"
        Me.txtMenuNo.ReadOnly = True
        Me.txtMenuNo.Size = New System.Drawing.Size(68, 20)
        Me.txtMenuNo.TabIndex = 51
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.SystemColors.HotTrack
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label8.ForeColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.Label8.Location = New System.Drawing.Point(11, 16)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(100, 20)
        Me.Label8.TabIndex = 52
        Me.Label8.Text = "Menu No"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.HotTrack
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label6.ForeColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.Label6.Location = New System.Drawing.Point(11, 38)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(100, 20)
        Me.Label6.TabIndex = 45
        Me.Label6.Text = "Kd Menu Item"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtKdMenuItem
        '
        Me.txtKdMenuItem.Enabled = False
        Me.txtKdMenuItem.Location = New System.Drawing.Point(117, 37)
        Me.txtKdMenuItem.MaxLength = 7
        Me.txtKdMenuItem.Name = "txtKdMenuItem"
        Me.txtKdMenuItem.ReadOnly = True
        Me.txtKdMenuItem.Size = New System.Drawing.Size(105, 20)
        Me.txtKdMenuItem.TabIndex = 45
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.GroupBox3)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(532, 537)
        Me.Panel5.TabIndex = 40
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.DGVGrid)
        Me.GroupBox3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox3.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(532, 537)
        Me.GroupBox3.TabIndex = 40
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Master Menu"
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
        Me.DGVGrid.Size = New System.Drawing.Size(526, 518)
        Me.DGVGrid.TabIndex = 39
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Panel8)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(997, 43)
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
        Me.Panel8.TabIndex = 41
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
        Me.Splitter1.Location = New System.Drawing.Point(285, 0)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(3, 576)
        Me.Splitter1.TabIndex = 20
        Me.Splitter1.TabStop = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.PaleTurquoise
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.grpMenu)
        Me.Panel2.Controls.Add(Me.lblMode)
        Me.Panel2.Controls.Add(Me.Splitter1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(292, 580)
        Me.Panel2.TabIndex = 33
        '
        'grpMenu
        '
        Me.grpMenu.Controls.Add(Me.txtNama)
        Me.grpMenu.Controls.Add(Me.Label4)
        Me.grpMenu.Controls.Add(Me.txtKode)
        Me.grpMenu.Controls.Add(Me.Label12)
        Me.grpMenu.Location = New System.Drawing.Point(3, 10)
        Me.grpMenu.Name = "grpMenu"
        Me.grpMenu.Size = New System.Drawing.Size(276, 136)
        Me.grpMenu.TabIndex = 70
        Me.grpMenu.TabStop = False
        Me.grpMenu.Text = "Menu"
        '
        'txtNama
        '
        Me.txtNama.Location = New System.Drawing.Point(86, 35)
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
        Me.Label4.Location = New System.Drawing.Point(11, 36)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(72, 20)
        Me.Label4.TabIndex = 24
        Me.Label4.Text = "Nama Menu"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtKode
        '
        Me.txtKode.Location = New System.Drawing.Point(86, 14)
        Me.txtKode.MaxLength = 7
        Me.txtKode.Name = "txtKode"
        Me.txtKode.ReadOnly = True
        Me.txtKode.Size = New System.Drawing.Size(104, 20)
        Me.txtKode.TabIndex = 44
        '
        'Label12
        '
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label12.Location = New System.Drawing.Point(11, 14)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(72, 20)
        Me.Label12.TabIndex = 32
        Me.Label12.Text = "Kode"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMode
        '
        Me.lblMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMode.ForeColor = System.Drawing.Color.RoyalBlue
        Me.lblMode.Location = New System.Drawing.Point(46, 175)
        Me.lblMode.Name = "lblMode"
        Me.lblMode.Size = New System.Drawing.Size(147, 20)
        Me.lblMode.TabIndex = 46
        Me.lblMode.Text = "Mode: "
        Me.lblMode.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip1.ToolTipTitle = "Info"
        '
        'frmMasterMenuItem
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1289, 580)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel2)
        Me.Location = New System.Drawing.Point(10, 10)
        Me.Name = "frmMasterMenuItem"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Master Menu Item"
        Me.Panel1.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.DGVItem, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpRecipe.ResumeLayout(False)
        Me.grpRecipe.PerformLayout()
        Me.grpbtnRecipe.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.DGVGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.grpMenu.ResumeLayout(False)
        Me.grpMenu.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents DGVGrid As System.Windows.Forms.DataGridView
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents DGVItem As System.Windows.Forms.DataGridView
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents txtKode As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblMode As System.Windows.Forms.Label
    Friend WithEvents grpRecipe As System.Windows.Forms.GroupBox
    Friend WithEvents cboMenuItem As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents grpbtnRecipe As System.Windows.Forms.GroupBox
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents btnNew As System.Windows.Forms.Button
    Friend WithEvents txtKdMenuItem As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtMenuNo As System.Windows.Forms.TextBox
    Friend WithEvents btnSaveItemMenu As System.Windows.Forms.Button
    Friend WithEvents grpMenu As System.Windows.Forms.GroupBox
    Friend WithEvents txtNama As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents btnItem As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents lblRow As System.Windows.Forms.Label
    Friend WithEvents txtSearch As System.Windows.Forms.TextBox
    Friend WithEvents btnFilter As System.Windows.Forms.Button
    Friend WithEvents btnExport As System.Windows.Forms.Button
End Class
