<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSendData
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
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.LB = New System.Windows.Forms.ListBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.btnCreate = New System.Windows.Forms.Button()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.DGVGrid = New System.Windows.Forms.DataGridView()
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.btnSearch = New System.Windows.Forms.Button()
        Me.cboType = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtKetAsal = New System.Windows.Forms.TextBox()
        Me.txtIDAsal = New System.Windows.Forms.TextBox()
        Me.txtNamaAsal = New System.Windows.Forms.TextBox()
        Me.btnOutletAsal = New System.Windows.Forms.Button()
        Me.lblOutlet = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lblTgl = New System.Windows.Forms.Label()
        Me.dtTgl = New System.Windows.Forms.DateTimePicker()
        Me.Panel1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.DGVGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.DarkOliveGreen
        Me.Panel1.Controls.Add(Me.Panel4)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 69)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(978, 581)
        Me.Panel1.TabIndex = 32
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.Panel6)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(978, 581)
        Me.Panel4.TabIndex = 41
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Panel6.Controls.Add(Me.Panel8)
        Me.Panel6.Controls.Add(Me.Panel3)
        Me.Panel6.Controls.Add(Me.Panel7)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel6.Location = New System.Drawing.Point(0, 0)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(978, 581)
        Me.Panel6.TabIndex = 1
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.GroupBox4)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel8.Location = New System.Drawing.Point(0, 293)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(978, 288)
        Me.Panel8.TabIndex = 7
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.Color.White
        Me.GroupBox4.Controls.Add(Me.LB)
        Me.GroupBox4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox4.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(978, 288)
        Me.GroupBox4.TabIndex = 4
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Action Result"
        '
        'LB
        '
        Me.LB.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LB.FormattingEnabled = True
        Me.LB.Location = New System.Drawing.Point(3, 16)
        Me.LB.Name = "LB"
        Me.LB.Size = New System.Drawing.Size(972, 269)
        Me.LB.TabIndex = 0
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.btnCreate)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 240)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(978, 53)
        Me.Panel3.TabIndex = 4
        '
        'btnCreate
        '
        Me.btnCreate.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold)
        Me.btnCreate.Image = My.Resources.Resources.edit24
        Me.btnCreate.Location = New System.Drawing.Point(3, 0)
        Me.btnCreate.Name = "btnCreate"
        Me.btnCreate.Size = New System.Drawing.Size(73, 51)
        Me.btnCreate.TabIndex = 0
        Me.btnCreate.Text = "Create File"
        Me.btnCreate.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnCreate.UseVisualStyleBackColor = True
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.GroupBox3)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel7.Location = New System.Drawing.Point(0, 0)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(978, 240)
        Me.Panel7.TabIndex = 6
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.DGVGrid)
        Me.GroupBox3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox3.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(978, 240)
        Me.GroupBox3.TabIndex = 1
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "List Data"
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
        Me.DGVGrid.Size = New System.Drawing.Size(972, 221)
        Me.DGVGrid.TabIndex = 39
        '
        'Splitter1
        '
        Me.Splitter1.BackColor = System.Drawing.Color.Maroon
        Me.Splitter1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Splitter1.Location = New System.Drawing.Point(0, 62)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(974, 3)
        Me.Splitter1.TabIndex = 20
        Me.Splitter1.TabStop = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.LightBlue
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.btnSearch)
        Me.Panel2.Controls.Add(Me.cboType)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.dtTgl)
        Me.Panel2.Controls.Add(Me.lblTgl)
        Me.Panel2.Controls.Add(Me.txtKetAsal)
        Me.Panel2.Controls.Add(Me.txtIDAsal)
        Me.Panel2.Controls.Add(Me.txtNamaAsal)
        Me.Panel2.Controls.Add(Me.btnOutletAsal)
        Me.Panel2.Controls.Add(Me.lblOutlet)
        Me.Panel2.Controls.Add(Me.Splitter1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(978, 69)
        Me.Panel2.TabIndex = 33
        '
        'btnSearch
        '
        Me.btnSearch.Image = My.Resources.Resources.arrow_continue
        Me.btnSearch.Location = New System.Drawing.Point(349, 3)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(90, 54)
        Me.btnSearch.TabIndex = 110
        Me.btnSearch.Text = "Get Data"
        Me.btnSearch.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'cboType
        '
        Me.cboType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboType.FormattingEnabled = True
        Me.cboType.Items.AddRange(New Object() {"ADJUSTMENT", "STOK SYNC", "MASTER DATA", "DATA UPDATE"})
        Me.cboType.Location = New System.Drawing.Point(97, 7)
        Me.cboType.Name = "cboType"
        Me.cboType.Size = New System.Drawing.Size(150, 21)
        Me.cboType.TabIndex = 109
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Cyan
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label2.Location = New System.Drawing.Point(10, 7)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(81, 20)
        Me.Label2.TabIndex = 108
        Me.Label2.Text = "Type File"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtKetAsal
        '
        Me.txtKetAsal.Location = New System.Drawing.Point(183, 34)
        Me.txtKetAsal.Name = "txtKetAsal"
        Me.txtKetAsal.ReadOnly = True
        Me.txtKetAsal.Size = New System.Drawing.Size(130, 20)
        Me.txtKetAsal.TabIndex = 102
        '
        'txtIDAsal
        '
        Me.txtIDAsal.Location = New System.Drawing.Point(97, 34)
        Me.txtIDAsal.Name = "txtIDAsal"
        Me.txtIDAsal.ReadOnly = True
        Me.txtIDAsal.Size = New System.Drawing.Size(39, 20)
        Me.txtIDAsal.TabIndex = 91
        '
        'txtNamaAsal
        '
        Me.txtNamaAsal.Location = New System.Drawing.Point(138, 34)
        Me.txtNamaAsal.Name = "txtNamaAsal"
        Me.txtNamaAsal.ReadOnly = True
        Me.txtNamaAsal.Size = New System.Drawing.Size(43, 20)
        Me.txtNamaAsal.TabIndex = 90
        '
        'btnOutletAsal
        '
        Me.btnOutletAsal.Image = My.Resources.Resources.magnifier
        Me.btnOutletAsal.Location = New System.Drawing.Point(315, 33)
        Me.btnOutletAsal.Name = "btnOutletAsal"
        Me.btnOutletAsal.Size = New System.Drawing.Size(28, 23)
        Me.btnOutletAsal.TabIndex = 89
        Me.btnOutletAsal.UseVisualStyleBackColor = True
        '
        'lblOutlet
        '
        Me.lblOutlet.BackColor = System.Drawing.Color.Cyan
        Me.lblOutlet.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblOutlet.Location = New System.Drawing.Point(10, 34)
        Me.lblOutlet.Name = "lblOutlet"
        Me.lblOutlet.Size = New System.Drawing.Size(81, 20)
        Me.lblOutlet.TabIndex = 66
        Me.lblOutlet.Text = "Outlet"
        Me.lblOutlet.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip1.ToolTipTitle = "Info"
        '
        'lblTgl
        '
        Me.lblTgl.BackColor = System.Drawing.Color.Cyan
        Me.lblTgl.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTgl.Location = New System.Drawing.Point(497, 30)
        Me.lblTgl.Name = "lblTgl"
        Me.lblTgl.Size = New System.Drawing.Size(81, 20)
        Me.lblTgl.TabIndex = 106
        Me.lblTgl.Text = "Tanggal"
        Me.lblTgl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblTgl.Visible = False
        '
        'dtTgl
        '
        Me.dtTgl.CustomFormat = "dd-MMM-yyyy"
        Me.dtTgl.Enabled = False
        Me.dtTgl.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtTgl.Location = New System.Drawing.Point(584, 30)
        Me.dtTgl.MaxDate = New Date(2100, 12, 31, 0, 0, 0, 0)
        Me.dtTgl.MinDate = New Date(2020, 1, 1, 0, 0, 0, 0)
        Me.dtTgl.Name = "dtTgl"
        Me.dtTgl.Size = New System.Drawing.Size(89, 20)
        Me.dtTgl.TabIndex = 107
        Me.dtTgl.Visible = False
        '
        'frmSendData
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(978, 650)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel2)
        Me.Location = New System.Drawing.Point(10, 10)
        Me.Name = "frmSendData"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Send Data"
        Me.Panel1.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel8.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.DGVGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents lblOutlet As System.Windows.Forms.Label
    Friend WithEvents btnOutletAsal As System.Windows.Forms.Button
    Friend WithEvents txtNamaAsal As System.Windows.Forms.TextBox
    Friend WithEvents txtIDAsal As System.Windows.Forms.TextBox
    Friend WithEvents txtKetAsal As System.Windows.Forms.TextBox
    Friend WithEvents btnCreate As System.Windows.Forms.Button
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents DGVGrid As System.Windows.Forms.DataGridView
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents cboType As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LB As System.Windows.Forms.ListBox
    Friend WithEvents dtTgl As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblTgl As System.Windows.Forms.Label
End Class
