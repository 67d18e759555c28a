<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmClimaExt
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
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmClimaExt))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.pnlNorma = New System.Windows.Forms.Panel
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.LblZona = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.lblGG = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.lblTme = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.LblTmeR = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.lblTmeMin = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.lblTprog = New System.Windows.Forms.Label
        Me.grpClima = New System.Windows.Forms.GroupBox
        Me.RbtClimaUte = New System.Windows.Forms.RadioButton
        Me.rbtNorma94 = New System.Windows.Forms.RadioButton
        Me.rbtNorma16 = New System.Windows.Forms.RadioButton
        Me.grpGG = New System.Windows.Forms.GroupBox
        Me.rbtGGdpr = New System.Windows.Forms.RadioButton
        Me.rbtGGnorma = New System.Windows.Forms.RadioButton
        Me.TxtLongSec = New System.Windows.Forms.TextBox
        Me.TxtLatSec = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.CboFuso = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtLongPr = New System.Windows.Forms.TextBox
        Me.txtLongGr = New System.Windows.Forms.TextBox
        Me.txtLatPr = New System.Windows.Forms.TextBox
        Me.txtLatGr = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.txtAlt = New System.Windows.Forms.TextBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.pnlProv = New System.Windows.Forms.Panel
        Me.lblProv = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.cboProv2 = New System.Windows.Forms.ComboBox
        Me.cboComune = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.cboProv = New System.Windows.Forms.ComboBox
        Me.UcClima1 = New it.zenvozo.base.UcClima
        Me.PnlLoc = New System.Windows.Forms.Panel
        Me.BtnDbUte = New System.Windows.Forms.Button
        Me.BtnImporta = New System.Windows.Forms.Button
        Me.Label11 = New System.Windows.Forms.Label
        Me.cboLoc = New System.Windows.Forms.ComboBox
        Me.cmsImporta = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MeseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AnnoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Panel1.SuspendLayout()
        Me.pnlNorma.SuspendLayout()
        Me.grpClima.SuspendLayout()
        Me.grpGG.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlProv.SuspendLayout()
        Me.PnlLoc.SuspendLayout()
        Me.cmsImporta.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.pnlNorma)
        Me.Panel1.Controls.Add(Me.grpClima)
        Me.Panel1.Controls.Add(Me.grpGG)
        Me.Panel1.Controls.Add(Me.TxtLongSec)
        Me.Panel1.Controls.Add(Me.TxtLatSec)
        Me.Panel1.Controls.Add(Me.Label22)
        Me.Panel1.Controls.Add(Me.Label25)
        Me.Panel1.Controls.Add(Me.CboFuso)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.txtLongPr)
        Me.Panel1.Controls.Add(Me.txtLongGr)
        Me.Panel1.Controls.Add(Me.txtLatPr)
        Me.Panel1.Controls.Add(Me.txtLatGr)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.Label24)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.Label30)
        Me.Panel1.Controls.Add(Me.Label31)
        Me.Panel1.Controls.Add(Me.txtAlt)
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.pnlProv)
        Me.Panel1.Controls.Add(Me.UcClima1)
        Me.Panel1.Controls.Add(Me.PnlLoc)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(978, 629)
        Me.Panel1.TabIndex = 0
        '
        'pnlNorma
        '
        Me.pnlNorma.Controls.Add(Me.Label14)
        Me.pnlNorma.Controls.Add(Me.Label41)
        Me.pnlNorma.Controls.Add(Me.LblZona)
        Me.pnlNorma.Controls.Add(Me.Label39)
        Me.pnlNorma.Controls.Add(Me.lblGG)
        Me.pnlNorma.Controls.Add(Me.Label34)
        Me.pnlNorma.Controls.Add(Me.Label35)
        Me.pnlNorma.Controls.Add(Me.lblTme)
        Me.pnlNorma.Controls.Add(Me.Label3)
        Me.pnlNorma.Controls.Add(Me.LblTmeR)
        Me.pnlNorma.Controls.Add(Me.Label36)
        Me.pnlNorma.Controls.Add(Me.Label37)
        Me.pnlNorma.Controls.Add(Me.lblTmeMin)
        Me.pnlNorma.Controls.Add(Me.Label32)
        Me.pnlNorma.Controls.Add(Me.Label33)
        Me.pnlNorma.Controls.Add(Me.lblTprog)
        Me.pnlNorma.Location = New System.Drawing.Point(357, 238)
        Me.pnlNorma.Name = "pnlNorma"
        Me.pnlNorma.Size = New System.Drawing.Size(254, 281)
        Me.pnlNorma.TabIndex = 171
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(29, 94)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(91, 46)
        Me.Label14.TabIndex = 128
        Me.Label14.Text = "Temperatura media stagione di riscaldamento"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(44, 246)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(76, 13)
        Me.Label41.TabIndex = 138
        Me.Label41.Text = "Zona climatica"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblZona
        '
        Me.LblZona.BackColor = System.Drawing.SystemColors.Control
        Me.LblZona.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblZona.Location = New System.Drawing.Point(126, 242)
        Me.LblZona.Name = "LblZona"
        Me.LblZona.Size = New System.Drawing.Size(50, 20)
        Me.LblZona.TabIndex = 137
        Me.LblZona.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(56, 201)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(64, 13)
        Me.Label39.TabIndex = 136
        Me.Label39.Text = "Gradi giorno"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblGG
        '
        Me.lblGG.BackColor = System.Drawing.SystemColors.Control
        Me.lblGG.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblGG.Location = New System.Drawing.Point(126, 197)
        Me.lblGG.Name = "lblGG"
        Me.lblGG.Size = New System.Drawing.Size(50, 20)
        Me.lblGG.TabIndex = 135
        Me.lblGG.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label34
        '
        Me.Label34.Location = New System.Drawing.Point(44, 149)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(76, 26)
        Me.Label34.TabIndex = 134
        Me.Label34.Text = "Temperatura media annuale"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(182, 156)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(18, 13)
        Me.Label35.TabIndex = 133
        Me.Label35.Text = "°C"
        '
        'lblTme
        '
        Me.lblTme.BackColor = System.Drawing.SystemColors.Control
        Me.lblTme.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTme.Location = New System.Drawing.Point(126, 152)
        Me.lblTme.Name = "lblTme"
        Me.lblTme.Size = New System.Drawing.Size(50, 20)
        Me.lblTme.TabIndex = 132
        Me.lblTme.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(182, 111)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(18, 13)
        Me.Label3.TabIndex = 131
        Me.Label3.Text = "°C"
        '
        'LblTmeR
        '
        Me.LblTmeR.BackColor = System.Drawing.SystemColors.Control
        Me.LblTmeR.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblTmeR.Location = New System.Drawing.Point(126, 107)
        Me.LblTmeR.Name = "LblTmeR"
        Me.LblTmeR.Size = New System.Drawing.Size(50, 20)
        Me.LblTmeR.TabIndex = 130
        Me.LblTmeR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label36
        '
        Me.Label36.Location = New System.Drawing.Point(10, 59)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(110, 26)
        Me.Label36.TabIndex = 129
        Me.Label36.Text = "Temperatura media del mese più freddo"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(182, 66)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(18, 13)
        Me.Label37.TabIndex = 127
        Me.Label37.Text = "°C"
        '
        'lblTmeMin
        '
        Me.lblTmeMin.BackColor = System.Drawing.SystemColors.Control
        Me.lblTmeMin.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTmeMin.Location = New System.Drawing.Point(126, 62)
        Me.lblTmeMin.Name = "lblTmeMin"
        Me.lblTmeMin.Size = New System.Drawing.Size(50, 20)
        Me.lblTmeMin.TabIndex = 126
        Me.lblTmeMin.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label32
        '
        Me.Label32.Location = New System.Drawing.Point(53, 14)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(67, 26)
        Me.Label32.TabIndex = 125
        Me.Label32.Text = "Temperatura di progetto"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(182, 21)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(18, 13)
        Me.Label33.TabIndex = 124
        Me.Label33.Text = "°C"
        '
        'lblTprog
        '
        Me.lblTprog.BackColor = System.Drawing.SystemColors.Control
        Me.lblTprog.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTprog.Location = New System.Drawing.Point(126, 17)
        Me.lblTprog.Name = "lblTprog"
        Me.lblTprog.Size = New System.Drawing.Size(50, 20)
        Me.lblTprog.TabIndex = 123
        Me.lblTprog.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grpClima
        '
        Me.grpClima.Controls.Add(Me.RbtClimaUte)
        Me.grpClima.Controls.Add(Me.rbtNorma94)
        Me.grpClima.Controls.Add(Me.rbtNorma16)
        Me.grpClima.Location = New System.Drawing.Point(20, 400)
        Me.grpClima.Name = "grpClima"
        Me.grpClima.Size = New System.Drawing.Size(151, 93)
        Me.grpClima.TabIndex = 169
        Me.grpClima.TabStop = False
        Me.grpClima.Text = "Fonte dei dati climatici"
        '
        'RbtClimaUte
        '
        Me.RbtClimaUte.AutoSize = True
        Me.RbtClimaUte.Enabled = False
        Me.RbtClimaUte.Location = New System.Drawing.Point(16, 66)
        Me.RbtClimaUte.Name = "RbtClimaUte"
        Me.RbtClimaUte.Size = New System.Drawing.Size(118, 17)
        Me.RbtClimaUte.TabIndex = 78
        Me.RbtClimaUte.TabStop = True
        Me.RbtClimaUte.Tag = "-1"
        Me.RbtClimaUte.Text = "Importazione utente"
        Me.RbtClimaUte.UseVisualStyleBackColor = True
        '
        'rbtNorma94
        '
        Me.rbtNorma94.AutoSize = True
        Me.rbtNorma94.Location = New System.Drawing.Point(16, 43)
        Me.rbtNorma94.Name = "rbtNorma94"
        Me.rbtNorma94.Size = New System.Drawing.Size(104, 17)
        Me.rbtNorma94.TabIndex = 65
        Me.rbtNorma94.TabStop = True
        Me.rbtNorma94.Tag = "0"
        Me.rbtNorma94.Text = "UNI 10349:1994"
        Me.rbtNorma94.UseVisualStyleBackColor = True
        '
        'rbtNorma16
        '
        Me.rbtNorma16.AutoSize = True
        Me.rbtNorma16.Location = New System.Drawing.Point(16, 20)
        Me.rbtNorma16.Name = "rbtNorma16"
        Me.rbtNorma16.Size = New System.Drawing.Size(104, 17)
        Me.rbtNorma16.TabIndex = 64
        Me.rbtNorma16.TabStop = True
        Me.rbtNorma16.Tag = "1"
        Me.rbtNorma16.Text = "UNI 10349:2016"
        Me.rbtNorma16.UseVisualStyleBackColor = True
        '
        'grpGG
        '
        Me.grpGG.Controls.Add(Me.rbtGGdpr)
        Me.grpGG.Controls.Add(Me.rbtGGnorma)
        Me.grpGG.Location = New System.Drawing.Point(185, 412)
        Me.grpGG.Name = "grpGG"
        Me.grpGG.Size = New System.Drawing.Size(136, 70)
        Me.grpGG.TabIndex = 170
        Me.grpGG.TabStop = False
        Me.grpGG.Text = "Fonte dei gradi giorno"
        '
        'rbtGGdpr
        '
        Me.rbtGGdpr.AutoSize = True
        Me.rbtGGdpr.Location = New System.Drawing.Point(16, 20)
        Me.rbtGGdpr.Name = "rbtGGdpr"
        Me.rbtGGdpr.Size = New System.Drawing.Size(86, 17)
        Me.rbtGGdpr.TabIndex = 65
        Me.rbtGGdpr.TabStop = True
        Me.rbtGGdpr.Tag = "0"
        Me.rbtGGdpr.Text = "DPR 412/93"
        Me.rbtGGdpr.UseVisualStyleBackColor = True
        '
        'rbtGGnorma
        '
        Me.rbtGGnorma.AutoSize = True
        Me.rbtGGnorma.Location = New System.Drawing.Point(16, 43)
        Me.rbtGGnorma.Name = "rbtGGnorma"
        Me.rbtGGnorma.Size = New System.Drawing.Size(104, 17)
        Me.rbtGGnorma.TabIndex = 64
        Me.rbtGGnorma.TabStop = True
        Me.rbtGGnorma.Tag = "1"
        Me.rbtGGnorma.Text = "UNI 10349:2016"
        Me.rbtGGnorma.UseVisualStyleBackColor = True
        '
        'TxtLongSec
        '
        Me.TxtLongSec.Location = New System.Drawing.Point(580, 129)
        Me.TxtLongSec.Name = "TxtLongSec"
        Me.TxtLongSec.Size = New System.Drawing.Size(20, 20)
        Me.TxtLongSec.TabIndex = 158
        '
        'TxtLatSec
        '
        Me.TxtLatSec.Location = New System.Drawing.Point(580, 101)
        Me.TxtLatSec.Name = "TxtLatSec"
        Me.TxtLatSec.Size = New System.Drawing.Size(20, 20)
        Me.TxtLatSec.TabIndex = 155
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(601, 105)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(11, 13)
        Me.Label22.TabIndex = 167
        Me.Label22.Text = "''"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(601, 133)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(11, 13)
        Me.Label25.TabIndex = 168
        Me.Label25.Text = "''"
        '
        'CboFuso
        '
        Me.CboFuso.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboFuso.FormattingEnabled = True
        Me.CboFuso.Location = New System.Drawing.Point(483, 170)
        Me.CboFuso.Name = "CboFuso"
        Me.CboFuso.Size = New System.Drawing.Size(50, 21)
        Me.CboFuso.TabIndex = 159
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(416, 167)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(61, 26)
        Me.Label1.TabIndex = 166
        Me.Label1.Text = "Fuso orario UTC"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtLongPr
        '
        Me.txtLongPr.Location = New System.Drawing.Point(547, 129)
        Me.txtLongPr.Name = "txtLongPr"
        Me.txtLongPr.Size = New System.Drawing.Size(21, 20)
        Me.txtLongPr.TabIndex = 157
        '
        'txtLongGr
        '
        Me.txtLongGr.Location = New System.Drawing.Point(483, 129)
        Me.txtLongGr.Name = "txtLongGr"
        Me.txtLongGr.Size = New System.Drawing.Size(50, 20)
        Me.txtLongGr.TabIndex = 156
        '
        'txtLatPr
        '
        Me.txtLatPr.Location = New System.Drawing.Point(547, 101)
        Me.txtLatPr.Name = "txtLatPr"
        Me.txtLatPr.Size = New System.Drawing.Size(21, 20)
        Me.txtLatPr.TabIndex = 154
        '
        'txtLatGr
        '
        Me.txtLatGr.Location = New System.Drawing.Point(483, 101)
        Me.txtLatGr.Name = "txtLatGr"
        Me.txtLatGr.Size = New System.Drawing.Size(50, 20)
        Me.txtLatGr.TabIndex = 153
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(536, 105)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(11, 13)
        Me.Label2.TabIndex = 162
        Me.Label2.Text = "°"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(536, 133)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(11, 13)
        Me.Label6.TabIndex = 164
        Me.Label6.Text = "°"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(570, 105)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(9, 13)
        Me.Label7.TabIndex = 163
        Me.Label7.Text = "'"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(570, 133)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(9, 13)
        Me.Label9.TabIndex = 165
        Me.Label9.Text = "'"
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(422, 105)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(55, 13)
        Me.Label24.TabIndex = 161
        Me.Label24.Text = "Latitudine"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(408, 133)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(69, 13)
        Me.Label10.TabIndex = 160
        Me.Label10.Text = "Longitudine"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(400, 214)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(77, 13)
        Me.Label30.TabIndex = 122
        Me.Label30.Text = "Altitudine s.l.m."
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(539, 214)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(15, 13)
        Me.Label31.TabIndex = 121
        Me.Label31.Text = "m"
        '
        'txtAlt
        '
        Me.txtAlt.Location = New System.Drawing.Point(483, 210)
        Me.txtAlt.Name = "txtAlt"
        Me.txtAlt.Size = New System.Drawing.Size(50, 20)
        Me.txtAlt.TabIndex = 120
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImage = CType(resources.GetObject("PictureBox1.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBox1.Location = New System.Drawing.Point(20, 21)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(50, 51)
        Me.PictureBox1.TabIndex = 113
        Me.PictureBox1.TabStop = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(90, 47)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(147, 25)
        Me.Label8.TabIndex = 112
        Me.Label8.Text = "Dati climatici"
        '
        'pnlProv
        '
        Me.pnlProv.Controls.Add(Me.lblProv)
        Me.pnlProv.Controls.Add(Me.Label29)
        Me.pnlProv.Controls.Add(Me.cboProv2)
        Me.pnlProv.Controls.Add(Me.cboComune)
        Me.pnlProv.Controls.Add(Me.Label4)
        Me.pnlProv.Controls.Add(Me.cboProv)
        Me.pnlProv.Location = New System.Drawing.Point(11, 97)
        Me.pnlProv.Name = "pnlProv"
        Me.pnlProv.Size = New System.Drawing.Size(321, 218)
        Me.pnlProv.TabIndex = 173
        '
        'lblProv
        '
        Me.lblProv.AutoSize = True
        Me.lblProv.Location = New System.Drawing.Point(9, 75)
        Me.lblProv.Name = "lblProv"
        Me.lblProv.Size = New System.Drawing.Size(57, 13)
        Me.lblProv.TabIndex = 119
        Me.lblProv.Text = "Comune di"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(9, 160)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(252, 13)
        Me.Label29.TabIndex = 117
        Me.Label29.Text = "Provincia di riferimento per il calcolo dei dati climatici"
        '
        'cboProv2
        '
        Me.cboProv2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboProv2.FormattingEnabled = True
        Me.cboProv2.ItemHeight = 13
        Me.cboProv2.Location = New System.Drawing.Point(9, 176)
        Me.cboProv2.Name = "cboProv2"
        Me.cboProv2.Size = New System.Drawing.Size(301, 21)
        Me.cboProv2.TabIndex = 118
        '
        'cboComune
        '
        Me.cboComune.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboComune.FormattingEnabled = True
        Me.cboComune.ItemHeight = 13
        Me.cboComune.Location = New System.Drawing.Point(9, 91)
        Me.cboComune.Name = "cboComune"
        Me.cboComune.Size = New System.Drawing.Size(301, 21)
        Me.cboComune.TabIndex = 116
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(9, 7)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(130, 13)
        Me.Label4.TabIndex = 114
        Me.Label4.Text = "Provincia di appartenenza"
        '
        'cboProv
        '
        Me.cboProv.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboProv.FormattingEnabled = True
        Me.cboProv.ItemHeight = 13
        Me.cboProv.Location = New System.Drawing.Point(9, 23)
        Me.cboProv.Name = "cboProv"
        Me.cboProv.Size = New System.Drawing.Size(301, 21)
        Me.cboProv.TabIndex = 115
        '
        'UcClima1
        '
        Me.UcClima1.Location = New System.Drawing.Point(652, 101)
        Me.UcClima1.Name = "UcClima1"
        Me.UcClima1.Size = New System.Drawing.Size(311, 344)
        Me.UcClima1.TabIndex = 174
        '
        'PnlLoc
        '
        Me.PnlLoc.Controls.Add(Me.BtnDbUte)
        Me.PnlLoc.Controls.Add(Me.BtnImporta)
        Me.PnlLoc.Controls.Add(Me.Label11)
        Me.PnlLoc.Controls.Add(Me.cboLoc)
        Me.PnlLoc.Location = New System.Drawing.Point(11, 97)
        Me.PnlLoc.Name = "PnlLoc"
        Me.PnlLoc.Size = New System.Drawing.Size(321, 218)
        Me.PnlLoc.TabIndex = 172
        '
        'BtnDbUte
        '
        Me.BtnDbUte.Location = New System.Drawing.Point(230, 51)
        Me.BtnDbUte.Name = "BtnDbUte"
        Me.BtnDbUte.Size = New System.Drawing.Size(80, 40)
        Me.BtnDbUte.TabIndex = 64
        Me.BtnDbUte.Text = "Archivio"
        Me.BtnDbUte.UseVisualStyleBackColor = True
        '
        'BtnImporta
        '
        Me.BtnImporta.Location = New System.Drawing.Point(9, 51)
        Me.BtnImporta.Name = "BtnImporta"
        Me.BtnImporta.Size = New System.Drawing.Size(80, 40)
        Me.BtnImporta.TabIndex = 74
        Me.BtnImporta.Text = "Importa"
        Me.BtnImporta.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(6, 8)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(44, 13)
        Me.Label11.TabIndex = 63
        Me.Label11.Text = "Località"
        '
        'cboLoc
        '
        Me.cboLoc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLoc.FormattingEnabled = True
        Me.cboLoc.Location = New System.Drawing.Point(9, 24)
        Me.cboLoc.Name = "cboLoc"
        Me.cboLoc.Size = New System.Drawing.Size(301, 21)
        Me.cboLoc.TabIndex = 62
        '
        'cmsImporta
        '
        Me.cmsImporta.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.cmsImporta.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MeseToolStripMenuItem, Me.AnnoToolStripMenuItem})
        Me.cmsImporta.Name = "cmsImporta"
        Me.cmsImporta.Size = New System.Drawing.Size(186, 48)
        '
        'MeseToolStripMenuItem
        '
        Me.MeseToolStripMenuItem.Name = "MeseToolStripMenuItem"
        Me.MeseToolStripMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.MeseToolStripMenuItem.Text = "Dati climatici mensili"
        '
        'AnnoToolStripMenuItem
        '
        Me.AnnoToolStripMenuItem.Name = "AnnoToolStripMenuItem"
        Me.AnnoToolStripMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.AnnoToolStripMenuItem.Text = "Dati climatici annuali"
        '
        'FrmClimaExt
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(978, 629)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel1)
        Me.Name = "FrmClimaExt"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Dati climatici"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.pnlNorma.ResumeLayout(False)
        Me.pnlNorma.PerformLayout()
        Me.grpClima.ResumeLayout(False)
        Me.grpClima.PerformLayout()
        Me.grpGG.ResumeLayout(False)
        Me.grpGG.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlProv.ResumeLayout(False)
        Me.pnlProv.PerformLayout()
        Me.PnlLoc.ResumeLayout(False)
        Me.PnlLoc.PerformLayout()
        Me.cmsImporta.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents LblZona As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents lblGG As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents lblTme As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents LblTmeR As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents lblTmeMin As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents lblTprog As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents txtAlt As System.Windows.Forms.TextBox
    Friend WithEvents lblProv As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents cboProv2 As System.Windows.Forms.ComboBox
    Friend WithEvents cboComune As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cboProv As System.Windows.Forms.ComboBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents pnlNorma As System.Windows.Forms.Panel
    Friend WithEvents grpClima As System.Windows.Forms.GroupBox
    Friend WithEvents RbtClimaUte As System.Windows.Forms.RadioButton
    Friend WithEvents rbtNorma94 As System.Windows.Forms.RadioButton
    Friend WithEvents rbtNorma16 As System.Windows.Forms.RadioButton
    Friend WithEvents grpGG As System.Windows.Forms.GroupBox
    Friend WithEvents rbtGGdpr As System.Windows.Forms.RadioButton
    Friend WithEvents rbtGGnorma As System.Windows.Forms.RadioButton
    Friend WithEvents TxtLongSec As System.Windows.Forms.TextBox
    Friend WithEvents TxtLatSec As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents CboFuso As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtLongPr As System.Windows.Forms.TextBox
    Friend WithEvents txtLongGr As System.Windows.Forms.TextBox
    Friend WithEvents txtLatPr As System.Windows.Forms.TextBox
    Friend WithEvents txtLatGr As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents pnlProv As System.Windows.Forms.Panel
    Friend WithEvents PnlLoc As System.Windows.Forms.Panel
    Friend WithEvents BtnDbUte As System.Windows.Forms.Button
    Friend WithEvents BtnImporta As System.Windows.Forms.Button
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents cboLoc As System.Windows.Forms.ComboBox
    Friend WithEvents cmsImporta As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents MeseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AnnoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UcClima1 As it.zenvozo.base.UcClima
End Class
