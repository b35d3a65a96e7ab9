<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBukuPembantu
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBukuPembantu))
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
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cboTypeSaldo = New System.Windows.Forms.ComboBox()
        Me.btnClearSub = New System.Windows.Forms.Button()
        Me.txtNamaSub = New System.Windows.Forms.TextBox()
        Me.btnSubJurnal = New System.Windows.Forms.Button()
        Me.txtIDSub = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btnClearOut = New System.Windows.Forms.Button()
        Me.txtKetOut = New System.Windows.Forms.TextBox()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.txtIDOut = New System.Windows.Forms.TextBox()
        Me.btnOut = New System.Windows.Forms.Button()
        Me.txtNamaOut = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtNmACC2 = New System.Windows.Forms.TextBox()
        Me.btnACC2 = New System.Windows.Forms.Button()
        Me.txtIDACC2 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtNmACC1 = New System.Windows.Forms.TextBox()
        Me.btnACC1 = New System.Windows.Forms.Button()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtIDACC1 = New System.Windows.Forms.TextBox()
        Me.lblNoPO = New System.Windows.Forms.Label()
        Me.dtFrom = New System.Windows.Forms.DateTimePicker()
        Me.dtTo = New System.Windows.Forms.DateTimePicker()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel1.SuspendLayout
        Me.Panel2.SuspendLayout
        Me.Panel4.SuspendLayout
        Me.Panel3.SuspendLayout
        Me.SuspendLayout
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = true
        '
        'PrintPreviewDialog1
        '
        Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog1.Enabled = true
        Me.PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"),System.Drawing.Icon)
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        Me.PrintPreviewDialog1.Visible = false
        '
        'PrintDocument1
        '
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
        Me.Label1.AutoSize = true
        Me.Label1.Font = New System.Drawing.Font("Trebuchet MS", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label1.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label1.Location = New System.Drawing.Point(282, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(277, 27)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "LAPORAN BUKU PEMBANTU"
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
        Me.Panel3.Controls.Add(Me.Label5)
        Me.Panel3.Controls.Add(Me.cboTypeSaldo)
        Me.Panel3.Controls.Add(Me.btnClearSub)
        Me.Panel3.Controls.Add(Me.txtNamaSub)
        Me.Panel3.Controls.Add(Me.btnSubJurnal)
        Me.Panel3.Controls.Add(Me.txtIDSub)
        Me.Panel3.Controls.Add(Me.Label4)
        Me.Panel3.Controls.Add(Me.btnClearOut)
        Me.Panel3.Controls.Add(Me.txtKetOut)
        Me.Panel3.Controls.Add(Me.btnPrint)
        Me.Panel3.Controls.Add(Me.txtIDOut)
        Me.Panel3.Controls.Add(Me.btnOut)
        Me.Panel3.Controls.Add(Me.txtNamaOut)
        Me.Panel3.Controls.Add(Me.Label3)
        Me.Panel3.Controls.Add(Me.txtNmACC2)
        Me.Panel3.Controls.Add(Me.btnACC2)
        Me.Panel3.Controls.Add(Me.txtIDACC2)
        Me.Panel3.Controls.Add(Me.Label2)
        Me.Panel3.Controls.Add(Me.txtNmACC1)
        Me.Panel3.Controls.Add(Me.btnACC1)
        Me.Panel3.Controls.Add(Me.Label16)
        Me.Panel3.Controls.Add(Me.Label15)
        Me.Panel3.Controls.Add(Me.txtIDACC1)
        Me.Panel3.Controls.Add(Me.lblNoPO)
        Me.Panel3.Controls.Add(Me.dtFrom)
        Me.Panel3.Controls.Add(Me.dtTo)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(261, 494)
        Me.Panel3.TabIndex = 1
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Blue
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(10, 15)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(87, 20)
        Me.Label5.TabIndex = 134
        Me.Label5.Text = "Report  :"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboTypeSaldo
        '
        Me.cboTypeSaldo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTypeSaldo.FormattingEnabled = true
        Me.cboTypeSaldo.Location = New System.Drawing.Point(101, 15)
        Me.cboTypeSaldo.Name = "cboTypeSaldo"
        Me.cboTypeSaldo.Size = New System.Drawing.Size(99, 21)
        Me.cboTypeSaldo.TabIndex = 132
        Me.ToolTip1.SetToolTip(Me.cboTypeSaldo, "Pilih Category COA!")
        '
        'btnClearSub
        '
        Me.btnClearSub.Image = My.Resources.Resources.editdelete
        Me.btnClearSub.Location = New System.Drawing.Point(227, 325)
        Me.btnClearSub.Name = "btnClearSub"
        Me.btnClearSub.Size = New System.Drawing.Size(28, 23)
        Me.btnClearSub.TabIndex = 131
        Me.btnClearSub.UseVisualStyleBackColor = true
        '
        'txtNamaSub
        '
        Me.txtNamaSub.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtNamaSub.Location = New System.Drawing.Point(51, 326)
        Me.txtNamaSub.Name = "txtNamaSub"
        Me.txtNamaSub.ReadOnly = true
        Me.txtNamaSub.Size = New System.Drawing.Size(144, 20)
        Me.txtNamaSub.TabIndex = 130
        '
        'btnSubJurnal
        '
        Me.btnSubJurnal.Image = My.Resources.Resources.magnifier
        Me.btnSubJurnal.Location = New System.Drawing.Point(198, 325)
        Me.btnSubJurnal.Name = "btnSubJurnal"
        Me.btnSubJurnal.Size = New System.Drawing.Size(28, 23)
        Me.btnSubJurnal.TabIndex = 128
        Me.btnSubJurnal.UseVisualStyleBackColor = true
        '
        'txtIDSub
        '
        Me.txtIDSub.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtIDSub.Location = New System.Drawing.Point(10, 326)
        Me.txtIDSub.Name = "txtIDSub"
        Me.txtIDSub.ReadOnly = true
        Me.txtIDSub.Size = New System.Drawing.Size(40, 20)
        Me.txtIDSub.TabIndex = 127
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Blue
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(10, 302)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(87, 20)
        Me.Label4.TabIndex = 126
        Me.Label4.Text = "SubJurnal :"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnClearOut
        '
        Me.btnClearOut.Image = My.Resources.Resources.editdelete
        Me.btnClearOut.Location = New System.Drawing.Point(227, 266)
        Me.btnClearOut.Name = "btnClearOut"
        Me.btnClearOut.Size = New System.Drawing.Size(28, 23)
        Me.btnClearOut.TabIndex = 125
        Me.btnClearOut.UseVisualStyleBackColor = true
        '
        'txtKetOut
        '
        Me.txtKetOut.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtKetOut.Location = New System.Drawing.Point(81, 267)
        Me.txtKetOut.Name = "txtKetOut"
        Me.txtKetOut.ReadOnly = true
        Me.txtKetOut.Size = New System.Drawing.Size(114, 20)
        Me.txtKetOut.TabIndex = 124
        '
        'btnPrint
        '
        Me.btnPrint.Image = My.Resources.Resources.maximize
        Me.btnPrint.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnPrint.Location = New System.Drawing.Point(164, 358)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(91, 30)
        Me.btnPrint.TabIndex = 123
        Me.btnPrint.Text = "View Data"
        Me.btnPrint.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPrint.UseVisualStyleBackColor = true
        '
        'txtIDOut
        '
        Me.txtIDOut.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtIDOut.Location = New System.Drawing.Point(10, 267)
        Me.txtIDOut.Name = "txtIDOut"
        Me.txtIDOut.ReadOnly = true
        Me.txtIDOut.Size = New System.Drawing.Size(29, 20)
        Me.txtIDOut.TabIndex = 122
        '
        'btnOut
        '
        Me.btnOut.Image = My.Resources.Resources.magnifier
        Me.btnOut.Location = New System.Drawing.Point(198, 266)
        Me.btnOut.Name = "btnOut"
        Me.btnOut.Size = New System.Drawing.Size(28, 23)
        Me.btnOut.TabIndex = 121
        Me.btnOut.UseVisualStyleBackColor = true
        '
        'txtNamaOut
        '
        Me.txtNamaOut.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtNamaOut.Location = New System.Drawing.Point(40, 267)
        Me.txtNamaOut.Name = "txtNamaOut"
        Me.txtNamaOut.ReadOnly = true
        Me.txtNamaOut.Size = New System.Drawing.Size(40, 20)
        Me.txtNamaOut.TabIndex = 120
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Blue
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(10, 244)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(87, 20)
        Me.Label3.TabIndex = 119
        Me.Label3.Text = "Outlet  :"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtNmACC2
        '
        Me.txtNmACC2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtNmACC2.Location = New System.Drawing.Point(9, 215)
        Me.txtNmACC2.Name = "txtNmACC2"
        Me.txtNmACC2.ReadOnly = true
        Me.txtNmACC2.Size = New System.Drawing.Size(217, 20)
        Me.txtNmACC2.TabIndex = 118
        '
        'btnACC2
        '
        Me.btnACC2.Image = My.Resources.Resources.magnifier
        Me.btnACC2.Location = New System.Drawing.Point(227, 214)
        Me.btnACC2.Name = "btnACC2"
        Me.btnACC2.Size = New System.Drawing.Size(28, 23)
        Me.btnACC2.TabIndex = 117
        Me.btnACC2.UseVisualStyleBackColor = true
        '
        'txtIDACC2
        '
        Me.txtIDACC2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtIDACC2.Location = New System.Drawing.Point(9, 194)
        Me.txtIDACC2.Name = "txtIDACC2"
        Me.txtIDACC2.ReadOnly = true
        Me.txtIDACC2.Size = New System.Drawing.Size(88, 20)
        Me.txtIDACC2.TabIndex = 116
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(91, 171)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(60, 20)
        Me.Label2.TabIndex = 115
        Me.Label2.Text = "s/d"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtNmACC1
        '
        Me.txtNmACC1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtNmACC1.Location = New System.Drawing.Point(9, 148)
        Me.txtNmACC1.Name = "txtNmACC1"
        Me.txtNmACC1.ReadOnly = true
        Me.txtNmACC1.Size = New System.Drawing.Size(217, 20)
        Me.txtNmACC1.TabIndex = 114
        '
        'btnACC1
        '
        Me.btnACC1.Image = My.Resources.Resources.magnifier
        Me.btnACC1.Location = New System.Drawing.Point(227, 146)
        Me.btnACC1.Name = "btnACC1"
        Me.btnACC1.Size = New System.Drawing.Size(28, 23)
        Me.btnACC1.TabIndex = 100
        Me.btnACC1.UseVisualStyleBackColor = true
        '
        'Label16
        '
        Me.Label16.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label16.ForeColor = System.Drawing.Color.White
        Me.Label16.Location = New System.Drawing.Point(66, 72)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(31, 20)
        Me.Label16.TabIndex = 78
        Me.Label16.Text = "To : "
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label15
        '
        Me.Label15.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label15.ForeColor = System.Drawing.Color.White
        Me.Label15.Location = New System.Drawing.Point(53, 46)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(44, 20)
        Me.Label15.TabIndex = 77
        Me.Label15.Text = "From : "
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtIDACC1
        '
        Me.txtIDACC1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtIDACC1.Location = New System.Drawing.Point(9, 127)
        Me.txtIDACC1.Name = "txtIDACC1"
        Me.txtIDACC1.ReadOnly = true
        Me.txtIDACC1.Size = New System.Drawing.Size(88, 20)
        Me.txtIDACC1.TabIndex = 98
        '
        'lblNoPO
        '
        Me.lblNoPO.BackColor = System.Drawing.Color.Blue
        Me.lblNoPO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNoPO.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblNoPO.ForeColor = System.Drawing.Color.White
        Me.lblNoPO.Location = New System.Drawing.Point(9, 104)
        Me.lblNoPO.Name = "lblNoPO"
        Me.lblNoPO.Size = New System.Drawing.Size(88, 20)
        Me.lblNoPO.TabIndex = 99
        Me.lblNoPO.Text = "Account :"
        Me.lblNoPO.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dtFrom
        '
        Me.dtFrom.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.dtFrom.CustomFormat = "dd-MM-yyyy"
        Me.dtFrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtFrom.Location = New System.Drawing.Point(101, 46)
        Me.dtFrom.MaxDate = New Date(2100, 12, 31, 0, 0, 0, 0)
        Me.dtFrom.MinDate = New Date(2020, 1, 1, 0, 0, 0, 0)
        Me.dtFrom.Name = "dtFrom"
        Me.dtFrom.Size = New System.Drawing.Size(94, 20)
        Me.dtFrom.TabIndex = 75
        '
        'dtTo
        '
        Me.dtTo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.dtTo.CustomFormat = "dd-MM-yyyy"
        Me.dtTo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtTo.Location = New System.Drawing.Point(101, 72)
        Me.dtTo.MaxDate = New Date(2100, 12, 31, 0, 0, 0, 0)
        Me.dtTo.MinDate = New Date(2020, 1, 1, 0, 0, 0, 0)
        Me.dtTo.Name = "dtTo"
        Me.dtTo.Size = New System.Drawing.Size(94, 20)
        Me.dtTo.TabIndex = 76
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = true
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip1.ToolTipTitle = "Info"
        '
        'frmBukuPembantu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(821, 534)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "frmBukuPembantu"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Buku Pembantu"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(false)
        Me.Panel1.PerformLayout
        Me.Panel2.ResumeLayout(false)
        Me.Panel4.ResumeLayout(false)
        Me.Panel3.ResumeLayout(false)
        Me.Panel3.PerformLayout
        Me.ResumeLayout(false)

End Sub

    Friend WithEvents PageSetupDialog1 As PageSetupDialog
    Friend WithEvents PrintDialog1 As PrintDialog
    Friend WithEvents PrintPreviewDialog1 As PrintPreviewDialog
    Friend WithEvents PrintDocument1 As Drawing.Printing.PrintDocument
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Label1 As Label
    Friend WithEvents Panel2 As Panel
    Friend WithEvents CRV As CrystalDecisions.Windows.Forms.CrystalReportViewer
    Friend WithEvents Panel4 As Panel
    Friend WithEvents Panel3 As Panel
    Friend WithEvents Label16 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents dtFrom As DateTimePicker
    Friend WithEvents dtTo As DateTimePicker
    Friend WithEvents btnACC1 As Button
    Friend WithEvents txtIDACC1 As TextBox
    Friend WithEvents lblNoPO As Label
    Friend WithEvents btnOut As Button
    Friend WithEvents txtNamaOut As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents txtNmACC2 As TextBox
    Friend WithEvents btnACC2 As Button
    Friend WithEvents txtIDACC2 As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents txtNmACC1 As TextBox
    Friend WithEvents txtIDOut As TextBox
    Friend WithEvents btnPrint As Button
    Friend WithEvents txtKetOut As TextBox
    Friend WithEvents btnClearOut As Button
    Friend WithEvents btnClearSub As Button
    Friend WithEvents txtNamaSub As TextBox
    Friend WithEvents btnSubJurnal As Button
    Friend WithEvents txtIDSub As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents SaveFileDialog1 As SaveFileDialog
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents Label5 As Label
    Friend WithEvents cboTypeSaldo As ComboBox
End Class
