<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNeracaSaldo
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmNeracaSaldo))
        Me.PageSetupDialog1 = New System.Windows.Forms.PageSetupDialog()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.CRV = New CrystalDecisions.Windows.Forms.CrystalReportViewer()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.dtYearPeriode = New System.Windows.Forms.DateTimePicker()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.dtFromPerbandingan = New System.Windows.Forms.DateTimePicker()
        Me.dtToPerbandingan = New System.Windows.Forms.DateTimePicker()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cboJenis = New ClassLibrary1.MComboBox()
        Me.btnClearOut = New System.Windows.Forms.Button()
        Me.txtKetOut = New System.Windows.Forms.TextBox()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.txtIDOut = New System.Windows.Forms.TextBox()
        Me.btnOut = New System.Windows.Forms.Button()
        Me.txtNamaOut = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dtFromPeriode = New System.Windows.Forms.DateTimePicker()
        Me.dtToPeriode = New System.Windows.Forms.DateTimePicker()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'PrintPreviewDialog1
        '
        Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog1.Enabled = True
        Me.PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        Me.PrintPreviewDialog1.Visible = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Coral
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(821, 40)
        Me.Panel1.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Trebuchet MS", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label1.Location = New System.Drawing.Point(330, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(160, 27)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "NERACA SALDO"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Panel4)
        Me.Panel2.Controls.Add(Me.Panel3)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 40)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(821, 494)
        Me.Panel2.TabIndex = 1
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.CRV)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(261, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(560, 494)
        Me.Panel4.TabIndex = 2
        '
        'CRV
        '
        Me.CRV.ActiveViewIndex = -1
        Me.CRV.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CRV.Cursor = System.Windows.Forms.Cursors.Default
        Me.CRV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CRV.Location = New System.Drawing.Point(0, 0)
        Me.CRV.Name = "CRV"
        Me.CRV.Size = New System.Drawing.Size(560, 494)
        Me.CRV.TabIndex = 0
        Me.CRV.ToolPanelView = CrystalDecisions.Windows.Forms.ToolPanelViewType.None
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Panel3.Controls.Add(Me.Label8)
        Me.Panel3.Controls.Add(Me.dtYearPeriode)
        Me.Panel3.Controls.Add(Me.Label6)
        Me.Panel3.Controls.Add(Me.Label7)
        Me.Panel3.Controls.Add(Me.dtFromPerbandingan)
        Me.Panel3.Controls.Add(Me.dtToPerbandingan)
        Me.Panel3.Controls.Add(Me.Label5)
        Me.Panel3.Controls.Add(Me.Label4)
        Me.Panel3.Controls.Add(Me.cboJenis)
        Me.Panel3.Controls.Add(Me.btnClearOut)
        Me.Panel3.Controls.Add(Me.txtKetOut)
        Me.Panel3.Controls.Add(Me.btnPrint)
        Me.Panel3.Controls.Add(Me.txtIDOut)
        Me.Panel3.Controls.Add(Me.btnOut)
        Me.Panel3.Controls.Add(Me.txtNamaOut)
        Me.Panel3.Controls.Add(Me.Label3)
        Me.Panel3.Controls.Add(Me.Label2)
        Me.Panel3.Controls.Add(Me.dtFromPeriode)
        Me.Panel3.Controls.Add(Me.dtToPeriode)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(261, 494)
        Me.Panel3.TabIndex = 1
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(74, 73)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(10, 20)
        Me.Label8.TabIndex = 134
        Me.Label8.Text = ":"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dtYearPeriode
        '
        Me.dtYearPeriode.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtYearPeriode.CustomFormat = "yyyy"
        Me.dtYearPeriode.Enabled = False
        Me.dtYearPeriode.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtYearPeriode.Location = New System.Drawing.Point(10, 75)
        Me.dtYearPeriode.MaxDate = New Date(2100, 12, 31, 0, 0, 0, 0)
        Me.dtYearPeriode.MinDate = New Date(2020, 1, 1, 0, 0, 0, 0)
        Me.dtYearPeriode.Name = "dtYearPeriode"
        Me.dtYearPeriode.ShowUpDown = True
        Me.dtYearPeriode.Size = New System.Drawing.Size(60, 20)
        Me.dtYearPeriode.TabIndex = 133
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Blue
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(10, 108)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(106, 20)
        Me.Label6.TabIndex = 132
        Me.Label6.Text = "Perbandingan  :"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(97, 132)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(46, 20)
        Me.Label7.TabIndex = 131
        Me.Label7.Text = "vs"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dtFromPerbandingan
        '
        Me.dtFromPerbandingan.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtFromPerbandingan.CustomFormat = "MMM-yyyy"
        Me.dtFromPerbandingan.Enabled = False
        Me.dtFromPerbandingan.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtFromPerbandingan.Location = New System.Drawing.Point(10, 133)
        Me.dtFromPerbandingan.MaxDate = New Date(2100, 12, 31, 0, 0, 0, 0)
        Me.dtFromPerbandingan.MinDate = New Date(2020, 1, 1, 0, 0, 0, 0)
        Me.dtFromPerbandingan.Name = "dtFromPerbandingan"
        Me.dtFromPerbandingan.Size = New System.Drawing.Size(87, 20)
        Me.dtFromPerbandingan.TabIndex = 129
        '
        'dtToPerbandingan
        '
        Me.dtToPerbandingan.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtToPerbandingan.CustomFormat = "MMM-yyyy"
        Me.dtToPerbandingan.Enabled = False
        Me.dtToPerbandingan.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtToPerbandingan.Location = New System.Drawing.Point(144, 133)
        Me.dtToPerbandingan.MaxDate = New Date(2100, 12, 31, 0, 0, 0, 0)
        Me.dtToPerbandingan.MinDate = New Date(2020, 1, 1, 0, 0, 0, 0)
        Me.dtToPerbandingan.Name = "dtToPerbandingan"
        Me.dtToPerbandingan.Size = New System.Drawing.Size(87, 20)
        Me.dtToPerbandingan.TabIndex = 130
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Blue
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(10, 50)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(68, 20)
        Me.Label5.TabIndex = 128
        Me.Label5.Text = "Periode  :"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Gold
        Me.Label4.Location = New System.Drawing.Point(9, 14)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(97, 20)
        Me.Label4.TabIndex = 127
        Me.Label4.Text = "Jenis Neraca : "
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboJenis
        '
        Me.cboJenis.ArrowColor = System.Drawing.Color.MediumBlue
        Me.cboJenis.BorderColor = System.Drawing.Color.MediumBlue
        Me.cboJenis.BorderFocusColor = System.Drawing.Color.MediumBlue
        Me.cboJenis.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboJenis.FormattingEnabled = True
        Me.cboJenis.Items.AddRange(New Object() {"PERIODE", "PERBANDINGAN"})
        Me.cboJenis.Location = New System.Drawing.Point(108, 15)
        Me.cboJenis.Name = "cboJenis"
        Me.cboJenis.Size = New System.Drawing.Size(125, 21)
        Me.cboJenis.TabIndex = 126
        '
        'btnClearOut
        '
        Me.btnClearOut.Image = My.Resources.Resources.editdelete
        Me.btnClearOut.Location = New System.Drawing.Point(227, 188)
        Me.btnClearOut.Name = "btnClearOut"
        Me.btnClearOut.Size = New System.Drawing.Size(28, 23)
        Me.btnClearOut.TabIndex = 125
        Me.btnClearOut.UseVisualStyleBackColor = True
        '
        'txtKetOut
        '
        Me.txtKetOut.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtKetOut.Location = New System.Drawing.Point(81, 190)
        Me.txtKetOut.Name = "txtKetOut"
        Me.txtKetOut.ReadOnly = True
        Me.txtKetOut.Size = New System.Drawing.Size(114, 20)
        Me.txtKetOut.TabIndex = 124
        '
        'btnPrint
        '
        Me.btnPrint.Image = My.Resources.Resources.maximize
        Me.btnPrint.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnPrint.Location = New System.Drawing.Point(164, 252)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(91, 30)
        Me.btnPrint.TabIndex = 123
        Me.btnPrint.Text = "View Data"
        Me.btnPrint.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'txtIDOut
        '
        Me.txtIDOut.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIDOut.Location = New System.Drawing.Point(10, 190)
        Me.txtIDOut.Name = "txtIDOut"
        Me.txtIDOut.ReadOnly = True
        Me.txtIDOut.Size = New System.Drawing.Size(29, 20)
        Me.txtIDOut.TabIndex = 122
        '
        'btnOut
        '
        Me.btnOut.Image = My.Resources.Resources.magnifier
        Me.btnOut.Location = New System.Drawing.Point(198, 188)
        Me.btnOut.Name = "btnOut"
        Me.btnOut.Size = New System.Drawing.Size(28, 23)
        Me.btnOut.TabIndex = 121
        Me.btnOut.UseVisualStyleBackColor = True
        '
        'txtNamaOut
        '
        Me.txtNamaOut.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNamaOut.Location = New System.Drawing.Point(40, 190)
        Me.txtNamaOut.Name = "txtNamaOut"
        Me.txtNamaOut.ReadOnly = True
        Me.txtNamaOut.Size = New System.Drawing.Size(40, 20)
        Me.txtNamaOut.TabIndex = 120
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Blue
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(10, 167)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(58, 20)
        Me.Label3.TabIndex = 119
        Me.Label3.Text = "Outlet  :"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(148, 74)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(26, 20)
        Me.Label2.TabIndex = 115
        Me.Label2.Text = "s/d"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dtFromPeriode
        '
        Me.dtFromPeriode.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtFromPeriode.CustomFormat = "dd-MMM"
        Me.dtFromPeriode.Enabled = False
        Me.dtFromPeriode.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtFromPeriode.Location = New System.Drawing.Point(87, 75)
        Me.dtFromPeriode.MaxDate = New Date(2100, 12, 31, 0, 0, 0, 0)
        Me.dtFromPeriode.MinDate = New Date(2020, 1, 1, 0, 0, 0, 0)
        Me.dtFromPeriode.Name = "dtFromPeriode"
        Me.dtFromPeriode.Size = New System.Drawing.Size(58, 20)
        Me.dtFromPeriode.TabIndex = 75
        '
        'dtToPeriode
        '
        Me.dtToPeriode.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtToPeriode.CustomFormat = "dd-MMM"
        Me.dtToPeriode.Enabled = False
        Me.dtToPeriode.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtToPeriode.Location = New System.Drawing.Point(180, 75)
        Me.dtToPeriode.MaxDate = New Date(2100, 12, 31, 0, 0, 0, 0)
        Me.dtToPeriode.MinDate = New Date(2020, 1, 1, 0, 0, 0, 0)
        Me.dtToPeriode.Name = "dtToPeriode"
        Me.dtToPeriode.Size = New System.Drawing.Size(60, 20)
        Me.dtToPeriode.TabIndex = 76
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip1.ToolTipTitle = "Info"
        '
        'frmNeracaSaldo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(821, 534)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "frmNeracaSaldo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Neraca Saldo"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents PageSetupDialog1 As PageSetupDialog
    Friend WithEvents PrintDialog1 As PrintDialog
    Friend WithEvents PrintPreviewDialog1 As PrintPreviewDialog
    Friend WithEvents PrintDocument1 As Printing.PrintDocument
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Label1 As Label
    Friend WithEvents Panel2 As Panel
    Friend WithEvents CRV As CrystalDecisions.Windows.Forms.CrystalReportViewer
    Friend WithEvents Panel4 As Panel
    Friend WithEvents Panel3 As Panel
    Friend WithEvents dtFromPeriode As DateTimePicker
    Friend WithEvents dtToPeriode As DateTimePicker
    Friend WithEvents btnOut As Button
    Friend WithEvents txtNamaOut As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents txtIDOut As TextBox
    Friend WithEvents btnPrint As Button
    Friend WithEvents txtKetOut As TextBox
    Friend WithEvents btnClearOut As Button
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents SaveFileDialog1 As SaveFileDialog
    Friend WithEvents Label6 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents dtFromPerbandingan As DateTimePicker
    Friend WithEvents dtToPerbandingan As DateTimePicker
    Friend WithEvents Label5 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents cboJenis As ClassLibrary1.MComboBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents dtYearPeriode As DateTimePicker
End Class
