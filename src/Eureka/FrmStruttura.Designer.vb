<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmStruttura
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
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.LblTitolo = New System.Windows.Forms.Label()
        Me.GrpDati = New System.Windows.Forms.GroupBox()
        Me.LblDescr = New System.Windows.Forms.Label()
        Me.TxtDescr = New System.Windows.Forms.TextBox()
        Me.LblOrient = New System.Windows.Forms.Label()
        Me.CmbOrient = New System.Windows.Forms.ComboBox()
        Me.LblVerso = New System.Windows.Forms.Label()
        Me.CmbVerso = New System.Windows.Forms.ComboBox()
        Me.LblTipoAmb = New System.Windows.Forms.Label()
        Me.CmbTipoAmb = New System.Windows.Forms.ComboBox()
        Me.LblBtr = New System.Windows.Forms.Label()
        Me.TxtBtr = New System.Windows.Forms.TextBox()
        Me.ChkBptSerr = New System.Windows.Forms.CheckBox()
        Me.BtnInfoPtSerr = New System.Windows.Forms.Button()
        Me.ChkBIso = New System.Windows.Forms.CheckBox()
        Me.BtnInfoBIso = New System.Windows.Forms.Button()
        Me.grpLegenda = New System.Windows.Forms.GroupBox()
        Me.LblNVerif0 = New System.Windows.Forms.Label()
        Me.LblVerif1 = New System.Windows.Forms.Label()
        Me.LblBreak2 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GrdRis = New System.Windows.Forms.DataGridView()
        Me.colRisDescr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colRisH1T = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colRisUsc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colRisUm = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colRisUbonus = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LblOpa = New System.Windows.Forms.Label()
        Me.BtnAggOpa = New System.Windows.Forms.Button()
        Me.GrdOpa = New System.Windows.Forms.DataGridView()
        Me.colOpaDescr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colOpaA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colOpaU = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colOpaH = New System.Windows.Forms.DataGridViewImageColumn()
        Me.colOpaMod = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.colOpaElim = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.LblFin = New System.Windows.Forms.Label()
        Me.BtnAggFin = New System.Windows.Forms.Button()
        Me.GrdFin = New System.Windows.Forms.DataGridView()
        Me.colFinDescr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colFinAw = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colFinUw = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colFinNr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colFinH = New System.Windows.Forms.DataGridViewImageColumn()
        Me.colFinMod = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.colFinElim = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.LblPon = New System.Windows.Forms.Label()
        Me.BtnAggPon = New System.Windows.Forms.Button()
        Me.GrdPon = New System.Windows.Forms.DataGridView()
        Me.colPonDescr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colPonCat = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colPonL = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colPonPsi = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colPonPerc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colPonH = New System.Windows.Forms.DataGridViewImageColumn()
        Me.colPonMod = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.colPonElim = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.GrpDati.SuspendLayout()
        Me.grpLegenda.SuspendLayout()
        CType(Me.GrdRis, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrdOpa, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrdFin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrdPon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LblTitolo
        '
        Me.LblTitolo.AutoSize = True
        Me.LblTitolo.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTitolo.Location = New System.Drawing.Point(18, 15)
        Me.LblTitolo.Name = "LblTitolo"
        Me.LblTitolo.TabIndex = 0
        Me.LblTitolo.Text = "Struttura"
        '
        'GrpDati
        '
        Me.GrpDati.Controls.Add(Me.LblDescr)
        Me.GrpDati.Controls.Add(Me.TxtDescr)
        Me.GrpDati.Controls.Add(Me.LblOrient)
        Me.GrpDati.Controls.Add(Me.CmbOrient)
        Me.GrpDati.Controls.Add(Me.LblVerso)
        Me.GrpDati.Controls.Add(Me.CmbVerso)
        Me.GrpDati.Controls.Add(Me.LblTipoAmb)
        Me.GrpDati.Controls.Add(Me.CmbTipoAmb)
        Me.GrpDati.Controls.Add(Me.LblBtr)
        Me.GrpDati.Controls.Add(Me.TxtBtr)
        Me.GrpDati.Controls.Add(Me.ChkBptSerr)
        Me.GrpDati.Controls.Add(Me.BtnInfoPtSerr)
        Me.GrpDati.Controls.Add(Me.ChkBIso)
        Me.GrpDati.Controls.Add(Me.BtnInfoBIso)
        Me.GrpDati.Location = New System.Drawing.Point(18, 55)
        Me.GrpDati.Name = "GrpDati"
        Me.GrpDati.Size = New System.Drawing.Size(600, 220)
        Me.GrpDati.TabIndex = 1
        Me.GrpDati.TabStop = False
        Me.GrpDati.Text = "Dati della struttura"
        '
        'LblDescr
        '
        Me.LblDescr.AutoSize = True
        Me.LblDescr.Location = New System.Drawing.Point(12, 26)
        Me.LblDescr.Name = "LblDescr"
        Me.LblDescr.Text = "Descrizione"
        '
        'TxtDescr
        '
        Me.TxtDescr.Location = New System.Drawing.Point(175, 23)
        Me.TxtDescr.Name = "TxtDescr"
        Me.TxtDescr.Size = New System.Drawing.Size(405, 20)
        Me.TxtDescr.TabIndex = 0
        '
        'LblOrient
        '
        Me.LblOrient.AutoSize = True
        Me.LblOrient.Location = New System.Drawing.Point(12, 53)
        Me.LblOrient.Name = "LblOrient"
        Me.LblOrient.Text = "Tipo di struttura"
        '
        'CmbOrient
        '
        Me.CmbOrient.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbOrient.FormattingEnabled = True
        Me.CmbOrient.Items.AddRange(New Object() {"Copertura", "Parete", "Pavimento"})
        Me.CmbOrient.Location = New System.Drawing.Point(175, 50)
        Me.CmbOrient.Name = "CmbOrient"
        Me.CmbOrient.Size = New System.Drawing.Size(200, 21)
        Me.CmbOrient.TabIndex = 1
        '
        'LblVerso
        '
        Me.LblVerso.AutoSize = True
        Me.LblVerso.Location = New System.Drawing.Point(12, 80)
        Me.LblVerso.Name = "LblVerso"
        Me.LblVerso.Text = "Struttura verso"
        '
        'CmbVerso
        '
        Me.CmbVerso.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbVerso.FormattingEnabled = True
        Me.CmbVerso.Items.AddRange(New Object() {"Esterno", "Ambiente non riscaldato", "Terreno"})
        Me.CmbVerso.Location = New System.Drawing.Point(175, 77)
        Me.CmbVerso.Name = "CmbVerso"
        Me.CmbVerso.Size = New System.Drawing.Size(200, 21)
        Me.CmbVerso.TabIndex = 2
        '
        'LblTipoAmb
        '
        Me.LblTipoAmb.AutoSize = True
        Me.LblTipoAmb.Location = New System.Drawing.Point(12, 107)
        Me.LblTipoAmb.Name = "LblTipoAmb"
        Me.LblTipoAmb.Text = "Tipo di ambiente"
        '
        'CmbTipoAmb
        '
        Me.CmbTipoAmb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbTipoAmb.FormattingEnabled = True
        Me.CmbTipoAmb.Location = New System.Drawing.Point(175, 104)
        Me.CmbTipoAmb.Name = "CmbTipoAmb"
        Me.CmbTipoAmb.Size = New System.Drawing.Size(405, 21)
        Me.CmbTipoAmb.TabIndex = 3
        '
        'LblBtr
        '
        Me.LblBtr.AutoSize = True
        Me.LblBtr.Location = New System.Drawing.Point(12, 134)
        Me.LblBtr.Name = "LblBtr"
        Me.LblBtr.Text = "Fattore di correzione btr [-]"
        '
        'TxtBtr
        '
        Me.TxtBtr.Location = New System.Drawing.Point(175, 131)
        Me.TxtBtr.Name = "TxtBtr"
        Me.TxtBtr.Size = New System.Drawing.Size(60, 20)
        Me.TxtBtr.TabIndex = 4
        Me.TxtBtr.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ChkBptSerr
        '
        Me.ChkBptSerr.Location = New System.Drawing.Point(15, 158)
        Me.ChkBptSerr.Name = "ChkBptSerr"
        Me.ChkBptSerr.Size = New System.Drawing.Size(280, 20)
        Me.ChkBptSerr.TabIndex = 5
        Me.ChkBptSerr.Text = "Escludi ponti termici serramenti da Um"
        Me.ChkBptSerr.UseVisualStyleBackColor = True
        '
        'BtnInfoPtSerr
        '
        Me.BtnInfoPtSerr.Location = New System.Drawing.Point(300, 156)
        Me.BtnInfoPtSerr.Name = "BtnInfoPtSerr"
        Me.BtnInfoPtSerr.Size = New System.Drawing.Size(24, 24)
        Me.BtnInfoPtSerr.TabIndex = 6
        Me.BtnInfoPtSerr.Text = "?"
        Me.BtnInfoPtSerr.UseVisualStyleBackColor = True
        '
        'ChkBIso
        '
        Me.ChkBIso.Location = New System.Drawing.Point(15, 186)
        Me.ChkBIso.Name = "ChkBIso"
        Me.ChkBIso.Size = New System.Drawing.Size(280, 20)
        Me.ChkBIso.TabIndex = 7
        Me.ChkBIso.Text = "Aumento del 30% di Ulim"
        Me.ChkBIso.UseVisualStyleBackColor = True
        '
        'BtnInfoBIso
        '
        Me.BtnInfoBIso.Location = New System.Drawing.Point(300, 184)
        Me.BtnInfoBIso.Name = "BtnInfoBIso"
        Me.BtnInfoBIso.Size = New System.Drawing.Size(24, 24)
        Me.BtnInfoBIso.TabIndex = 8
        Me.BtnInfoBIso.Text = "?"
        Me.BtnInfoBIso.UseVisualStyleBackColor = True
        '
        'grpLegenda
        '
        Me.grpLegenda.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpLegenda.Controls.Add(Me.LblNVerif0)
        Me.grpLegenda.Controls.Add(Me.LblVerif1)
        Me.grpLegenda.Controls.Add(Me.Label2)
        Me.grpLegenda.Controls.Add(Me.Label1)
        Me.grpLegenda.Controls.Add(Me.LblBreak2)
        Me.grpLegenda.Controls.Add(Me.Label3)
        Me.grpLegenda.Location = New System.Drawing.Point(768, 21)
        Me.grpLegenda.Name = "grpLegenda"
        Me.grpLegenda.Size = New System.Drawing.Size(175, 134)
        Me.grpLegenda.TabIndex = 2
        Me.grpLegenda.TabStop = False
        Me.grpLegenda.Text = "Legenda"
        '
        'LblNVerif0
        '
        Me.LblNVerif0.Location = New System.Drawing.Point(22, 58)
        Me.LblNVerif0.Name = "LblNVerif0"
        Me.LblNVerif0.Size = New System.Drawing.Size(19, 19)
        Me.LblNVerif0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LblNVerif0.Text = "x"
        '
        'LblVerif1
        '
        Me.LblVerif1.Location = New System.Drawing.Point(22, 24)
        Me.LblVerif1.Name = "LblVerif1"
        Me.LblVerif1.Size = New System.Drawing.Size(19, 19)
        Me.LblVerif1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LblVerif1.Text = "x"
        '
        'LblBreak2
        '
        Me.LblBreak2.Location = New System.Drawing.Point(22, 92)
        Me.LblBreak2.Name = "LblBreak2"
        Me.LblBreak2.Size = New System.Drawing.Size(19, 19)
        Me.LblBreak2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LblBreak2.Text = "x"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(45, 61)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Verifica non superata"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(45, 27)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Verifica superata"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(45, 95)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Verifica non richiesta"
        '
        'GrdRis
        '
        Me.GrdRis.AllowUserToAddRows = False
        Me.GrdRis.AllowUserToDeleteRows = False
        Me.GrdRis.AllowUserToResizeRows = False
        Me.GrdRis.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrdRis.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.GrdRis.ColumnHeadersHeight = 45
        Me.GrdRis.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.GrdRis.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colRisDescr, Me.colRisH1T, Me.colRisUsc, Me.colRisUm, Me.colRisUbonus})
        Me.GrdRis.Location = New System.Drawing.Point(18, 290)
        Me.GrdRis.MultiSelect = False
        Me.GrdRis.Name = "GrdRis"
        Me.GrdRis.ReadOnly = True
        Me.GrdRis.RowHeadersVisible = False
        Me.GrdRis.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.GrdRis.Size = New System.Drawing.Size(925, 68)
        Me.GrdRis.TabIndex = 3
        '
        'colRisDescr
        '
        Me.colRisDescr.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colRisDescr.HeaderText = ""
        Me.colRisDescr.MinimumWidth = 150
        Me.colRisDescr.Name = "colRisDescr"
        Me.colRisDescr.ReadOnly = True
        '
        'colRisH1T
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle1.Format = "F3"
        DataGridViewCellStyle1.NullValue = Nothing
        Me.colRisH1T.DefaultCellStyle = DataGridViewCellStyle1
        Me.colRisH1T.HeaderText = "H’T" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "[W/m²K]"
        Me.colRisH1T.Name = "colRisH1T"
        Me.colRisH1T.ReadOnly = True
        Me.colRisH1T.Width = 110
        '
        'colRisUsc
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.Format = "F3"
        DataGridViewCellStyle2.NullValue = Nothing
        Me.colRisUsc.DefaultCellStyle = DataGridViewCellStyle2
        Me.colRisUsc.HeaderText = "Usc" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "[W/m²K]"
        Me.colRisUsc.Name = "colRisUsc"
        Me.colRisUsc.ReadOnly = True
        Me.colRisUsc.Width = 110
        '
        'colRisUm
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.Format = "F3"
        DataGridViewCellStyle3.NullValue = Nothing
        Me.colRisUm.DefaultCellStyle = DataGridViewCellStyle3
        Me.colRisUm.HeaderText = "Um" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "[W/m²K]"
        Me.colRisUm.Name = "colRisUm"
        Me.colRisUm.ReadOnly = True
        Me.colRisUm.Width = 110
        '
        'colRisUbonus
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle4.Format = "F3"
        DataGridViewCellStyle4.NullValue = Nothing
        Me.colRisUbonus.DefaultCellStyle = DataGridViewCellStyle4
        Me.colRisUbonus.HeaderText = "Ubonus" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "[W/m²K]"
        Me.colRisUbonus.Name = "colRisUbonus"
        Me.colRisUbonus.ReadOnly = True
        Me.colRisUbonus.Width = 110
        '
        'LblOpa
        '
        Me.LblOpa.AutoSize = True
        Me.LblOpa.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblOpa.Location = New System.Drawing.Point(18, 398)
        Me.LblOpa.Name = "LblOpa"
        Me.LblOpa.Text = "Elementi opachi"
        '
        'BtnAggOpa
        '
        Me.BtnAggOpa.Location = New System.Drawing.Point(180, 392)
        Me.BtnAggOpa.Name = "BtnAggOpa"
        Me.BtnAggOpa.Size = New System.Drawing.Size(81, 26)
        Me.BtnAggOpa.TabIndex = 4
        Me.BtnAggOpa.Text = "Aggiungi"
        Me.BtnAggOpa.UseVisualStyleBackColor = True
        '
        'GrdOpa
        '
        Me.GrdOpa.AllowUserToAddRows = False
        Me.GrdOpa.AllowUserToDeleteRows = False
        Me.GrdOpa.AllowUserToResizeRows = False
        Me.GrdOpa.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrdOpa.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.GrdOpa.ColumnHeadersHeight = 40
        Me.GrdOpa.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.GrdOpa.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colOpaDescr, Me.colOpaA, Me.colOpaU, Me.colOpaH, Me.colOpaMod, Me.colOpaElim})
        Me.GrdOpa.Location = New System.Drawing.Point(18, 424)
        Me.GrdOpa.MultiSelect = False
        Me.GrdOpa.Name = "GrdOpa"
        Me.GrdOpa.ReadOnly = True
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GrdOpa.RowHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.GrdOpa.RowHeadersWidth = 50
        Me.GrdOpa.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.GrdOpa.Size = New System.Drawing.Size(925, 135)
        Me.GrdOpa.TabIndex = 5
        '
        'colOpaDescr
        '
        Me.colOpaDescr.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colOpaDescr.HeaderText = "Descrizione"
        Me.colOpaDescr.MinimumWidth = 150
        Me.colOpaDescr.Name = "colOpaDescr"
        Me.colOpaDescr.ReadOnly = True
        '
        'colOpaA
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.Format = "F2"
        DataGridViewCellStyle6.NullValue = Nothing
        Me.colOpaA.DefaultCellStyle = DataGridViewCellStyle6
        Me.colOpaA.HeaderText = "A" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "[m²]"
        Me.colOpaA.Name = "colOpaA"
        Me.colOpaA.ReadOnly = True
        Me.colOpaA.Width = 100
        '
        'colOpaU
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.Format = "F3"
        DataGridViewCellStyle7.NullValue = Nothing
        Me.colOpaU.DefaultCellStyle = DataGridViewCellStyle7
        Me.colOpaU.HeaderText = "U" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "[W/m²K]"
        Me.colOpaU.Name = "colOpaU"
        Me.colOpaU.ReadOnly = True
        Me.colOpaU.Width = 100
        '
        'colOpaH
        '
        Me.colOpaH.HeaderText = "H" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "[W/K]"
        Me.colOpaH.Name = "colOpaH"
        Me.colOpaH.ReadOnly = True
        Me.colOpaH.Width = 110
        '
        'colOpaMod
        '
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colOpaMod.DefaultCellStyle = DataGridViewCellStyle8
        Me.colOpaMod.HeaderText = ""
        Me.colOpaMod.Name = "colOpaMod"
        Me.colOpaMod.ReadOnly = True
        Me.colOpaMod.Text = "Modifica"
        Me.colOpaMod.UseColumnTextForButtonValue = True
        Me.colOpaMod.Width = 80
        '
        'colOpaElim
        '
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colOpaElim.DefaultCellStyle = DataGridViewCellStyle9
        Me.colOpaElim.HeaderText = ""
        Me.colOpaElim.Name = "colOpaElim"
        Me.colOpaElim.ReadOnly = True
        Me.colOpaElim.Text = "Elimina"
        Me.colOpaElim.UseColumnTextForButtonValue = True
        Me.colOpaElim.Width = 80
        '
        'LblFin
        '
        Me.LblFin.AutoSize = True
        Me.LblFin.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblFin.Location = New System.Drawing.Point(18, 578)
        Me.LblFin.Name = "LblFin"
        Me.LblFin.Text = "Elementi trasparenti"
        '
        'BtnAggFin
        '
        Me.BtnAggFin.Location = New System.Drawing.Point(180, 572)
        Me.BtnAggFin.Name = "BtnAggFin"
        Me.BtnAggFin.Size = New System.Drawing.Size(81, 26)
        Me.BtnAggFin.TabIndex = 6
        Me.BtnAggFin.Text = "Aggiungi"
        Me.BtnAggFin.UseVisualStyleBackColor = True
        '
        'GrdFin
        '
        Me.GrdFin.AllowUserToAddRows = False
        Me.GrdFin.AllowUserToDeleteRows = False
        Me.GrdFin.AllowUserToResizeRows = False
        Me.GrdFin.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrdFin.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.GrdFin.ColumnHeadersHeight = 40
        Me.GrdFin.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.GrdFin.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colFinDescr, Me.colFinAw, Me.colFinUw, Me.colFinNr, Me.colFinH, Me.colFinMod, Me.colFinElim})
        Me.GrdFin.Location = New System.Drawing.Point(18, 604)
        Me.GrdFin.MultiSelect = False
        Me.GrdFin.Name = "GrdFin"
        Me.GrdFin.ReadOnly = True
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GrdFin.RowHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.GrdFin.RowHeadersWidth = 50
        Me.GrdFin.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.GrdFin.Size = New System.Drawing.Size(925, 135)
        Me.GrdFin.TabIndex = 7
        '
        'colFinDescr
        '
        Me.colFinDescr.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colFinDescr.HeaderText = "Descrizione"
        Me.colFinDescr.MinimumWidth = 150
        Me.colFinDescr.Name = "colFinDescr"
        Me.colFinDescr.ReadOnly = True
        '
        'colFinAw
        '
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle11.Format = "F2"
        DataGridViewCellStyle11.NullValue = Nothing
        Me.colFinAw.DefaultCellStyle = DataGridViewCellStyle11
        Me.colFinAw.HeaderText = "Aw" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "[m²]"
        Me.colFinAw.Name = "colFinAw"
        Me.colFinAw.ReadOnly = True
        Me.colFinAw.Width = 100
        '
        'colFinUw
        '
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle12.Format = "F3"
        DataGridViewCellStyle12.NullValue = Nothing
        Me.colFinUw.DefaultCellStyle = DataGridViewCellStyle12
        Me.colFinUw.HeaderText = "Uw" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "[W/m²K]"
        Me.colFinUw.Name = "colFinUw"
        Me.colFinUw.ReadOnly = True
        Me.colFinUw.Width = 100
        '
        'colFinNr
        '
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle13.Format = "F0"
        DataGridViewCellStyle13.NullValue = Nothing
        Me.colFinNr.DefaultCellStyle = DataGridViewCellStyle13
        Me.colFinNr.HeaderText = "Nr" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "[-]"
        Me.colFinNr.Name = "colFinNr"
        Me.colFinNr.ReadOnly = True
        Me.colFinNr.Width = 60
        '
        'colFinH
        '
        Me.colFinH.HeaderText = "H" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "[W/K]"
        Me.colFinH.Name = "colFinH"
        Me.colFinH.ReadOnly = True
        Me.colFinH.Width = 110
        '
        'colFinMod
        '
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colFinMod.DefaultCellStyle = DataGridViewCellStyle14
        Me.colFinMod.HeaderText = ""
        Me.colFinMod.Name = "colFinMod"
        Me.colFinMod.ReadOnly = True
        Me.colFinMod.Text = "Modifica"
        Me.colFinMod.UseColumnTextForButtonValue = True
        Me.colFinMod.Width = 80
        '
        'colFinElim
        '
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colFinElim.DefaultCellStyle = DataGridViewCellStyle15
        Me.colFinElim.HeaderText = ""
        Me.colFinElim.Name = "colFinElim"
        Me.colFinElim.ReadOnly = True
        Me.colFinElim.Text = "Elimina"
        Me.colFinElim.UseColumnTextForButtonValue = True
        Me.colFinElim.Width = 80
        '
        'LblPon
        '
        Me.LblPon.AutoSize = True
        Me.LblPon.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblPon.Location = New System.Drawing.Point(18, 758)
        Me.LblPon.Name = "LblPon"
        Me.LblPon.Text = "Ponti termici"
        '
        'BtnAggPon
        '
        Me.BtnAggPon.Location = New System.Drawing.Point(180, 752)
        Me.BtnAggPon.Name = "BtnAggPon"
        Me.BtnAggPon.Size = New System.Drawing.Size(81, 26)
        Me.BtnAggPon.TabIndex = 8
        Me.BtnAggPon.Text = "Aggiungi"
        Me.BtnAggPon.UseVisualStyleBackColor = True
        '
        'GrdPon
        '
        Me.GrdPon.AllowUserToAddRows = False
        Me.GrdPon.AllowUserToDeleteRows = False
        Me.GrdPon.AllowUserToResizeRows = False
        Me.GrdPon.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrdPon.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.GrdPon.ColumnHeadersHeight = 40
        Me.GrdPon.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.GrdPon.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colPonDescr, Me.colPonCat, Me.colPonL, Me.colPonPsi, Me.colPonPerc, Me.colPonH, Me.colPonMod, Me.colPonElim})
        Me.GrdPon.Location = New System.Drawing.Point(18, 784)
        Me.GrdPon.MultiSelect = False
        Me.GrdPon.Name = "GrdPon"
        Me.GrdPon.ReadOnly = True
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle16.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle16.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GrdPon.RowHeadersDefaultCellStyle = DataGridViewCellStyle16
        Me.GrdPon.RowHeadersWidth = 50
        Me.GrdPon.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.GrdPon.Size = New System.Drawing.Size(925, 135)
        Me.GrdPon.TabIndex = 9
        '
        'colPonDescr
        '
        Me.colPonDescr.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colPonDescr.HeaderText = "Descrizione"
        Me.colPonDescr.MinimumWidth = 150
        Me.colPonDescr.Name = "colPonDescr"
        Me.colPonDescr.ReadOnly = True
        '
        'colPonCat
        '
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colPonCat.DefaultCellStyle = DataGridViewCellStyle17
        Me.colPonCat.HeaderText = "Categoria"
        Me.colPonCat.Name = "colPonCat"
        Me.colPonCat.ReadOnly = True
        Me.colPonCat.Width = 70
        '
        'colPonL
        '
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle18.Format = "F2"
        DataGridViewCellStyle18.NullValue = Nothing
        Me.colPonL.DefaultCellStyle = DataGridViewCellStyle18
        Me.colPonL.HeaderText = "L" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "[m]"
        Me.colPonL.Name = "colPonL"
        Me.colPonL.ReadOnly = True
        Me.colPonL.Width = 100
        '
        'colPonPsi
        '
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle19.Format = "F3"
        DataGridViewCellStyle19.NullValue = Nothing
        Me.colPonPsi.DefaultCellStyle = DataGridViewCellStyle19
        Me.colPonPsi.HeaderText = "Ψ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "[W/mK]"
        Me.colPonPsi.Name = "colPonPsi"
        Me.colPonPsi.ReadOnly = True
        Me.colPonPsi.Width = 100
        '
        'colPonPerc
        '
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle20.Format = "F0"
        DataGridViewCellStyle20.NullValue = Nothing
        Me.colPonPerc.DefaultCellStyle = DataGridViewCellStyle20
        Me.colPonPerc.HeaderText = "%" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "[%]"
        Me.colPonPerc.Name = "colPonPerc"
        Me.colPonPerc.ReadOnly = True
        Me.colPonPerc.Width = 60
        '
        'colPonH
        '
        Me.colPonH.HeaderText = "H" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "[W/K]"
        Me.colPonH.Name = "colPonH"
        Me.colPonH.ReadOnly = True
        Me.colPonH.Width = 110
        '
        'colPonMod
        '
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colPonMod.DefaultCellStyle = DataGridViewCellStyle21
        Me.colPonMod.HeaderText = ""
        Me.colPonMod.Name = "colPonMod"
        Me.colPonMod.ReadOnly = True
        Me.colPonMod.Text = "Modifica"
        Me.colPonMod.UseColumnTextForButtonValue = True
        Me.colPonMod.Width = 80
        '
        'colPonElim
        '
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colPonElim.DefaultCellStyle = DataGridViewCellStyle22
        Me.colPonElim.HeaderText = ""
        Me.colPonElim.Name = "colPonElim"
        Me.colPonElim.ReadOnly = True
        Me.colPonElim.Text = "Elimina"
        Me.colPonElim.UseColumnTextForButtonValue = True
        Me.colPonElim.Width = 80
        '
        'FrmStruttura
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(962, 925)
        Me.ControlBox = False
        Me.Controls.Add(Me.LblTitolo)
        Me.Controls.Add(Me.GrpDati)
        Me.Controls.Add(Me.grpLegenda)
        Me.Controls.Add(Me.GrdRis)
        Me.Controls.Add(Me.LblOpa)
        Me.Controls.Add(Me.BtnAggOpa)
        Me.Controls.Add(Me.GrdOpa)
        Me.Controls.Add(Me.LblFin)
        Me.Controls.Add(Me.BtnAggFin)
        Me.Controls.Add(Me.GrdFin)
        Me.Controls.Add(Me.LblPon)
        Me.Controls.Add(Me.BtnAggPon)
        Me.Controls.Add(Me.GrdPon)
        Me.Name = "FrmStruttura"
        Me.Text = "Struttura"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.GrpDati.ResumeLayout(False)
        Me.GrpDati.PerformLayout()
        Me.grpLegenda.ResumeLayout(False)
        Me.grpLegenda.PerformLayout()
        CType(Me.GrdRis, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrdOpa, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrdFin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrdPon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblTitolo As Label
    Friend WithEvents GrpDati As GroupBox
    Friend WithEvents LblDescr As Label
    Friend WithEvents TxtDescr As TextBox
    Friend WithEvents LblOrient As Label
    Friend WithEvents CmbOrient As ComboBox
    Friend WithEvents LblVerso As Label
    Friend WithEvents CmbVerso As ComboBox
    Friend WithEvents LblTipoAmb As Label
    Friend WithEvents CmbTipoAmb As ComboBox
    Friend WithEvents LblBtr As Label
    Friend WithEvents TxtBtr As TextBox
    Friend WithEvents ChkBptSerr As CheckBox
    Friend WithEvents BtnInfoPtSerr As Button
    Friend WithEvents ChkBIso As CheckBox
    Friend WithEvents BtnInfoBIso As Button
    Friend WithEvents grpLegenda As GroupBox
    Friend WithEvents LblNVerif0 As Label
    Friend WithEvents LblVerif1 As Label
    Friend WithEvents LblBreak2 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents GrdRis As DataGridView
    Friend WithEvents colRisDescr As DataGridViewTextBoxColumn
    Friend WithEvents colRisH1T As DataGridViewTextBoxColumn
    Friend WithEvents colRisUsc As DataGridViewTextBoxColumn
    Friend WithEvents colRisUm As DataGridViewTextBoxColumn
    Friend WithEvents colRisUbonus As DataGridViewTextBoxColumn
    Friend WithEvents LblOpa As Label
    Friend WithEvents BtnAggOpa As Button
    Friend WithEvents GrdOpa As DataGridView
    Friend WithEvents colOpaDescr As DataGridViewTextBoxColumn
    Friend WithEvents colOpaA As DataGridViewTextBoxColumn
    Friend WithEvents colOpaU As DataGridViewTextBoxColumn
    Friend WithEvents colOpaH As DataGridViewImageColumn
    Friend WithEvents colOpaMod As DataGridViewButtonColumn
    Friend WithEvents colOpaElim As DataGridViewButtonColumn
    Friend WithEvents LblFin As Label
    Friend WithEvents BtnAggFin As Button
    Friend WithEvents GrdFin As DataGridView
    Friend WithEvents colFinDescr As DataGridViewTextBoxColumn
    Friend WithEvents colFinAw As DataGridViewTextBoxColumn
    Friend WithEvents colFinUw As DataGridViewTextBoxColumn
    Friend WithEvents colFinNr As DataGridViewTextBoxColumn
    Friend WithEvents colFinH As DataGridViewImageColumn
    Friend WithEvents colFinMod As DataGridViewButtonColumn
    Friend WithEvents colFinElim As DataGridViewButtonColumn
    Friend WithEvents LblPon As Label
    Friend WithEvents BtnAggPon As Button
    Friend WithEvents GrdPon As DataGridView
    Friend WithEvents colPonDescr As DataGridViewTextBoxColumn
    Friend WithEvents colPonCat As DataGridViewTextBoxColumn
    Friend WithEvents colPonL As DataGridViewTextBoxColumn
    Friend WithEvents colPonPsi As DataGridViewTextBoxColumn
    Friend WithEvents colPonPerc As DataGridViewTextBoxColumn
    Friend WithEvents colPonH As DataGridViewImageColumn
    Friend WithEvents colPonMod As DataGridViewButtonColumn
    Friend WithEvents colPonElim As DataGridViewButtonColumn
End Class
