<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmGruppi
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmGruppi))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.chkSel = New System.Windows.Forms.CheckBox()
        Me.btnRel = New System.Windows.Forms.Button()
        Me.BtnInfo = New System.Windows.Forms.Button()
        Me.BtnGiu = New System.Windows.Forms.Button()
        Me.BtnSu = New System.Windows.Forms.Button()
        Me.BtnAgg = New System.Windows.Forms.Button()
        Me.GrdGruppi = New System.Windows.Forms.DataGridView()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.colDescr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colH1T = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colUsc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colUm = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colUbonus = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colMod = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.colDupl = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.colElim = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.colChk = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.GrdGruppi, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1166, 682)
        Me.Panel1.TabIndex = 0
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.chkSel)
        Me.Panel2.Controls.Add(Me.btnRel)
        Me.Panel2.Controls.Add(Me.BtnInfo)
        Me.Panel2.Controls.Add(Me.BtnGiu)
        Me.Panel2.Controls.Add(Me.BtnSu)
        Me.Panel2.Controls.Add(Me.BtnAgg)
        Me.Panel2.Controls.Add(Me.GrdGruppi)
        Me.Panel2.Controls.Add(Me.PictureBox1)
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1166, 682)
        Me.Panel2.TabIndex = 89
        '
        'chkSel
        '
        Me.chkSel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkSel.AutoSize = True
        Me.chkSel.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkSel.Location = New System.Drawing.Point(1121, 183)
        Me.chkSel.Name = "chkSel"
        Me.chkSel.Size = New System.Drawing.Size(15, 14)
        Me.chkSel.TabIndex = 98
        Me.chkSel.UseVisualStyleBackColor = True
        '
        'btnRel
        '
        Me.btnRel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRel.Location = New System.Drawing.Point(1073, 116)
        Me.btnRel.Margin = New System.Windows.Forms.Padding(2)
        Me.btnRel.Name = "btnRel"
        Me.btnRel.Size = New System.Drawing.Size(81, 40)
        Me.btnRel.TabIndex = 97
        Me.btnRel.Text = "Crea relazione"
        Me.btnRel.UseVisualStyleBackColor = True
        '
        'BtnInfo
        '
        Me.BtnInfo.BackColor = System.Drawing.Color.White
        Me.BtnInfo.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.BtnInfo.FlatAppearance.BorderSize = 0
        Me.BtnInfo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnInfo.Image = CType(resources.GetObject("BtnInfo.Image"), System.Drawing.Image)
        Me.BtnInfo.Location = New System.Drawing.Point(404, 39)
        Me.BtnInfo.Name = "BtnInfo"
        Me.BtnInfo.Size = New System.Drawing.Size(32, 32)
        Me.BtnInfo.TabIndex = 1
        Me.BtnInfo.UseVisualStyleBackColor = False
        '
        'BtnGiu
        '
        Me.BtnGiu.BackgroundImage = CType(resources.GetObject("BtnGiu.BackgroundImage"), System.Drawing.Image)
        Me.BtnGiu.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BtnGiu.Location = New System.Drawing.Point(19, 189)
        Me.BtnGiu.Name = "BtnGiu"
        Me.BtnGiu.Size = New System.Drawing.Size(48, 30)
        Me.BtnGiu.TabIndex = 3
        Me.BtnGiu.UseVisualStyleBackColor = True
        '
        'BtnSu
        '
        Me.BtnSu.BackgroundImage = CType(resources.GetObject("BtnSu.BackgroundImage"), System.Drawing.Image)
        Me.BtnSu.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BtnSu.Location = New System.Drawing.Point(19, 161)
        Me.BtnSu.Name = "BtnSu"
        Me.BtnSu.Size = New System.Drawing.Size(48, 29)
        Me.BtnSu.TabIndex = 2
        Me.BtnSu.UseVisualStyleBackColor = True
        '
        'BtnAgg
        '
        Me.BtnAgg.Location = New System.Drawing.Point(18, 116)
        Me.BtnAgg.Name = "BtnAgg"
        Me.BtnAgg.Size = New System.Drawing.Size(81, 40)
        Me.BtnAgg.TabIndex = 0
        Me.BtnAgg.Text = "Aggiungi nuovo"
        Me.BtnAgg.UseVisualStyleBackColor = True
        '
        'GrdGruppi
        '
        Me.GrdGruppi.AccessibleRole = System.Windows.Forms.AccessibleRole.ScrollBar
        Me.GrdGruppi.AllowUserToAddRows = False
        Me.GrdGruppi.AllowUserToDeleteRows = False
        Me.GrdGruppi.AllowUserToResizeColumns = False
        Me.GrdGruppi.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrdGruppi.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.GrdGruppi.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GrdGruppi.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.GrdGruppi.ColumnHeadersHeight = 60
        Me.GrdGruppi.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.GrdGruppi.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colDescr, Me.colH1T, Me.colUsc, Me.colUm, Me.colUbonus, Me.colMod, Me.colDupl, Me.colElim, Me.colChk})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GrdGruppi.DefaultCellStyle = DataGridViewCellStyle2
        Me.GrdGruppi.Location = New System.Drawing.Point(18, 160)
        Me.GrdGruppi.MultiSelect = False
        Me.GrdGruppi.Name = "GrdGruppi"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GrdGruppi.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.GrdGruppi.RowHeadersWidth = 50
        Me.GrdGruppi.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.GrdGruppi.Size = New System.Drawing.Size(1136, 512)
        Me.GrdGruppi.TabIndex = 4
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(20, 21)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(50, 50)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 91
        Me.PictureBox1.TabStop = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(90, 46)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(308, 25)
        Me.Label9.TabIndex = 70
        Me.Label9.Text = "Raggruppamenti e relazione"
        '
        'colDescr
        '
        Me.colDescr.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colDescr.HeaderText = "Descrizione"
        Me.colDescr.MinimumWidth = 150
        Me.colDescr.Name = "colDescr"
        Me.colDescr.ReadOnly = True
        '
        'colH1T
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle4.Format = "F3"
        DataGridViewCellStyle4.NullValue = Nothing
        Me.colH1T.DefaultCellStyle = DataGridViewCellStyle4
        Me.colH1T.HeaderText = "H'T" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "[W/m²K]"
        Me.colH1T.MinimumWidth = 8
        Me.colH1T.Name = "colH1T"
        Me.colH1T.ReadOnly = True
        Me.colH1T.Width = 110
        '
        'colUsc
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.Format = "F3"
        Me.colUsc.DefaultCellStyle = DataGridViewCellStyle5
        Me.colUsc.HeaderText = "Usc" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "[W/m²K]"
        Me.colUsc.Name = "colUsc"
        Me.colUsc.ReadOnly = True
        Me.colUsc.Width = 110
        '
        'colUm
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.Format = "F3"
        DataGridViewCellStyle6.NullValue = Nothing
        Me.colUm.DefaultCellStyle = DataGridViewCellStyle6
        Me.colUm.HeaderText = "Um" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "[W/m²K]"
        Me.colUm.MinimumWidth = 8
        Me.colUm.Name = "colUm"
        Me.colUm.ReadOnly = True
        Me.colUm.Width = 110
        '
        'colUbonus
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.Format = "F3"
        DataGridViewCellStyle7.NullValue = Nothing
        Me.colUbonus.DefaultCellStyle = DataGridViewCellStyle7
        Me.colUbonus.HeaderText = "Ubonus" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "[W/m²K]"
        Me.colUbonus.MinimumWidth = 8
        Me.colUbonus.Name = "colUbonus"
        Me.colUbonus.ReadOnly = True
        Me.colUbonus.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colUbonus.Width = 110
        '
        'colMod
        '
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.NullValue = "Modifica"
        Me.colMod.DefaultCellStyle = DataGridViewCellStyle8
        Me.colMod.HeaderText = ""
        Me.colMod.MinimumWidth = 8
        Me.colMod.Name = "colMod"
        Me.colMod.ReadOnly = True
        Me.colMod.Width = 80
        '
        'colDupl
        '
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.NullValue = "Duplica"
        Me.colDupl.DefaultCellStyle = DataGridViewCellStyle9
        Me.colDupl.HeaderText = ""
        Me.colDupl.MinimumWidth = 8
        Me.colDupl.Name = "colDupl"
        Me.colDupl.ReadOnly = True
        Me.colDupl.Width = 80
        '
        'colElim
        '
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.NullValue = "Elimina"
        Me.colElim.DefaultCellStyle = DataGridViewCellStyle10
        Me.colElim.HeaderText = ""
        Me.colElim.MinimumWidth = 8
        Me.colElim.Name = "colElim"
        Me.colElim.ReadOnly = True
        Me.colElim.Width = 80
        '
        'colChk
        '
        Me.colChk.HeaderText = ""
        Me.colChk.MinimumWidth = 8
        Me.colChk.Name = "colChk"
        Me.colChk.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colChk.Width = 50
        '
        'FrmGruppi
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(1166, 682)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel1)
        Me.Name = "FrmGruppi"
        Me.Text = "Raggruppamenti e relazione"
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.GrdGruppi, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents BtnAgg As System.Windows.Forms.Button
    Friend WithEvents GrdGruppi As System.Windows.Forms.DataGridView
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents BtnGiu As System.Windows.Forms.Button
    Friend WithEvents BtnSu As System.Windows.Forms.Button
    Friend WithEvents BtnInfo As System.Windows.Forms.Button
    Friend WithEvents chkSel As System.Windows.Forms.CheckBox
    Friend WithEvents btnRel As System.Windows.Forms.Button
    Friend WithEvents colDescr As DataGridViewTextBoxColumn
    Friend WithEvents colH1T As DataGridViewTextBoxColumn
    Friend WithEvents colUsc As DataGridViewTextBoxColumn
    Friend WithEvents colUm As DataGridViewTextBoxColumn
    Friend WithEvents colUbonus As DataGridViewTextBoxColumn
    Friend WithEvents colMod As DataGridViewButtonColumn
    Friend WithEvents colDupl As DataGridViewButtonColumn
    Friend WithEvents colElim As DataGridViewButtonColumn
    Friend WithEvents colChk As DataGridViewCheckBoxColumn
End Class
