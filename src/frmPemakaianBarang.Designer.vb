<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPemakaianBarang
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.CRV = New CrystalDecisions.Windows.Forms.CrystalReportViewer()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.dtFrom = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dtTo = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtIDOut = New System.Windows.Forms.TextBox()
        Me.txtNamaOut = New System.Windows.Forms.TextBox()
        Me.txtKetOut = New System.Windows.Forms.TextBox()
        Me.btnOut = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtKdBarangAwal = New System.Windows.Forms.TextBox()
        Me.txtNamaBarangAwal = New System.Windows.Forms.TextBox()
        Me.btnBarangAwal = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtKdBarangAkhir = New System.Windows.Forms.TextBox()
        Me.txtNamaBarangAkhir = New System.Windows.Forms.TextBox()
        Me.btnBarangAkhir = New System.Windows.Forms.Button()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Coral
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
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
        Me.Label1.Location = New System.Drawing.Point(320, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "PEMAKAIAN BARANG"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Panel4)
        Me.Panel2.Controls.Add(Me.Panel3)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Name = "Panel2"
        Me.Panel2.TabIndex = 1
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.CRV)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Name = "Panel4"
        Me.Panel4.TabIndex = 2
        '
        'CRV
        '
        Me.CRV.ActiveViewIndex = -1
        Me.CRV.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CRV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CRV.Name = "CRV"
        Me.CRV.TabIndex = 0
        Me.CRV.ToolPanelView = CrystalDecisions.Windows.Forms.ToolPanelViewType.None
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.DarkSlateGray
        Me.Panel3.Controls.Add(Me.Label5)
        Me.Panel3.Controls.Add(Me.dtFrom)
        Me.Panel3.Controls.Add(Me.Label2)
        Me.Panel3.Controls.Add(Me.dtTo)
        Me.Panel3.Controls.Add(Me.Label3)
        Me.Panel3.Controls.Add(Me.txtIDOut)
        Me.Panel3.Controls.Add(Me.txtNamaOut)
        Me.Panel3.Controls.Add(Me.txtKetOut)
        Me.Panel3.Controls.Add(Me.btnOut)
        Me.Panel3.Controls.Add(Me.Label4)
        Me.Panel3.Controls.Add(Me.txtKdBarangAwal)
        Me.Panel3.Controls.Add(Me.txtNamaBarangAwal)
        Me.Panel3.Controls.Add(Me.btnBarangAwal)
        Me.Panel3.Controls.Add(Me.Label7)
        Me.Panel3.Controls.Add(Me.txtKdBarangAkhir)
        Me.Panel3.Controls.Add(Me.txtNamaBarangAkhir)
        Me.Panel3.Controls.Add(Me.btnBarangAkhir)
        Me.Panel3.Controls.Add(Me.btnPrint)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(336, 494)
        Me.Panel3.TabIndex = 1
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Blue
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(8, 27)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(68, 20)
        Me.Label5.Text = "Periode  :"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dtFrom
        '
        Me.dtFrom.CustomFormat = "dd-MMM-yyyy"
        Me.dtFrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtFrom.Location = New System.Drawing.Point(82, 27)
        Me.dtFrom.MaxDate = New Date(2100, 12, 31, 0, 0, 0, 0)
        Me.dtFrom.MinDate = New Date(2020, 1, 1, 0, 0, 0, 0)
        Me.dtFrom.Name = "dtFrom"
        Me.dtFrom.Size = New System.Drawing.Size(100, 20)
        Me.dtFrom.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(190, 27)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(26, 20)
        Me.Label2.Text = "s/d"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dtTo
        '
        Me.dtTo.CustomFormat = "dd-MMM-yyyy"
        Me.dtTo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtTo.Location = New System.Drawing.Point(223, 27)
        Me.dtTo.MaxDate = New Date(2100, 12, 31, 0, 0, 0, 0)
        Me.dtTo.MinDate = New Date(2020, 1, 1, 0, 0, 0, 0)
        Me.dtTo.Name = "dtTo"
        Me.dtTo.Size = New System.Drawing.Size(104, 20)
        Me.dtTo.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Blue
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(8, 61)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(68, 20)
        Me.Label3.Text = "Outlet  :"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtIDOut
        '
        Me.txtIDOut.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIDOut.Location = New System.Drawing.Point(82, 61)
        Me.txtIDOut.Name = "txtIDOut"
        Me.txtIDOut.ReadOnly = True
        Me.txtIDOut.Size = New System.Drawing.Size(29, 20)
        Me.txtIDOut.TabIndex = 3
        '
        'txtNamaOut
        '
        Me.txtNamaOut.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNamaOut.Location = New System.Drawing.Point(112, 61)
        Me.txtNamaOut.Name = "txtNamaOut"
        Me.txtNamaOut.ReadOnly = True
        Me.txtNamaOut.Size = New System.Drawing.Size(40, 20)
        Me.txtNamaOut.TabIndex = 4
        '
        'txtKetOut
        '
        Me.txtKetOut.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtKetOut.Location = New System.Drawing.Point(153, 61)
        Me.txtKetOut.Name = "txtKetOut"
        Me.txtKetOut.ReadOnly = True
        Me.txtKetOut.Size = New System.Drawing.Size(144, 20)
        Me.txtKetOut.TabIndex = 5
        '
        'btnOut
        '
        Me.btnOut.Image = My.Resources.Resources.magnifier
        Me.btnOut.Location = New System.Drawing.Point(300, 60)
        Me.btnOut.Name = "btnOut"
        Me.btnOut.Size = New System.Drawing.Size(28, 23)
        Me.btnOut.TabIndex = 6
        Me.btnOut.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Blue
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(8, 96)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(68, 21)
        Me.Label4.Text = "Item Brg :"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtKdBarangAwal
        '
        Me.txtKdBarangAwal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtKdBarangAwal.Location = New System.Drawing.Point(82, 96)
        Me.txtKdBarangAwal.MaxLength = 7
        Me.txtKdBarangAwal.Name = "txtKdBarangAwal"
        Me.txtKdBarangAwal.ReadOnly = True
        Me.txtKdBarangAwal.Size = New System.Drawing.Size(70, 20)
        Me.txtKdBarangAwal.TabIndex = 7
        '
        'txtNamaBarangAwal
        '
        Me.txtNamaBarangAwal.Location = New System.Drawing.Point(82, 118)
        Me.txtNamaBarangAwal.Name = "txtNamaBarangAwal"
        Me.txtNamaBarangAwal.ReadOnly = True
        Me.txtNamaBarangAwal.Size = New System.Drawing.Size(217, 20)
        Me.txtNamaBarangAwal.TabIndex = 8
        '
        'btnBarangAwal
        '
        Me.btnBarangAwal.Image = My.Resources.Resources.magnifier
        Me.btnBarangAwal.Location = New System.Drawing.Point(300, 117)
        Me.btnBarangAwal.Name = "btnBarangAwal"
        Me.btnBarangAwal.Size = New System.Drawing.Size(28, 23)
        Me.btnBarangAwal.TabIndex = 9
        Me.btnBarangAwal.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(79, 138)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(33, 20)
        Me.Label7.Text = "s/d"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtKdBarangAkhir
        '
        Me.txtKdBarangAkhir.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtKdBarangAkhir.Location = New System.Drawing.Point(82, 161)
        Me.txtKdBarangAkhir.MaxLength = 7
        Me.txtKdBarangAkhir.Name = "txtKdBarangAkhir"
        Me.txtKdBarangAkhir.ReadOnly = True
        Me.txtKdBarangAkhir.Size = New System.Drawing.Size(70, 20)
        Me.txtKdBarangAkhir.TabIndex = 10
        '
        'txtNamaBarangAkhir
        '
        Me.txtNamaBarangAkhir.Location = New System.Drawing.Point(82, 183)
        Me.txtNamaBarangAkhir.Name = "txtNamaBarangAkhir"
        Me.txtNamaBarangAkhir.ReadOnly = True
        Me.txtNamaBarangAkhir.Size = New System.Drawing.Size(217, 20)
        Me.txtNamaBarangAkhir.TabIndex = 11
        '
        'btnBarangAkhir
        '
        Me.btnBarangAkhir.Image = My.Resources.Resources.magnifier
        Me.btnBarangAkhir.Location = New System.Drawing.Point(300, 182)
        Me.btnBarangAkhir.Name = "btnBarangAkhir"
        Me.btnBarangAkhir.Size = New System.Drawing.Size(28, 23)
        Me.btnBarangAkhir.TabIndex = 12
        Me.btnBarangAkhir.UseVisualStyleBackColor = True
        '
        'btnPrint
        '
        Me.btnPrint.Image = My.Resources.Resources.maximize
        Me.btnPrint.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnPrint.Location = New System.Drawing.Point(240, 225)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(88, 47)
        Me.btnPrint.TabIndex = 13
        Me.btnPrint.Text = "View Data"
        Me.btnPrint.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'frmPemakaianBarang
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(821, 534)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "frmPemakaianBarang"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Pemakaian Barang"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Label1 As Label
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Panel4 As Panel
    Friend WithEvents CRV As CrystalDecisions.Windows.Forms.CrystalReportViewer
    Friend WithEvents Panel3 As Panel
    Friend WithEvents Label5 As Label
    Friend WithEvents dtFrom As DateTimePicker
    Friend WithEvents Label2 As Label
    Friend WithEvents dtTo As DateTimePicker
    Friend WithEvents Label3 As Label
    Friend WithEvents txtIDOut As TextBox
    Friend WithEvents txtNamaOut As TextBox
    Friend WithEvents txtKetOut As TextBox
    Friend WithEvents btnOut As Button
    Friend WithEvents Label4 As Label
    Friend WithEvents txtKdBarangAwal As TextBox
    Friend WithEvents txtNamaBarangAwal As TextBox
    Friend WithEvents btnBarangAwal As Button
    Friend WithEvents Label7 As Label
    Friend WithEvents txtKdBarangAkhir As TextBox
    Friend WithEvents txtNamaBarangAkhir As TextBox
    Friend WithEvents btnBarangAkhir As Button
    Friend WithEvents btnPrint As Button
End Class
