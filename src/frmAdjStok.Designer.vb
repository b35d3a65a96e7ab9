<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAdjStok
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
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.DGVGrid = New System.Windows.Forms.DataGridView()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.btnFilter = New System.Windows.Forms.Button()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.dtFrom = New System.Windows.Forms.DateTimePicker()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.dtTo = New System.Windows.Forms.DateTimePicker()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.grpbtnMenu = New System.Windows.Forms.GroupBox()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnNew = New System.Windows.Forms.Button()
        Me.Header = New System.Windows.Forms.GroupBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtNoAdj = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtIDOutlet = New System.Windows.Forms.TextBox()
        Me.txtNamaOutlet = New System.Windows.Forms.TextBox()
        Me.txtKetOutlet = New System.Windows.Forms.TextBox()
        Me.btnOutlet = New System.Windows.Forms.Button()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtKet = New System.Windows.Forms.TextBox()
        Me.grpItem = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtKdBarang = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtNamaBarang = New System.Windows.Forms.TextBox()
        Me.btnBarang = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lblStok = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtQty1 = New System.Windows.Forms.TextBox()
        Me.lblSatuan1 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.txtQty3 = New System.Windows.Forms.TextBox()
        Me.lblSatuan3 = New System.Windows.Forms.Label()
        Me.rbTambah = New System.Windows.Forms.RadioButton()
        Me.rbKurang = New System.Windows.Forms.RadioButton()
        Me.Panel1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.DGVGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.grpbtnMenu.SuspendLayout()
        Me.Header.SuspendLayout()
        Me.grpItem.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Panel1.Controls.Add(Me.GroupBox2)
        Me.Panel1.Controls.Add(Me.Panel3)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Name = "Panel1"
        Me.Panel1.TabIndex = 32
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.DGVGrid)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox2.ForeColor = System.Drawing.Color.White
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "List Adjustment Stock"
        '
        'DGVGrid
        '
        Me.DGVGrid.AllowUserToAddRows = False
        Me.DGVGrid.AllowUserToDeleteRows = False
        Me.DGVGrid.AllowUserToResizeRows = False
        Me.DGVGrid.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGVGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGVGrid.MultiSelect = False
        Me.DGVGrid.Name = "DGVGrid"
        Me.DGVGrid.ReadOnly = True
        Me.DGVGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGVGrid.TabIndex = 39
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.btnFilter)
        Me.Panel3.Controls.Add(Me.Label15)
        Me.Panel3.Controls.Add(Me.dtFrom)
        Me.Panel3.Controls.Add(Me.Label16)
        Me.Panel3.Controls.Add(Me.dtTo)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(865, 43)
        Me.Panel3.TabIndex = 40
        '
        'btnFilter
        '
        Me.btnFilter.BackColor = System.Drawing.SystemColors.Control
        Me.btnFilter.Image = My.Resources.Resources.filter
        Me.btnFilter.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnFilter.Location = New System.Drawing.Point(0, 0)
        Me.btnFilter.Name = "btnFilter"
        Me.btnFilter.Size = New System.Drawing.Size(84, 43)
        Me.btnFilter.TabIndex = 62
        Me.btnFilter.Text = "Filter/Load"
        Me.btnFilter.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnFilter.UseVisualStyleBackColor = False
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.White
        Me.Label15.Location = New System.Drawing.Point(100, 13)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(44, 20)
        Me.Label15.Text = "From : "
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dtFrom
        '
        Me.dtFrom.CustomFormat = "dd-MM-yyyy"
        Me.dtFrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtFrom.Location = New System.Drawing.Point(148, 13)
        Me.dtFrom.MaxDate = New Date(2100, 12, 31, 0, 0, 0, 0)
        Me.dtFrom.MinDate = New Date(2020, 1, 1, 0, 0, 0, 0)
        Me.dtFrom.Name = "dtFrom"
        Me.dtFrom.Size = New System.Drawing.Size(94, 20)
        Me.dtFrom.TabIndex = 71
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.White
        Me.Label16.Location = New System.Drawing.Point(248, 13)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(31, 20)
        Me.Label16.Text = "To : "
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dtTo
        '
        Me.dtTo.CustomFormat = "dd-MM-yyyy"
        Me.dtTo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtTo.Location = New System.Drawing.Point(280, 13)
        Me.dtTo.MaxDate = New Date(2100, 12, 31, 0, 0, 0, 0)
        Me.dtTo.MinDate = New Date(2020, 1, 1, 0, 0, 0, 0)
        Me.dtTo.Name = "dtTo"
        Me.dtTo.Size = New System.Drawing.Size(94, 20)
        Me.dtTo.TabIndex = 72
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.PaleTurquoise
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.grpItem)
        Me.Panel2.Controls.Add(Me.Header)
        Me.Panel2.Controls.Add(Me.grpbtnMenu)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(366, 650)
        Me.Panel2.TabIndex = 33
        '
        'grpbtnMenu
        '
        Me.grpbtnMenu.Controls.Add(Me.btnSave)
        Me.grpbtnMenu.Controls.Add(Me.btnNew)
        Me.grpbtnMenu.Location = New System.Drawing.Point(20, 5)
        Me.grpbtnMenu.Name = "grpbtnMenu"
        Me.grpbtnMenu.Size = New System.Drawing.Size(323, 70)
        Me.grpbtnMenu.TabIndex = 61
        Me.grpbtnMenu.TabStop = False
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.Color.Green
        Me.btnSave.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.ForeColor = System.Drawing.Color.Ivory
        Me.btnSave.Image = My.Resources.Resources.filesave
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(72, 51)
        Me.btnSave.TabIndex = 7
        Me.btnSave.Text = "Save"
        Me.btnSave.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'btnNew
        '
        Me.btnNew.BackColor = System.Drawing.Color.PaleTurquoise
        Me.btnNew.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnNew.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNew.ForeColor = System.Drawing.Color.ForestGreen
        Me.btnNew.Image = My.Resources.Resources.folder_new
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(72, 51)
        Me.btnNew.TabIndex = 6
        Me.btnNew.Text = "New Data"
        Me.btnNew.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnNew.UseVisualStyleBackColor = False
        '
        'Header
        '
        Me.Header.Controls.Add(Me.Label6)
        Me.Header.Controls.Add(Me.txtNoAdj)
        Me.Header.Controls.Add(Me.Label11)
        Me.Header.Controls.Add(Me.txtIDOutlet)
        Me.Header.Controls.Add(Me.txtNamaOutlet)
        Me.Header.Controls.Add(Me.txtKetOutlet)
        Me.Header.Controls.Add(Me.btnOutlet)
        Me.Header.Controls.Add(Me.Label13)
        Me.Header.Controls.Add(Me.txtKet)
        Me.Header.Location = New System.Drawing.Point(3, 80)
        Me.Header.Name = "Header"
        Me.Header.Size = New System.Drawing.Size(350, 115)
        Me.Header.TabIndex = 59
        Me.Header.TabStop = False
        Me.Header.Text = "Header"
        '
        'Label6
        '
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label6.Location = New System.Drawing.Point(11, 18)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(81, 20)
        Me.Label6.Text = "No"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtNoAdj
        '
        Me.txtNoAdj.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNoAdj.Location = New System.Drawing.Point(98, 17)
        Me.txtNoAdj.Name = "txtNoAdj"
        Me.txtNoAdj.ReadOnly = True
        Me.txtNoAdj.Size = New System.Drawing.Size(246, 20)
        Me.txtNoAdj.TabIndex = 5
        Me.txtNoAdj.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label11
        '
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label11.Location = New System.Drawing.Point(11, 40)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(81, 20)
        Me.Label11.Text = "Outlet"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtIDOutlet
        '
        Me.txtIDOutlet.Location = New System.Drawing.Point(98, 40)
        Me.txtIDOutlet.Name = "txtIDOutlet"
        Me.txtIDOutlet.ReadOnly = True
        Me.txtIDOutlet.Size = New System.Drawing.Size(39, 20)
        Me.txtIDOutlet.TabIndex = 91
        '
        'txtNamaOutlet
        '
        Me.txtNamaOutlet.Location = New System.Drawing.Point(139, 40)
        Me.txtNamaOutlet.Name = "txtNamaOutlet"
        Me.txtNamaOutlet.ReadOnly = True
        Me.txtNamaOutlet.Size = New System.Drawing.Size(43, 20)
        Me.txtNamaOutlet.TabIndex = 90
        '
        'txtKetOutlet
        '
        Me.txtKetOutlet.Location = New System.Drawing.Point(184, 40)
        Me.txtKetOutlet.Name = "txtKetOutlet"
        Me.txtKetOutlet.ReadOnly = True
        Me.txtKetOutlet.Size = New System.Drawing.Size(130, 20)
        Me.txtKetOutlet.TabIndex = 102
        '
        'btnOutlet
        '
        Me.btnOutlet.Image = My.Resources.Resources.magnifier
        Me.btnOutlet.Location = New System.Drawing.Point(316, 39)
        Me.btnOutlet.Name = "btnOutlet"
        Me.btnOutlet.Size = New System.Drawing.Size(28, 23)
        Me.btnOutlet.TabIndex = 89
        Me.btnOutlet.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label13.Location = New System.Drawing.Point(11, 65)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(81, 20)
        Me.Label13.Text = "Keterangan"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtKet
        '
        Me.txtKet.Location = New System.Drawing.Point(98, 65)
        Me.txtKet.MaxLength = 100
        Me.txtKet.Multiline = True
        Me.txtKet.Name = "txtKet"
        Me.txtKet.Size = New System.Drawing.Size(246, 41)
        Me.txtKet.TabIndex = 75
        '
        'grpItem
        '
        Me.grpItem.Controls.Add(Me.Label3)
        Me.grpItem.Controls.Add(Me.txtKdBarang)
        Me.grpItem.Controls.Add(Me.Label7)
        Me.grpItem.Controls.Add(Me.txtNamaBarang)
        Me.grpItem.Controls.Add(Me.btnBarang)
        Me.grpItem.Controls.Add(Me.Label8)
        Me.grpItem.Controls.Add(Me.lblStok)
        Me.grpItem.Controls.Add(Me.Label22)
        Me.grpItem.Controls.Add(Me.txtQty1)
        Me.grpItem.Controls.Add(Me.lblSatuan1)
        Me.grpItem.Controls.Add(Me.Label23)
        Me.grpItem.Controls.Add(Me.txtQty3)
        Me.grpItem.Controls.Add(Me.lblSatuan3)
        Me.grpItem.Controls.Add(Me.rbTambah)
        Me.grpItem.Controls.Add(Me.rbKurang)
        Me.grpItem.Location = New System.Drawing.Point(3, 200)
        Me.grpItem.Name = "grpItem"
        Me.grpItem.Size = New System.Drawing.Size(350, 160)
        Me.grpItem.TabIndex = 60
        Me.grpItem.TabStop = False
        Me.grpItem.Text = "Barang"
        '
        'Label3
        '
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label3.Location = New System.Drawing.Point(11, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(81, 20)
        Me.Label3.Text = "Kode"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        'Label7
        '
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label7.Location = New System.Drawing.Point(11, 38)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(81, 20)
        Me.Label7.Text = "Nama Barang"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtNamaBarang
        '
        Me.txtNamaBarang.Location = New System.Drawing.Point(98, 38)
        Me.txtNamaBarang.Name = "txtNamaBarang"
        Me.txtNamaBarang.ReadOnly = True
        Me.txtNamaBarang.Size = New System.Drawing.Size(216, 20)
        Me.txtNamaBarang.TabIndex = 94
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
        'Label8
        '
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label8.Location = New System.Drawing.Point(11, 60)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(81, 20)
        Me.Label8.Text = "Stok"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblStok
        '
        Me.lblStok.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStok.Location = New System.Drawing.Point(98, 60)
        Me.lblStok.Name = "lblStok"
        Me.lblStok.Size = New System.Drawing.Size(216, 20)
        Me.lblStok.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label22
        '
        Me.Label22.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label22.Location = New System.Drawing.Point(11, 82)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(81, 20)
        Me.Label22.Text = "Qty-1"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtQty1
        '
        Me.txtQty1.Location = New System.Drawing.Point(98, 82)
        Me.txtQty1.Name = "txtQty1"
        Me.txtQty1.Size = New System.Drawing.Size(78, 20)
        Me.txtQty1.TabIndex = 81
        Me.txtQty1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblSatuan1
        '
        Me.lblSatuan1.AutoSize = True
        Me.lblSatuan1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSatuan1.Location = New System.Drawing.Point(182, 85)
        Me.lblSatuan1.Name = "lblSatuan1"
        Me.lblSatuan1.Size = New System.Drawing.Size(0, 15)
        '
        'Label23
        '
        Me.Label23.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label23.Location = New System.Drawing.Point(11, 104)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(81, 20)
        Me.Label23.Text = "Qty-3"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtQty3
        '
        Me.txtQty3.Location = New System.Drawing.Point(98, 104)
        Me.txtQty3.Name = "txtQty3"
        Me.txtQty3.Size = New System.Drawing.Size(78, 20)
        Me.txtQty3.TabIndex = 86
        Me.txtQty3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblSatuan3
        '
        Me.lblSatuan3.AutoSize = True
        Me.lblSatuan3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSatuan3.Location = New System.Drawing.Point(182, 107)
        Me.lblSatuan3.Name = "lblSatuan3"
        Me.lblSatuan3.Size = New System.Drawing.Size(0, 15)
        '
        'rbTambah
        '
        Me.rbTambah.AutoSize = True
        Me.rbTambah.Checked = True
        Me.rbTambah.Location = New System.Drawing.Point(98, 132)
        Me.rbTambah.Name = "rbTambah"
        Me.rbTambah.TabIndex = 87
        Me.rbTambah.TabStop = True
        Me.rbTambah.Text = "Tambah (+)"
        Me.rbTambah.UseVisualStyleBackColor = True
        '
        'rbKurang
        '
        Me.rbKurang.AutoSize = True
        Me.rbKurang.Location = New System.Drawing.Point(200, 132)
        Me.rbKurang.Name = "rbKurang"
        Me.rbKurang.TabIndex = 88
        Me.rbKurang.Text = "Kurang (-)"
        Me.rbKurang.UseVisualStyleBackColor = True
        '
        'frmAdjStok
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1231, 650)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel2)
        Me.Location = New System.Drawing.Point(10, 10)
        Me.Name = "frmAdjStok"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Adjustment Stock"
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.DGVGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.grpbtnMenu.ResumeLayout(False)
        Me.Header.ResumeLayout(False)
        Me.Header.PerformLayout()
        Me.grpItem.ResumeLayout(False)
        Me.grpItem.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents DGVGrid As System.Windows.Forms.DataGridView
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents btnFilter As System.Windows.Forms.Button
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents dtFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents dtTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents grpbtnMenu As System.Windows.Forms.GroupBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnNew As System.Windows.Forms.Button
    Friend WithEvents Header As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtNoAdj As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtIDOutlet As System.Windows.Forms.TextBox
    Friend WithEvents txtNamaOutlet As System.Windows.Forms.TextBox
    Friend WithEvents txtKetOutlet As System.Windows.Forms.TextBox
    Friend WithEvents btnOutlet As System.Windows.Forms.Button
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtKet As System.Windows.Forms.TextBox
    Friend WithEvents grpItem As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtKdBarang As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtNamaBarang As System.Windows.Forms.TextBox
    Friend WithEvents btnBarang As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lblStok As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txtQty1 As System.Windows.Forms.TextBox
    Friend WithEvents lblSatuan1 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents txtQty3 As System.Windows.Forms.TextBox
    Friend WithEvents lblSatuan3 As System.Windows.Forms.Label
    Friend WithEvents rbTambah As System.Windows.Forms.RadioButton
    Friend WithEvents rbKurang As System.Windows.Forms.RadioButton
End Class
