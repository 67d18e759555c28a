<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmElementi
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.LblTitolo = New System.Windows.Forms.Label()
        Me.BtnInfo = New System.Windows.Forms.Button()
        Me.TabElementi = New System.Windows.Forms.TabControl()
        Me.TabOpa = New System.Windows.Forms.TabPage()
        Me.BtnCatOpa = New System.Windows.Forms.Button()
        Me.GrdOpa = New System.Windows.Forms.DataGridView()
        Me.colOpaDescr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colOpaOrient = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.colOpaU = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabFin = New System.Windows.Forms.TabPage()
        Me.BtnCatFin = New System.Windows.Forms.Button()
        Me.GrdFin = New System.Windows.Forms.DataGridView()
        Me.colFinDescr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colFinUw = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colFinAw = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabPon = New System.Windows.Forms.TabPage()
        Me.BtnCatPon = New System.Windows.Forms.Button()
        Me.RdbInt = New System.Windows.Forms.RadioButton()
        Me.RdbEst = New System.Windows.Forms.RadioButton()
        Me.GrdPon = New System.Windows.Forms.DataGridView()
        Me.colPonDescr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colPonCat = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.colPonBpos = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.colPonPsiI = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colPonPsiE = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GrpImp = New System.Windows.Forms.GroupBox()
        Me.grdImp = New System.Windows.Forms.DataGridView()
        Me.colImpChk = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colImpDescr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colImpOrient = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colImpVal1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colImpVal2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BtnImporta = New System.Windows.Forms.Button()
        Me.TabElementi.SuspendLayout()
        Me.TabOpa.SuspendLayout()
        CType(Me.GrdOpa, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabFin.SuspendLayout()
        CType(Me.GrdFin, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPon.SuspendLayout()
        CType(Me.GrdPon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpImp.SuspendLayout()
        CType(Me.grdImp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LblTitolo
        '
        Me.LblTitolo.AutoSize = True
        Me.LblTitolo.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTitolo.Location = New System.Drawing.Point(18, 21)
        Me.LblTitolo.Name = "LblTitolo"
        Me.LblTitolo.Size = New System.Drawing.Size(231, 25)
        Me.LblTitolo.TabIndex = 0
        Me.LblTitolo.Text = "Elementi disperdenti"
        '
        'BtnInfo
        '
        Me.BtnInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnInfo.Location = New System.Drawing.Point(300, 18)
        Me.BtnInfo.Name = "BtnInfo"
        Me.BtnInfo.Size = New System.Drawing.Size(32, 32)
        Me.BtnInfo.TabIndex = 1
        Me.BtnInfo.Text = "?"
        Me.BtnInfo.UseVisualStyleBackColor = True
        '
        'TabElementi
        '
        Me.TabElementi.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabElementi.Controls.Add(Me.TabOpa)
        Me.TabElementi.Controls.Add(Me.TabFin)
        Me.TabElementi.Controls.Add(Me.TabPon)
        Me.TabElementi.Location = New System.Drawing.Point(18, 64)
        Me.TabElementi.Name = "TabElementi"
        Me.TabElementi.SelectedIndex = 0
        Me.TabElementi.Size = New System.Drawing.Size(1130, 330)
        Me.TabElementi.TabIndex = 2
        '
        'TabOpa
        '
        Me.TabOpa.Controls.Add(Me.BtnCatOpa)
        Me.TabOpa.Controls.Add(Me.GrdOpa)
        Me.TabOpa.Location = New System.Drawing.Point(4, 22)
        Me.TabOpa.Name = "TabOpa"
        Me.TabOpa.Padding = New System.Windows.Forms.Padding(3)
        Me.TabOpa.Size = New System.Drawing.Size(1122, 304)
        Me.TabOpa.TabIndex = 0
        Me.TabOpa.Text = "Elementi opachi"
        Me.TabOpa.UseVisualStyleBackColor = True
        '
        'BtnCatOpa
        '
        Me.BtnCatOpa.Location = New System.Drawing.Point(6, 6)
        Me.BtnCatOpa.Name = "BtnCatOpa"
        Me.BtnCatOpa.Size = New System.Drawing.Size(200, 28)
        Me.BtnCatOpa.TabIndex = 0
        Me.BtnCatOpa.Text = "Apri catalogo strutture opache..."
        Me.BtnCatOpa.UseVisualStyleBackColor = True
        '
        'GrdOpa
        '
        Me.GrdOpa.AllowUserToAddRows = False
        Me.GrdOpa.AllowUserToDeleteRows = False
        Me.GrdOpa.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrdOpa.ColumnHeadersHeight = 40
        Me.GrdOpa.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.GrdOpa.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colOpaDescr, Me.colOpaOrient, Me.colOpaU})
        Me.GrdOpa.Location = New System.Drawing.Point(6, 40)
        Me.GrdOpa.MultiSelect = False
        Me.GrdOpa.Name = "GrdOpa"
        Me.GrdOpa.Size = New System.Drawing.Size(1110, 258)
        Me.GrdOpa.TabIndex = 1
        '
        'colOpaDescr
        '
        Me.colOpaDescr.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colOpaDescr.DataPropertyName = "Descr"
        Me.colOpaDescr.HeaderText = "Descrizione"
        Me.colOpaDescr.MinimumWidth = 150
        Me.colOpaDescr.Name = "colOpaDescr"
        '
        'colOpaOrient
        '
        Me.colOpaOrient.DataPropertyName = "OrientDescr"
        Me.colOpaOrient.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.colOpaOrient.HeaderText = "Orientamento"
        Me.colOpaOrient.Items.AddRange(New Object() {"Solaio copertura", "Parete verticale", "Solaio pavimento", "Solaio interno"})
        Me.colOpaOrient.Name = "colOpaOrient"
        Me.colOpaOrient.Width = 160
        '
        'colOpaU
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle1.Format = "F3"
        Me.colOpaU.DefaultCellStyle = DataGridViewCellStyle1
        Me.colOpaU.DataPropertyName = "U"
        Me.colOpaU.HeaderText = "U" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "[W/m²K]"
        Me.colOpaU.Name = "colOpaU"
        Me.colOpaU.Width = 110
        '
        'TabFin
        '
        Me.TabFin.Controls.Add(Me.BtnCatFin)
        Me.TabFin.Controls.Add(Me.GrdFin)
        Me.TabFin.Location = New System.Drawing.Point(4, 22)
        Me.TabFin.Name = "TabFin"
        Me.TabFin.Padding = New System.Windows.Forms.Padding(3)
        Me.TabFin.Size = New System.Drawing.Size(1122, 304)
        Me.TabFin.TabIndex = 1
        Me.TabFin.Text = "Elementi trasparenti"
        Me.TabFin.UseVisualStyleBackColor = True
        '
        'BtnCatFin
        '
        Me.BtnCatFin.Location = New System.Drawing.Point(6, 6)
        Me.BtnCatFin.Name = "BtnCatFin"
        Me.BtnCatFin.Size = New System.Drawing.Size(200, 28)
        Me.BtnCatFin.TabIndex = 0
        Me.BtnCatFin.Text = "Apri catalogo serramenti..."
        Me.BtnCatFin.UseVisualStyleBackColor = True
        '
        'GrdFin
        '
        Me.GrdFin.AllowUserToAddRows = False
        Me.GrdFin.AllowUserToDeleteRows = False
        Me.GrdFin.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrdFin.ColumnHeadersHeight = 40
        Me.GrdFin.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.GrdFin.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colFinDescr, Me.colFinUw, Me.colFinAw})
        Me.GrdFin.Location = New System.Drawing.Point(6, 40)
        Me.GrdFin.MultiSelect = False
        Me.GrdFin.Name = "GrdFin"
        Me.GrdFin.Size = New System.Drawing.Size(1110, 258)
        Me.GrdFin.TabIndex = 1
        '
        'colFinDescr
        '
        Me.colFinDescr.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colFinDescr.DataPropertyName = "Descr"
        Me.colFinDescr.HeaderText = "Descrizione"
        Me.colFinDescr.MinimumWidth = 150
        Me.colFinDescr.Name = "colFinDescr"
        '
        'colFinUw
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.Format = "F3"
        Me.colFinUw.DefaultCellStyle = DataGridViewCellStyle2
        Me.colFinUw.DataPropertyName = "Uw"
        Me.colFinUw.HeaderText = "Uw" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "[W/m²K]"
        Me.colFinUw.Name = "colFinUw"
        Me.colFinUw.Width = 110
        '
        'colFinAw
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.Format = "F2"
        Me.colFinAw.DefaultCellStyle = DataGridViewCellStyle3
        Me.colFinAw.DataPropertyName = "Aw"
        Me.colFinAw.HeaderText = "Aw" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "[m²]"
        Me.colFinAw.Name = "colFinAw"
        Me.colFinAw.Width = 110
        '
        'TabPon
        '
        Me.TabPon.Controls.Add(Me.BtnCatPon)
        Me.TabPon.Controls.Add(Me.RdbInt)
        Me.TabPon.Controls.Add(Me.RdbEst)
        Me.TabPon.Controls.Add(Me.GrdPon)
        Me.TabPon.Location = New System.Drawing.Point(4, 22)
        Me.TabPon.Name = "TabPon"
        Me.TabPon.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPon.Size = New System.Drawing.Size(1122, 304)
        Me.TabPon.TabIndex = 2
        Me.TabPon.Text = "Ponti termici"
        Me.TabPon.UseVisualStyleBackColor = True
        '
        'BtnCatPon
        '
        Me.BtnCatPon.Location = New System.Drawing.Point(6, 6)
        Me.BtnCatPon.Name = "BtnCatPon"
        Me.BtnCatPon.Size = New System.Drawing.Size(200, 28)
        Me.BtnCatPon.TabIndex = 0
        Me.BtnCatPon.Text = "Apri catalogo ponti termici..."
        Me.BtnCatPon.UseVisualStyleBackColor = True
        '
        'RdbInt
        '
        Me.RdbInt.AutoSize = True
        Me.RdbInt.Location = New System.Drawing.Point(240, 11)
        Me.RdbInt.Name = "RdbInt"
        Me.RdbInt.Size = New System.Drawing.Size(128, 17)
        Me.RdbInt.TabIndex = 1
        Me.RdbInt.Text = "Ponti termici interni"
        Me.RdbInt.UseVisualStyleBackColor = True
        '
        'RdbEst
        '
        Me.RdbEst.AutoSize = True
        Me.RdbEst.Checked = True
        Me.RdbEst.Location = New System.Drawing.Point(400, 11)
        Me.RdbEst.Name = "RdbEst"
        Me.RdbEst.Size = New System.Drawing.Size(130, 17)
        Me.RdbEst.TabIndex = 2
        Me.RdbEst.TabStop = True
        Me.RdbEst.Text = "Ponti termici esterni"
        Me.RdbEst.UseVisualStyleBackColor = True
        '
        'GrdPon
        '
        Me.GrdPon.AllowUserToAddRows = False
        Me.GrdPon.AllowUserToDeleteRows = False
        Me.GrdPon.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrdPon.ColumnHeadersHeight = 40
        Me.GrdPon.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.GrdPon.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colPonDescr, Me.colPonCat, Me.colPonBpos, Me.colPonPsiI, Me.colPonPsiE})
        Me.GrdPon.Location = New System.Drawing.Point(6, 40)
        Me.GrdPon.MultiSelect = False
        Me.GrdPon.Name = "GrdPon"
        Me.GrdPon.Size = New System.Drawing.Size(1110, 258)
        Me.GrdPon.TabIndex = 3
        '
        'colPonDescr
        '
        Me.colPonDescr.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colPonDescr.DataPropertyName = "Descr"
        Me.colPonDescr.HeaderText = "Descrizione"
        Me.colPonDescr.MinimumWidth = 150
        Me.colPonDescr.Name = "colPonDescr"
        '
        'colPonCat
        '
        Me.colPonCat.DataPropertyName = "CatDescr"
        Me.colPonCat.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.colPonCat.HeaderText = "Categoria"
        Me.colPonCat.Name = "colPonCat"
        Me.colPonCat.Width = 230
        '
        'colPonBpos
        '
        Me.colPonBpos.DataPropertyName = "BposIsoDescr"
        Me.colPonBpos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.colPonBpos.HeaderText = "Isolante"
        Me.colPonBpos.Items.AddRange(New Object() {"sul lato esterno", "sul lato interno", "in intercapedine"})
        Me.colPonBpos.Name = "colPonBpos"
        Me.colPonBpos.Width = 130
        '
        'colPonPsiI
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle4.Format = "F3"
        Me.colPonPsiI.DefaultCellStyle = DataGridViewCellStyle4
        Me.colPonPsiI.DataPropertyName = "PsiI"
        Me.colPonPsiI.HeaderText = "Ψi" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "[W/mK]"
        Me.colPonPsiI.Name = "colPonPsiI"
        Me.colPonPsiI.Width = 110
        '
        'colPonPsiE
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.Format = "F3"
        Me.colPonPsiE.DefaultCellStyle = DataGridViewCellStyle5
        Me.colPonPsiE.DataPropertyName = "PsiE"
        Me.colPonPsiE.HeaderText = "Ψe" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "[W/mK]"
        Me.colPonPsiE.Name = "colPonPsiE"
        Me.colPonPsiE.Width = 110
        '
        'GrpImp
        '
        Me.GrpImp.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrpImp.Controls.Add(Me.grdImp)
        Me.GrpImp.Controls.Add(Me.BtnImporta)
        Me.GrpImp.Location = New System.Drawing.Point(18, 404)
        Me.GrpImp.Name = "GrpImp"
        Me.GrpImp.Size = New System.Drawing.Size(1130, 266)
        Me.GrpImp.TabIndex = 3
        Me.GrpImp.TabStop = False
        Me.GrpImp.Text = "Importazione dal catalogo"
        '
        'grdImp
        '
        Me.grdImp.AllowUserToAddRows = False
        Me.grdImp.AllowUserToDeleteRows = False
        Me.grdImp.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdImp.ColumnHeadersHeight = 40
        Me.grdImp.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdImp.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colImpChk, Me.colImpDescr, Me.colImpOrient, Me.colImpVal1, Me.colImpVal2})
        Me.grdImp.Location = New System.Drawing.Point(10, 22)
        Me.grdImp.MultiSelect = False
        Me.grdImp.Name = "grdImp"
        Me.grdImp.Size = New System.Drawing.Size(1110, 200)
        Me.grdImp.TabIndex = 0
        '
        'colImpChk
        '
        Me.colImpChk.HeaderText = ""
        Me.colImpChk.Name = "colImpChk"
        Me.colImpChk.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colImpChk.Width = 50
        '
        'colImpDescr
        '
        Me.colImpDescr.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colImpDescr.HeaderText = "Descrizione"
        Me.colImpDescr.MinimumWidth = 150
        Me.colImpDescr.Name = "colImpDescr"
        Me.colImpDescr.ReadOnly = True
        '
        'colImpOrient
        '
        Me.colImpOrient.HeaderText = "Orientamento"
        Me.colImpOrient.Name = "colImpOrient"
        Me.colImpOrient.ReadOnly = True
        Me.colImpOrient.Visible = False
        Me.colImpOrient.Width = 160
        '
        'colImpVal1
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colImpVal1.DefaultCellStyle = DataGridViewCellStyle6
        Me.colImpVal1.HeaderText = ""
        Me.colImpVal1.Name = "colImpVal1"
        Me.colImpVal1.ReadOnly = True
        Me.colImpVal1.Visible = False
        Me.colImpVal1.Width = 110
        '
        'colImpVal2
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.colImpVal2.DefaultCellStyle = DataGridViewCellStyle7
        Me.colImpVal2.HeaderText = ""
        Me.colImpVal2.Name = "colImpVal2"
        Me.colImpVal2.ReadOnly = True
        Me.colImpVal2.Visible = False
        Me.colImpVal2.Width = 110
        '
        'BtnImporta
        '
        Me.BtnImporta.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnImporta.Enabled = False
        Me.BtnImporta.Location = New System.Drawing.Point(1000, 230)
        Me.BtnImporta.Name = "BtnImporta"
        Me.BtnImporta.Size = New System.Drawing.Size(120, 28)
        Me.BtnImporta.TabIndex = 1
        Me.BtnImporta.Text = "Importa"
        Me.BtnImporta.UseVisualStyleBackColor = True
        '
        'FrmElementi
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(1166, 682)
        Me.ControlBox = False
        Me.Controls.Add(Me.LblTitolo)
        Me.Controls.Add(Me.BtnInfo)
        Me.Controls.Add(Me.TabElementi)
        Me.Controls.Add(Me.GrpImp)
        Me.Name = "FrmElementi"
        Me.Text = "Elementi disperdenti"
        Me.TabElementi.ResumeLayout(False)
        Me.TabOpa.ResumeLayout(False)
        CType(Me.GrdOpa, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabFin.ResumeLayout(False)
        CType(Me.GrdFin, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPon.ResumeLayout(False)
        Me.TabPon.PerformLayout()
        CType(Me.GrdPon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpImp.ResumeLayout(False)
        CType(Me.grdImp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblTitolo As System.Windows.Forms.Label
    Friend WithEvents BtnInfo As System.Windows.Forms.Button
    Friend WithEvents TabElementi As System.Windows.Forms.TabControl
    Friend WithEvents TabOpa As System.Windows.Forms.TabPage
    Friend WithEvents BtnCatOpa As System.Windows.Forms.Button
    Friend WithEvents GrdOpa As System.Windows.Forms.DataGridView
    Friend WithEvents colOpaDescr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colOpaOrient As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents colOpaU As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TabFin As System.Windows.Forms.TabPage
    Friend WithEvents BtnCatFin As System.Windows.Forms.Button
    Friend WithEvents GrdFin As System.Windows.Forms.DataGridView
    Friend WithEvents colFinDescr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colFinUw As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colFinAw As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TabPon As System.Windows.Forms.TabPage
    Friend WithEvents BtnCatPon As System.Windows.Forms.Button
    Friend WithEvents RdbInt As System.Windows.Forms.RadioButton
    Friend WithEvents RdbEst As System.Windows.Forms.RadioButton
    Friend WithEvents GrdPon As System.Windows.Forms.DataGridView
    Friend WithEvents colPonDescr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colPonCat As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents colPonBpos As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents colPonPsiI As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colPonPsiE As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GrpImp As System.Windows.Forms.GroupBox
    Friend WithEvents grdImp As System.Windows.Forms.DataGridView
    Friend WithEvents colImpChk As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colImpDescr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colImpOrient As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colImpVal1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colImpVal2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BtnImporta As System.Windows.Forms.Button
End Class
