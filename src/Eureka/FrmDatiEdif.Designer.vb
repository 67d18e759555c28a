<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmDatiEdif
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmDatiEdif))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.GrpUlim = New System.Windows.Forms.GroupBox()
        Me.pnlH1T = New System.Windows.Forms.Panel()
        Me.txtHTmax = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.GrdUlim = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.GrpTipoProg = New System.Windows.Forms.GroupBox()
        Me.RbtTipoProg2 = New System.Windows.Forms.RadioButton()
        Me.RbtTipoProg4 = New System.Windows.Forms.RadioButton()
        Me.ChkDetr = New System.Windows.Forms.CheckBox()
        Me.RbtTipoProg5 = New System.Windows.Forms.RadioButton()
        Me.RbtTipoProg3 = New System.Windows.Forms.RadioButton()
        Me.RbtTipoProg1 = New System.Windows.Forms.RadioButton()
        Me.RbtTipoProg0 = New System.Windows.Forms.RadioButton()
        Me.cboPeriodo = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.lblZona = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.GrpDestUso = New System.Windows.Forms.GroupBox()
        Me.RbtDestPubb = New System.Windows.Forms.RadioButton()
        Me.RbtDestPriv = New System.Windows.Forms.RadioButton()
        Me.GrpRapportoSV = New System.Windows.Forms.GroupBox()
        Me.TxtSV = New System.Windows.Forms.TextBox()
        Me.TxtS = New System.Windows.Forms.TextBox()
        Me.TxtV = New System.Windows.Forms.TextBox()
        Me.LblMM = New System.Windows.Forms.Label()
        Me.LblM3 = New System.Windows.Forms.Label()
        Me.LblS = New System.Windows.Forms.Label()
        Me.LblM2 = New System.Windows.Forms.Label()
        Me.LblV = New System.Windows.Forms.Label()
        Me.LblSV = New System.Windows.Forms.Label()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrpUlim.SuspendLayout()
        Me.pnlH1T.SuspendLayout()
        CType(Me.GrdUlim, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.GrpTipoProg.SuspendLayout()
        Me.GrpDestUso.SuspendLayout()
        Me.GrpRapportoSV.SuspendLayout()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImage = CType(resources.GetObject("PictureBox1.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBox1.Location = New System.Drawing.Point(20, 21)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(50, 51)
        Me.PictureBox1.TabIndex = 63
        Me.PictureBox1.TabStop = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(90, 47)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(180, 25)
        Me.Label8.TabIndex = 62
        Me.Label8.Text = "Dati dell'edificio"
        '
        'GrpUlim
        '
        Me.GrpUlim.Controls.Add(Me.pnlH1T)
        Me.GrpUlim.Controls.Add(Me.GrdUlim)
        Me.GrpUlim.Location = New System.Drawing.Point(20, 454)
        Me.GrpUlim.Name = "GrpUlim"
        Me.GrpUlim.Size = New System.Drawing.Size(1050, 161)
        Me.GrpUlim.TabIndex = 79
        Me.GrpUlim.TabStop = False
        Me.GrpUlim.Text = "Limiti"
        '
        'pnlH1T
        '
        Me.pnlH1T.Controls.Add(Me.txtHTmax)
        Me.pnlH1T.Controls.Add(Me.Label11)
        Me.pnlH1T.Controls.Add(Me.Label7)
        Me.pnlH1T.Controls.Add(Me.Label9)
        Me.pnlH1T.Location = New System.Drawing.Point(78, 19)
        Me.pnlH1T.Name = "pnlH1T"
        Me.pnlH1T.Size = New System.Drawing.Size(213, 39)
        Me.pnlH1T.TabIndex = 0
        Me.pnlH1T.Tag = "H1T"
        Me.pnlH1T.Visible = False
        '
        'txtHTmax
        '
        Me.txtHTmax.BackColor = System.Drawing.SystemColors.Control
        Me.txtHTmax.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtHTmax.Location = New System.Drawing.Point(94, 10)
        Me.txtHTmax.Name = "txtHTmax"
        Me.txtHTmax.Size = New System.Drawing.Size(50, 20)
        Me.txtHTmax.TabIndex = 124
        Me.txtHTmax.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(78, 21)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(10, 9)
        Me.Label11.TabIndex = 81
        Me.Label11.Text = "T"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(150, 14)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(41, 13)
        Me.Label7.TabIndex = 79
        Me.Label7.Text = "W/m²K"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(68, 14)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(17, 13)
        Me.Label9.TabIndex = 78
        Me.Label9.Text = "H'"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GrdUlim
        '
        Me.GrdUlim.AllowUserToAddRows = False
        Me.GrdUlim.AllowUserToDeleteRows = False
        Me.GrdUlim.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.GrdUlim.ColumnHeadersHeight = 25
        Me.GrdUlim.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.GrdUlim.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3, Me.Column4})
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GrdUlim.DefaultCellStyle = DataGridViewCellStyle1
        Me.GrdUlim.Location = New System.Drawing.Point(25, 73)
        Me.GrdUlim.Name = "GrdUlim"
        Me.GrdUlim.ReadOnly = True
        Me.GrdUlim.RowHeadersWidth = 350
        Me.GrdUlim.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.GrdUlim.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.GrdUlim.Size = New System.Drawing.Size(852, 73)
        Me.GrdUlim.TabIndex = 80
        Me.GrdUlim.TabStop = False
        Me.GrdUlim.Tag = "Um"
        '
        'Column1
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.Format = "F2"
        Me.Column1.DefaultCellStyle = DataGridViewCellStyle3
        Me.Column1.HeaderText = "Coperture"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Column2
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle4.Format = "F2"
        Me.Column2.DefaultCellStyle = DataGridViewCellStyle4
        Me.Column2.HeaderText = "Pareti"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Column3
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.Format = "F2"
        Me.Column3.DefaultCellStyle = DataGridViewCellStyle5
        Me.Column3.HeaderText = "Pavimenti"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        Me.Column3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Column4
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.Format = "F2"
        Me.Column4.DefaultCellStyle = DataGridViewCellStyle6
        Me.Column4.HeaderText = "Serramenti"
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        Me.Column4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.Controls.Add(Me.GrpTipoProg)
        Me.Panel1.Controls.Add(Me.cboPeriodo)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.lblZona)
        Me.Panel1.Controls.Add(Me.Label17)
        Me.Panel1.Controls.Add(Me.GrpDestUso)
        Me.Panel1.Controls.Add(Me.GrpUlim)
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.GrpRapportoSV)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1157, 624)
        Me.Panel1.TabIndex = 84
        '
        'GrpTipoProg
        '
        Me.GrpTipoProg.Controls.Add(Me.RbtTipoProg2)
        Me.GrpTipoProg.Controls.Add(Me.RbtTipoProg4)
        Me.GrpTipoProg.Controls.Add(Me.ChkDetr)
        Me.GrpTipoProg.Controls.Add(Me.RbtTipoProg5)
        Me.GrpTipoProg.Controls.Add(Me.RbtTipoProg3)
        Me.GrpTipoProg.Controls.Add(Me.RbtTipoProg1)
        Me.GrpTipoProg.Controls.Add(Me.RbtTipoProg0)
        Me.GrpTipoProg.Location = New System.Drawing.Point(20, 104)
        Me.GrpTipoProg.Name = "GrpTipoProg"
        Me.GrpTipoProg.Size = New System.Drawing.Size(1050, 156)
        Me.GrpTipoProg.TabIndex = 99
        Me.GrpTipoProg.TabStop = False
        Me.GrpTipoProg.Text = "Ambito di applicazione secondo i Requisiti minimi"
        '
        'RbtTipoProg2
        '
        Me.RbtTipoProg2.Location = New System.Drawing.Point(399, 23)
        Me.RbtTipoProg2.Name = "RbtTipoProg2"
        Me.RbtTipoProg2.Size = New System.Drawing.Size(150, 66)
        Me.RbtTipoProg2.TabIndex = 2
        Me.RbtTipoProg2.TabStop = True
        Me.RbtTipoProg2.Tag = "H1T,Urif"
        Me.RbtTipoProg2.Text = "Ristrutturazione importante" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "di 1° livello"
        Me.RbtTipoProg2.UseVisualStyleBackColor = True
        '
        'RbtTipoProg4
        '
        Me.RbtTipoProg4.Location = New System.Drawing.Point(763, 23)
        Me.RbtTipoProg4.Name = "RbtTipoProg4"
        Me.RbtTipoProg4.Size = New System.Drawing.Size(104, 66)
        Me.RbtTipoProg4.TabIndex = 4
        Me.RbtTipoProg4.TabStop = True
        Me.RbtTipoProg4.Tag = "Ulim"
        Me.RbtTipoProg4.Text = "Riqualificazione energetica"
        Me.RbtTipoProg4.UseVisualStyleBackColor = True
        '
        'ChkDetr
        '
        Me.ChkDetr.AutoSize = True
        Me.ChkDetr.Location = New System.Drawing.Point(25, 111)
        Me.ChkDetr.Name = "ChkDetr"
        Me.ChkDetr.Size = New System.Drawing.Size(102, 17)
        Me.ChkDetr.TabIndex = 5
        Me.ChkDetr.Text = "Detrazioni fiscali"
        Me.ChkDetr.UseVisualStyleBackColor = True
        '
        'RbtTipoProg5
        '
        Me.RbtTipoProg5.Location = New System.Drawing.Point(894, 23)
        Me.RbtTipoProg5.Name = "RbtTipoProg5"
        Me.RbtTipoProg5.Size = New System.Drawing.Size(118, 66)
        Me.RbtTipoProg5.TabIndex = 5
        Me.RbtTipoProg5.TabStop = True
        Me.RbtTipoProg5.Tag = ""
        Me.RbtTipoProg5.Text = "Edificio esistente senza necessità di confronto con i limiti"
        Me.RbtTipoProg5.UseVisualStyleBackColor = True
        '
        'RbtTipoProg3
        '
        Me.RbtTipoProg3.Location = New System.Drawing.Point(581, 23)
        Me.RbtTipoProg3.Name = "RbtTipoProg3"
        Me.RbtTipoProg3.Size = New System.Drawing.Size(150, 66)
        Me.RbtTipoProg3.TabIndex = 3
        Me.RbtTipoProg3.TabStop = True
        Me.RbtTipoProg3.Tag = "H1T,Ulim"
        Me.RbtTipoProg3.Text = "Ristrutturazione importante" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "di 2° livello"
        Me.RbtTipoProg3.UseVisualStyleBackColor = True
        '
        'RbtTipoProg1
        '
        Me.RbtTipoProg1.Location = New System.Drawing.Point(238, 23)
        Me.RbtTipoProg1.Name = "RbtTipoProg1"
        Me.RbtTipoProg1.Size = New System.Drawing.Size(150, 66)
        Me.RbtTipoProg1.TabIndex = 1
        Me.RbtTipoProg1.TabStop = True
        Me.RbtTipoProg1.Tag = "H1T,Urif"
        Me.RbtTipoProg1.Text = "Ampliamento con estensione di impianto"
        Me.RbtTipoProg1.UseVisualStyleBackColor = True
        '
        'RbtTipoProg0
        '
        Me.RbtTipoProg0.Location = New System.Drawing.Point(25, 23)
        Me.RbtTipoProg0.Name = "RbtTipoProg0"
        Me.RbtTipoProg0.Size = New System.Drawing.Size(181, 66)
        Me.RbtTipoProg0.TabIndex = 0
        Me.RbtTipoProg0.TabStop = True
        Me.RbtTipoProg0.Tag = "H1T,Urif"
        Me.RbtTipoProg0.Text = "Nuova costruzione" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Demolizione e ricostruzion" &
    "e" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ampliamento con nuovo impianto" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.RbtTipoProg0.UseVisualStyleBackColor = True
        '
        'cboPeriodo
        '
        Me.cboPeriodo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPeriodo.FormattingEnabled = True
        Me.cboPeriodo.Location = New System.Drawing.Point(192, 360)
        Me.cboPeriodo.Name = "cboPeriodo"
        Me.cboPeriodo.Size = New System.Drawing.Size(233, 21)
        Me.cboPeriodo.TabIndex = 0
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(31, 363)
        Me.Label12.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(155, 13)
        Me.Label12.TabIndex = 4
        Me.Label12.Text = "Data di richiesta titolo abilitativo"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblZona
        '
        Me.lblZona.BackColor = System.Drawing.SystemColors.Control
        Me.lblZona.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblZona.Location = New System.Drawing.Point(192, 407)
        Me.lblZona.Name = "lblZona"
        Me.lblZona.Size = New System.Drawing.Size(50, 20)
        Me.lblZona.TabIndex = 2
        Me.lblZona.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(108, 411)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(78, 13)
        Me.Label17.TabIndex = 98
        Me.Label17.Text = "Zona climatica"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GrpDestUso
        '
        Me.GrpDestUso.Controls.Add(Me.RbtDestPubb)
        Me.GrpDestUso.Controls.Add(Me.RbtDestPriv)
        Me.GrpDestUso.Location = New System.Drawing.Point(20, 274)
        Me.GrpDestUso.Margin = New System.Windows.Forms.Padding(2)
        Me.GrpDestUso.Name = "GrpDestUso"
        Me.GrpDestUso.Padding = New System.Windows.Forms.Padding(2)
        Me.GrpDestUso.Size = New System.Drawing.Size(405, 67)
        Me.GrpDestUso.TabIndex = 95
        Me.GrpDestUso.TabStop = False
        Me.GrpDestUso.Text = "Destinazione d'uso"
        '
        'RbtDestPubb
        '
        Me.RbtDestPubb.AutoSize = True
        Me.RbtDestPubb.Location = New System.Drawing.Point(238, 25)
        Me.RbtDestPubb.Name = "RbtDestPubb"
        Me.RbtDestPubb.Size = New System.Drawing.Size(66, 17)
        Me.RbtDestPubb.TabIndex = 1
        Me.RbtDestPubb.Tag = "0"
        Me.RbtDestPubb.Text = "Pubblico"
        Me.RbtDestPubb.UseVisualStyleBackColor = True
        '
        'RbtDestPriv
        '
        Me.RbtDestPriv.AutoSize = True
        Me.RbtDestPriv.Location = New System.Drawing.Point(25, 25)
        Me.RbtDestPriv.Name = "RbtDestPriv"
        Me.RbtDestPriv.Size = New System.Drawing.Size(58, 17)
        Me.RbtDestPriv.TabIndex = 0
        Me.RbtDestPriv.Tag = "1"
        Me.RbtDestPriv.Text = "Privato"
        Me.RbtDestPriv.UseVisualStyleBackColor = True
        '
        'GrpRapportoSV
        '
        Me.GrpRapportoSV.Controls.Add(Me.TxtSV)
        Me.GrpRapportoSV.Controls.Add(Me.TxtS)
        Me.GrpRapportoSV.Controls.Add(Me.TxtV)
        Me.GrpRapportoSV.Controls.Add(Me.LblMM)
        Me.GrpRapportoSV.Controls.Add(Me.LblM3)
        Me.GrpRapportoSV.Controls.Add(Me.LblS)
        Me.GrpRapportoSV.Controls.Add(Me.LblM2)
        Me.GrpRapportoSV.Controls.Add(Me.LblV)
        Me.GrpRapportoSV.Controls.Add(Me.LblSV)
        Me.GrpRapportoSV.Location = New System.Drawing.Point(677, 274)
        Me.GrpRapportoSV.Name = "GrpRapportoSV"
        Me.GrpRapportoSV.Size = New System.Drawing.Size(393, 107)
        Me.GrpRapportoSV.TabIndex = 78
        Me.GrpRapportoSV.TabStop = False
        Me.GrpRapportoSV.Tag = "H1T"
        Me.GrpRapportoSV.Text = "Rapporto di forma S/V"
        Me.GrpRapportoSV.Visible = False
        '
        'TxtSV
        '
        Me.TxtSV.Location = New System.Drawing.Point(273, 46)
        Me.TxtSV.Name = "TxtSV"
        Me.TxtSV.Size = New System.Drawing.Size(56, 20)
        Me.TxtSV.TabIndex = 77
        '
        'TxtS
        '
        Me.TxtS.Location = New System.Drawing.Point(81, 30)
        Me.TxtS.Name = "TxtS"
        Me.TxtS.Size = New System.Drawing.Size(56, 20)
        Me.TxtS.TabIndex = 0
        '
        'TxtV
        '
        Me.TxtV.Location = New System.Drawing.Point(81, 66)
        Me.TxtV.Name = "TxtV"
        Me.TxtV.Size = New System.Drawing.Size(56, 20)
        Me.TxtV.TabIndex = 1
        '
        'LblMM
        '
        Me.LblMM.AutoSize = True
        Me.LblMM.Location = New System.Drawing.Point(335, 50)
        Me.LblMM.Name = "LblMM"
        Me.LblMM.Size = New System.Drawing.Size(34, 13)
        Me.LblMM.TabIndex = 76
        Me.LblMM.Text = "m²/m³"
        Me.LblMM.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblM3
        '
        Me.LblM3.AutoSize = True
        Me.LblM3.Location = New System.Drawing.Point(143, 70)
        Me.LblM3.Name = "LblM3"
        Me.LblM3.Size = New System.Drawing.Size(18, 13)
        Me.LblM3.TabIndex = 75
        Me.LblM3.Text = "m³"
        Me.LblM3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblS
        '
        Me.LblS.Location = New System.Drawing.Point(15, 25)
        Me.LblS.Name = "LblS"
        Me.LblS.Size = New System.Drawing.Size(60, 30)
        Me.LblS.TabIndex = 71
        Me.LblS.Text = "S"
        Me.LblS.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblM2
        '
        Me.LblM2.AutoSize = True
        Me.LblM2.Location = New System.Drawing.Point(143, 34)
        Me.LblM2.Name = "LblM2"
        Me.LblM2.Size = New System.Drawing.Size(18, 13)
        Me.LblM2.TabIndex = 74
        Me.LblM2.Text = "m²"
        Me.LblM2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblV
        '
        Me.LblV.Location = New System.Drawing.Point(15, 61)
        Me.LblV.Name = "LblV"
        Me.LblV.Size = New System.Drawing.Size(60, 30)
        Me.LblV.TabIndex = 72
        Me.LblV.Text = "V"
        Me.LblV.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblSV
        '
        Me.LblSV.Location = New System.Drawing.Point(178, 41)
        Me.LblSV.Name = "LblSV"
        Me.LblSV.Size = New System.Drawing.Size(89, 30)
        Me.LblSV.TabIndex = 73
        Me.LblSV.Text = "S/V"
        Me.LblSV.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'FrmDatiEdif
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1157, 624)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel1)
        Me.Name = "FrmDatiEdif"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Dati dell'edificio"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrpUlim.ResumeLayout(False)
        Me.pnlH1T.ResumeLayout(False)
        Me.pnlH1T.PerformLayout()
        CType(Me.GrdUlim, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GrpTipoProg.ResumeLayout(False)
        Me.GrpTipoProg.PerformLayout()
        Me.GrpDestUso.ResumeLayout(False)
        Me.GrpDestUso.PerformLayout()
        Me.GrpRapportoSV.ResumeLayout(False)
        Me.GrpRapportoSV.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents GrpUlim As System.Windows.Forms.GroupBox
    Friend WithEvents GrdUlim As System.Windows.Forms.DataGridView
    Friend WithEvents Label7 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents txtHTmax As Label
    Friend WithEvents cboPeriodo As ComboBox
    Friend WithEvents Label12 As Label
    Friend WithEvents lblZona As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents GrpDestUso As GroupBox
    Friend WithEvents RbtDestPubb As RadioButton
    Friend WithEvents RbtDestPriv As RadioButton
    Friend WithEvents pnlH1T As Panel
    Friend WithEvents GrpTipoProg As GroupBox
    Friend WithEvents RbtTipoProg2 As RadioButton
    Friend WithEvents RbtTipoProg4 As RadioButton
    Friend WithEvents ChkDetr As CheckBox
    Friend WithEvents RbtTipoProg5 As RadioButton
    Friend WithEvents RbtTipoProg3 As RadioButton
    Friend WithEvents RbtTipoProg1 As RadioButton
    Friend WithEvents RbtTipoProg0 As RadioButton
    Friend WithEvents Column1 As DataGridViewTextBoxColumn
    Friend WithEvents Column2 As DataGridViewTextBoxColumn
    Friend WithEvents Column3 As DataGridViewTextBoxColumn
    Friend WithEvents Column4 As DataGridViewTextBoxColumn
    Friend WithEvents GrpRapportoSV As GroupBox
    Friend WithEvents TxtSV As TextBox
    Friend WithEvents TxtS As TextBox
    Friend WithEvents TxtV As TextBox
    Friend WithEvents LblMM As Label
    Friend WithEvents LblM3 As Label
    Friend WithEvents LblS As Label
    Friend WithEvents LblM2 As Label
    Friend WithEvents LblV As Label
    Friend WithEvents LblSV As Label
End Class
