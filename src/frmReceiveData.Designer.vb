<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReceiveData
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.LB = New System.Windows.Forms.ListBox()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.DGVGrid = New System.Windows.Forms.DataGridView()
        Me.No = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.OutletID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.OutletName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NamaZIP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NamaFile = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Table = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.JumlahData = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Tipe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HasilProses = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Waktu = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.btnStok = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.dtJurnal = New System.Windows.Forms.DateTimePicker()
        Me.btnJurnal = New System.Windows.Forms.Button()
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnValidasi = New System.Windows.Forms.Button()
        Me.btnFolder = New System.Windows.Forms.Button()
        Me.btnProses = New System.Windows.Forms.Button()
        Me.txtFile = New System.Windows.Forms.TextBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.Panel1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.DGVGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Panel1.Controls.Add(Me.Panel4)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 99)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1141, 551)
        Me.Panel1.TabIndex = 32
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.Panel6)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1141, 551)
        Me.Panel4.TabIndex = 41
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Panel6.Controls.Add(Me.Panel8)
        Me.Panel6.Controls.Add(Me.Panel5)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel6.Location = New System.Drawing.Point(0, 0)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(1141, 551)
        Me.Panel6.TabIndex = 1
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.GroupBox4)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel8.Location = New System.Drawing.Point(0, 365)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(1141, 186)
        Me.Panel8.TabIndex = 7
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.Color.White
        Me.GroupBox4.Controls.Add(Me.LB)
        Me.GroupBox4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox4.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(1141, 186)
        Me.GroupBox4.TabIndex = 4
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Action Result"
        '
        'LB
        '
        Me.LB.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LB.FormattingEnabled = True
        Me.LB.HorizontalScrollbar = True
        Me.LB.Location = New System.Drawing.Point(3, 16)
        Me.LB.Name = "LB"
        Me.LB.ScrollAlwaysVisible = True
        Me.LB.Size = New System.Drawing.Size(1135, 167)
        Me.LB.TabIndex = 1
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.GroupBox3)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(1141, 365)
        Me.Panel5.TabIndex = 5
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.DGVGrid)
        Me.GroupBox3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox3.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(1141, 365)
        Me.GroupBox3.TabIndex = 1
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "List "
        '
        'DGVGrid
        '
        Me.DGVGrid.AllowUserToAddRows = False
        Me.DGVGrid.AllowUserToDeleteRows = False
        Me.DGVGrid.AllowUserToResizeColumns = False
        Me.DGVGrid.AllowUserToResizeRows = False
        Me.DGVGrid.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DGVGrid.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DGVGrid.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DGVGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.No, Me.OutletID, Me.OutletName, Me.NamaZIP, Me.NamaFile, Me.Table, Me.JumlahData, Me.Tipe, Me.HasilProses, Me.Waktu})
        Me.DGVGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGVGrid.Location = New System.Drawing.Point(3, 16)
        Me.DGVGrid.MultiSelect = False
        Me.DGVGrid.Name = "DGVGrid"
        Me.DGVGrid.ReadOnly = True
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.Blue
        Me.DGVGrid.RowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGVGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGVGrid.Size = New System.Drawing.Size(1135, 346)
        Me.DGVGrid.TabIndex = 39
        '
        'No
        '
        Me.No.HeaderText = "No"
        Me.No.Name = "No"
        Me.No.ReadOnly = True
        Me.No.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.No.Width = 27
        '
        'OutletID
        '
        Me.OutletID.HeaderText = "OutletID"
        Me.OutletID.Name = "OutletID"
        Me.OutletID.ReadOnly = True
        Me.OutletID.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.OutletID.Width = 52
        '
        'OutletName
        '
        Me.OutletName.HeaderText = "OutletName"
        Me.OutletName.Name = "OutletName"
        Me.OutletName.ReadOnly = True
        Me.OutletName.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.OutletName.Width = 69
        '
        'NamaZIP
        '
        Me.NamaZIP.HeaderText = "NamaZIP"
        Me.NamaZIP.Name = "NamaZIP"
        Me.NamaZIP.ReadOnly = True
        Me.NamaZIP.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.NamaZIP.Width = 58
        '
        'NamaFile
        '
        Me.NamaFile.HeaderText = "NamaFile"
        Me.NamaFile.Name = "NamaFile"
        Me.NamaFile.ReadOnly = True
        Me.NamaFile.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.NamaFile.Width = 57
        '
        'Table
        '
        Me.Table.HeaderText = "Table"
        Me.Table.Name = "Table"
        Me.Table.ReadOnly = True
        Me.Table.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Table.Width = 40
        '
        'JumlahData
        '
        Me.JumlahData.HeaderText = "JumlahData"
        Me.JumlahData.Name = "JumlahData"
        Me.JumlahData.ReadOnly = True
        Me.JumlahData.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.JumlahData.Width = 69
        '
        'Tipe
        '
        Me.Tipe.HeaderText = "Tipe"
        Me.Tipe.Name = "Tipe"
        Me.Tipe.ReadOnly = True
        Me.Tipe.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Tipe.Width = 34
        '
        'HasilProses
        '
        Me.HasilProses.HeaderText = "HasilProses"
        Me.HasilProses.Name = "HasilProses"
        Me.HasilProses.ReadOnly = True
        Me.HasilProses.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.HasilProses.Width = 68
        '
        'Waktu
        '
        Me.Waktu.HeaderText = "Waktu"
        Me.Waktu.Name = "Waktu"
        Me.Waktu.ReadOnly = True
        Me.Waktu.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Waktu.Width = 45
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.btnStok)
        Me.GroupBox6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox6.Location = New System.Drawing.Point(576, 3)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(103, 82)
        Me.GroupBox6.TabIndex = 23
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Cek Transaksi"
        '
        'btnStok
        '
        Me.btnStok.BackColor = System.Drawing.Color.Thistle
        Me.btnStok.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnStok.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStok.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnStok.Image = Global.Dalnovel.My.Resources.Resources.maximize
        Me.btnStok.Location = New System.Drawing.Point(3, 16)
        Me.btnStok.Name = "btnStok"
        Me.btnStok.Size = New System.Drawing.Size(97, 63)
        Me.btnStok.TabIndex = 21
        Me.btnStok.Text = "Outstanding"
        Me.btnStok.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnStok.UseVisualStyleBackColor = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.dtJurnal)
        Me.GroupBox2.Controls.Add(Me.btnJurnal)
        Me.GroupBox2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox2.Location = New System.Drawing.Point(690, 3)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(200, 82)
        Me.GroupBox2.TabIndex = 22
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Re-Calculate Jurnal"
        '
        'dtJurnal
        '
        Me.dtJurnal.CustomFormat = "dd-MMM-yyyy"
        Me.dtJurnal.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtJurnal.Location = New System.Drawing.Point(7, 34)
        Me.dtJurnal.Name = "dtJurnal"
        Me.dtJurnal.Size = New System.Drawing.Size(110, 20)
        Me.dtJurnal.TabIndex = 22
        Me.dtJurnal.Value = New Date(2023, 4, 12, 10, 31, 19, 0)
        '
        'btnJurnal
        '
        Me.btnJurnal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnJurnal.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnJurnal.Location = New System.Drawing.Point(123, 16)
        Me.btnJurnal.Name = "btnJurnal"
        Me.btnJurnal.Size = New System.Drawing.Size(71, 60)
        Me.btnJurnal.TabIndex = 21
        Me.btnJurnal.Text = "Refresh Jurnal"
        Me.btnJurnal.UseVisualStyleBackColor = True
        '
        'Splitter1
        '
        Me.Splitter1.BackColor = System.Drawing.Color.Maroon
        Me.Splitter1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Splitter1.Location = New System.Drawing.Point(0, 92)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(1137, 3)
        Me.Splitter1.TabIndex = 20
        Me.Splitter1.TabStop = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.LightBlue
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.GroupBox6)
        Me.Panel2.Controls.Add(Me.GroupBox1)
        Me.Panel2.Controls.Add(Me.GroupBox2)
        Me.Panel2.Controls.Add(Me.Splitter1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1141, 99)
        Me.Panel2.TabIndex = 33
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnValidasi)
        Me.GroupBox1.Controls.Add(Me.btnFolder)
        Me.GroupBox1.Controls.Add(Me.btnProses)
        Me.GroupBox1.Controls.Add(Me.txtFile)
        Me.GroupBox1.Location = New System.Drawing.Point(10, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(554, 83)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Penerimaan Data Outlet"
        '
        'btnValidasi
        '
        Me.btnValidasi.Image = Global.Dalnovel.My.Resources.Resources.check
        Me.btnValidasi.Location = New System.Drawing.Point(371, 14)
        Me.btnValidasi.Name = "btnValidasi"
        Me.btnValidasi.Size = New System.Drawing.Size(86, 58)
        Me.btnValidasi.TabIndex = 7
        Me.btnValidasi.Text = "Validasi File"
        Me.btnValidasi.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnValidasi.UseVisualStyleBackColor = True
        '
        'btnFolder
        '
        Me.btnFolder.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnFolder.Image = Global.Dalnovel.My.Resources.Resources.magnifier
        Me.btnFolder.Location = New System.Drawing.Point(6, 14)
        Me.btnFolder.Name = "btnFolder"
        Me.btnFolder.Size = New System.Drawing.Size(86, 58)
        Me.btnFolder.TabIndex = 1
        Me.btnFolder.Text = "Cari Folder"
        Me.btnFolder.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnFolder.UseVisualStyleBackColor = True
        '
        'btnProses
        '
        Me.btnProses.Image = Global.Dalnovel.My.Resources.Resources.filesave
        Me.btnProses.Location = New System.Drawing.Point(463, 14)
        Me.btnProses.Name = "btnProses"
        Me.btnProses.Size = New System.Drawing.Size(86, 58)
        Me.btnProses.TabIndex = 6
        Me.btnProses.Text = "Save to HO"
        Me.btnProses.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnProses.UseVisualStyleBackColor = True
        '
        'txtFile
        '
        Me.txtFile.Location = New System.Drawing.Point(98, 33)
        Me.txtFile.Name = "txtFile"
        Me.txtFile.Size = New System.Drawing.Size(267, 20)
        Me.txtFile.TabIndex = 0
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip1.ToolTipTitle = "Info"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'frmReceiveData
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1141, 650)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel2)
        Me.Location = New System.Drawing.Point(10, 10)
        Me.Name = "frmReceiveData"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Receive Data"
        Me.Panel1.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel8.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.DGVGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel1 As Windows.Forms.Panel
    Friend WithEvents Panel2 As Windows.Forms.Panel
    Friend WithEvents Splitter1 As Windows.Forms.Splitter
    Friend WithEvents ToolTip1 As Windows.Forms.ToolTip
    Friend WithEvents Panel4 As Windows.Forms.Panel
    Friend WithEvents Panel6 As Windows.Forms.Panel
    Friend WithEvents GroupBox1 As Windows.Forms.GroupBox
    Friend WithEvents btnFolder As Windows.Forms.Button
    Friend WithEvents txtFile As Windows.Forms.TextBox
    Friend WithEvents Panel5 As Windows.Forms.Panel
    Friend WithEvents GroupBox3 As Windows.Forms.GroupBox
    Friend WithEvents DGVGrid As Windows.Forms.DataGridView
    Friend WithEvents OpenFileDialog1 As Windows.Forms.OpenFileDialog
    Friend WithEvents btnValidasi As Windows.Forms.Button
    Friend WithEvents GroupBox6 As Windows.Forms.GroupBox
    Friend WithEvents btnStok As Windows.Forms.Button
    Friend WithEvents GroupBox2 As Windows.Forms.GroupBox
    Friend WithEvents dtJurnal As Windows.Forms.DateTimePicker
    Friend WithEvents btnJurnal As Windows.Forms.Button
    Friend WithEvents No As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OutletID As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OutletName As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NamaZIP As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NamaFile As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Table As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents JumlahData As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Tipe As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HasilProses As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Waktu As Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnProses As Windows.Forms.Button
    Friend WithEvents FolderBrowserDialog1 As Windows.Forms.FolderBrowserDialog
    Friend WithEvents Panel8 As Windows.Forms.Panel
    Friend WithEvents GroupBox4 As Windows.Forms.GroupBox
    Friend WithEvents LB As Windows.Forms.ListBox
End Class
