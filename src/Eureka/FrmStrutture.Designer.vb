<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmStrutture
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmStrutture))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.grpLegenda = New System.Windows.Forms.GroupBox()
        Me.LblNVerif0 = New System.Windows.Forms.Label()
        Me.LblVerif1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LblBreak2 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.BtnGiu = New System.Windows.Forms.Button()
        Me.BtnSu = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.btnAgg = New System.Windows.Forms.Button()
        Me.GrdCalc = New System.Windows.Forms.DataGridView()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.frmArch = New System.Windows.Forms.Button()
        Me.BtnInfo = New System.Windows.Forms.Button()
        Me.colDescr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colH1T = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colUsc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colUm = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colUbonus = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colMod = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.colDupl = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.colElim = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.Panel2.SuspendLayout()
        Me.grpLegenda.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrdCalc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.grpLegenda)
        Me.Panel2.Controls.Add(Me.BtnGiu)
        Me.Panel2.Controls.Add(Me.BtnSu)
        Me.Panel2.Controls.Add(Me.PictureBox1)
        Me.Panel2.Controls.Add(Me.btnAgg)
        Me.Panel2.Controls.Add(Me.GrdCalc)
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Controls.Add(Me.frmArch)
        Me.Panel2.Controls.Add(Me.BtnInfo)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(962, 585)
        Me.Panel2.TabIndex = 87
        '
        'grpLegenda
        '
        Me.grpLegenda.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpLegenda.Controls.Add(Me.LblNVerif0)
        Me.grpLegenda.Controls.Add(Me.LblVerif1)
        Me.grpLegenda.Controls.Add(Me.Label2)
        Me.grpLegenda.Controls.Add(Me.Label1)
        Me.grpLegenda.Controls.Add(Me.LblBreak2)
        Me.grpLegenda.Controls.Add(Me.Label5)
        Me.grpLegenda.Location = New System.Drawing.Point(768, 21)
        Me.grpLegenda.Margin = New System.Windows.Forms.Padding(2)
        Me.grpLegenda.Name = "grpLegenda"
        Me.grpLegenda.Padding = New System.Windows.Forms.Padding(2)
        Me.grpLegenda.Size = New System.Drawing.Size(175, 134)
        Me.grpLegenda.TabIndex = 95
        Me.grpLegenda.TabStop = False
        Me.grpLegenda.Text = "Legenda"
        '
        'LblNVerif0
        '
        Me.LblNVerif0.Location = New System.Drawing.Point(22, 58)
        Me.LblNVerif0.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LblNVerif0.Name = "LblNVerif0"
        Me.LblNVerif0.Size = New System.Drawing.Size(19, 19)
        Me.LblNVerif0.TabIndex = 39
        Me.LblNVerif0.Text = "x"
        Me.LblNVerif0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblVerif1
        '
        Me.LblVerif1.Location = New System.Drawing.Point(22, 24)
        Me.LblVerif1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LblVerif1.Name = "LblVerif1"
        Me.LblVerif1.Size = New System.Drawing.Size(19, 19)
        Me.LblVerif1.TabIndex = 38
        Me.LblVerif1.Text = "x"
        Me.LblVerif1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(45, 61)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(107, 13)
        Me.Label2.TabIndex = 37
        Me.Label2.Text = "Verifica non superata"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(45, 27)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(86, 13)
        Me.Label1.TabIndex = 36
        Me.Label1.Text = "Verifica superata"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblBreak2
        '
        Me.LblBreak2.Location = New System.Drawing.Point(22, 92)
        Me.LblBreak2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.LblBreak2.Name = "LblBreak2"
        Me.LblBreak2.Size = New System.Drawing.Size(19, 19)
        Me.LblBreak2.TabIndex = 35
        Me.LblBreak2.Text = "x"
        Me.LblBreak2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(45, 95)
        Me.Label5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(105, 13)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "Verifica non richiesta"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtnGiu
        '
        Me.BtnGiu.BackgroundImage = CType(resources.GetObject("BtnGiu.BackgroundImage"), System.Drawing.Image)
        Me.BtnGiu.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BtnGiu.FlatAppearance.BorderSize = 0
        Me.BtnGiu.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.BtnGiu.Location = New System.Drawing.Point(19, 189)
        Me.BtnGiu.Margin = New System.Windows.Forms.Padding(2)
        Me.BtnGiu.Name = "BtnGiu"
        Me.BtnGiu.Size = New System.Drawing.Size(48, 30)
        Me.BtnGiu.TabIndex = 4
        Me.BtnGiu.UseVisualStyleBackColor = True
        '
        'BtnSu
        '
        Me.BtnSu.BackgroundImage = CType(resources.GetObject("BtnSu.BackgroundImage"), System.Drawing.Image)
        Me.BtnSu.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BtnSu.FlatAppearance.BorderSize = 0
        Me.BtnSu.FlatAppearance.MouseOverBackColor = System.Drawing.Color.DarkGray
        Me.BtnSu.Location = New System.Drawing.Point(19, 161)
        Me.BtnSu.Margin = New System.Windows.Forms.Padding(2)
        Me.BtnSu.Name = "BtnSu"
        Me.BtnSu.Size = New System.Drawing.Size(48, 29)
        Me.BtnSu.TabIndex = 3
        Me.BtnSu.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(20, 21)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(50, 50)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 92
        Me.PictureBox1.TabStop = False
        '
        'btnAgg
        '
        Me.btnAgg.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnAgg.Location = New System.Drawing.Point(18, 116)
        Me.btnAgg.Name = "btnAgg"
        Me.btnAgg.Size = New System.Drawing.Size(81, 40)
        Me.btnAgg.TabIndex = 0
        Me.btnAgg.Text = "Aggiungi nuovo"
        Me.btnAgg.UseVisualStyleBackColor = True
        '
        'GrdCalc
        '
        Me.GrdCalc.AllowUserToAddRows = False
        Me.GrdCalc.AllowUserToDeleteRows = False
        Me.GrdCalc.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrdCalc.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.GrdCalc.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.GrdCalc.ColumnHeadersHeight = 60
        Me.GrdCalc.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.GrdCalc.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colDescr, Me.colH1T, Me.colUsc, Me.colUm, Me.colUbonus, Me.colMod, Me.colDupl, Me.colElim})
        Me.GrdCalc.Location = New System.Drawing.Point(18, 160)
        Me.GrdCalc.MultiSelect = False
        Me.GrdCalc.Name = "GrdCalc"
        Me.GrdCalc.ReadOnly = True
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GrdCalc.RowHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.GrdCalc.RowHeadersWidth = 50
        Me.GrdCalc.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.GrdCalc.Size = New System.Drawing.Size(925, 412)
        Me.GrdCalc.TabIndex = 5
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(90, 46)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(179, 25)
        Me.Label9.TabIndex = 1
        Me.Label9.Text = "Elenco strutture"
        '
        'frmArch
        '
        Me.frmArch.Enabled = False
        Me.frmArch.Location = New System.Drawing.Point(108, 116)
        Me.frmArch.Name = "frmArch"
        Me.frmArch.Size = New System.Drawing.Size(81, 40)
        Me.frmArch.TabIndex = 1
        Me.frmArch.Text = "Aggiungi da archivio"
        Me.frmArch.UseVisualStyleBackColor = True
        Me.frmArch.Visible = False
        '
        'BtnInfo
        '
        Me.BtnInfo.BackColor = System.Drawing.SystemColors.Control
        Me.BtnInfo.BackgroundImage = CType(resources.GetObject("BtnInfo.BackgroundImage"), System.Drawing.Image)
        Me.BtnInfo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.BtnInfo.FlatAppearance.BorderSize = 0
        Me.BtnInfo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnInfo.Location = New System.Drawing.Point(275, 39)
        Me.BtnInfo.Name = "BtnInfo"
        Me.BtnInfo.Size = New System.Drawing.Size(32, 32)
        Me.BtnInfo.TabIndex = 2
        Me.BtnInfo.UseVisualStyleBackColor = False
        '
        'colDescr
        '
        Me.colDescr.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colDescr.DefaultCellStyle = DataGridViewCellStyle2
        Me.colDescr.HeaderText = "Descrizione"
        Me.colDescr.MinimumWidth = 150
        Me.colDescr.Name = "colDescr"
        Me.colDescr.ReadOnly = True
        '
        'colH1T
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.Format = "F3"
        DataGridViewCellStyle3.NullValue = Nothing
        Me.colH1T.DefaultCellStyle = DataGridViewCellStyle3
        Me.colH1T.HeaderText = "H’T" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "[W/m²K]"
        Me.colH1T.MinimumWidth = 8
        Me.colH1T.Name = "colH1T"
        Me.colH1T.ReadOnly = True
        Me.colH1T.Width = 110
        '
        'colUsc
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle4.Format = "F3"
        Me.colUsc.DefaultCellStyle = DataGridViewCellStyle4
        Me.colUsc.HeaderText = "Usc" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "[W/m²K]"
        Me.colUsc.Name = "colUsc"
        Me.colUsc.ReadOnly = True
        Me.colUsc.Width = 110
        '
        'colUm
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.Format = "F3"
        DataGridViewCellStyle5.NullValue = Nothing
        Me.colUm.DefaultCellStyle = DataGridViewCellStyle5
        Me.colUm.HeaderText = "Um" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "[W/m²K]"
        Me.colUm.MinimumWidth = 8
        Me.colUm.Name = "colUm"
        Me.colUm.ReadOnly = True
        Me.colUm.Width = 110
        '
        'colUbonus
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.Format = "F3"
        DataGridViewCellStyle6.NullValue = Nothing
        Me.colUbonus.DefaultCellStyle = DataGridViewCellStyle6
        Me.colUbonus.HeaderText = "Ubonus" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "[W/m²K]"
        Me.colUbonus.MinimumWidth = 8
        Me.colUbonus.Name = "colUbonus"
        Me.colUbonus.ReadOnly = True
        Me.colUbonus.Width = 110
        '
        'colMod
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.NullValue = "Modifica"
        Me.colMod.DefaultCellStyle = DataGridViewCellStyle7
        Me.colMod.HeaderText = ""
        Me.colMod.MinimumWidth = 8
        Me.colMod.Name = "colMod"
        Me.colMod.ReadOnly = True
        Me.colMod.Width = 80
        '
        'colDupl
        '
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.NullValue = "Duplica"
        Me.colDupl.DefaultCellStyle = DataGridViewCellStyle8
        Me.colDupl.HeaderText = ""
        Me.colDupl.MinimumWidth = 8
        Me.colDupl.Name = "colDupl"
        Me.colDupl.ReadOnly = True
        Me.colDupl.Width = 80
        '
        'colElim
        '
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.NullValue = "Elimina"
        Me.colElim.DefaultCellStyle = DataGridViewCellStyle9
        Me.colElim.HeaderText = ""
        Me.colElim.MinimumWidth = 8
        Me.colElim.Name = "colElim"
        Me.colElim.ReadOnly = True
        Me.colElim.Width = 80
        '
        'FrmStrutture
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(962, 585)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel2)
        Me.Icon = Global.Eureka.My.Resources.Resources.eureka
        Me.Name = "FrmStrutture"
        Me.Text = "Elenco strutture"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.grpLegenda.ResumeLayout(False)
        Me.grpLegenda.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrdCalc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents BtnGiu As Button
    Friend WithEvents BtnSu As Button
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents btnAgg As Button
    Friend WithEvents GrdCalc As DataGridView
    Friend WithEvents Label9 As Label
    Friend WithEvents frmArch As Button
    Friend WithEvents BtnInfo As Button
    Friend WithEvents grpLegenda As GroupBox
    Friend WithEvents LblNVerif0 As Label
    Friend WithEvents LblVerif1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents LblBreak2 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents colDescr As DataGridViewTextBoxColumn
    Friend WithEvents colH1T As DataGridViewTextBoxColumn
    Friend WithEvents colUsc As DataGridViewTextBoxColumn
    Friend WithEvents colUm As DataGridViewTextBoxColumn
    Friend WithEvents colUbonus As DataGridViewTextBoxColumn
    Friend WithEvents colMod As DataGridViewButtonColumn
    Friend WithEvents colDupl As DataGridViewButtonColumn
    Friend WithEvents colElim As DataGridViewButtonColumn
End Class
