<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmModElemFin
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmModElemFin))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnAnnulla = New System.Windows.Forms.Button()
        Me.BtnOK = New System.Windows.Forms.Button()
        Me.GrpElem = New System.Windows.Forms.GroupBox()
        Me.BtnInfo = New System.Windows.Forms.Button()
        Me.TxtDescr = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PnlOpa = New System.Windows.Forms.Panel()
        Me.PnlTrasp = New System.Windows.Forms.Panel()
        Me.TxtNr = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TxtArea = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxtU = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GrdElem = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.Panel1.SuspendLayout()
        Me.GrpElem.SuspendLayout()
        Me.PnlOpa.SuspendLayout()
        Me.PnlTrasp.SuspendLayout()
        CType(Me.GrdElem, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnAnnulla)
        Me.Panel1.Controls.Add(Me.BtnOK)
        Me.Panel1.Controls.Add(Me.GrpElem)
        Me.Panel1.Controls.Add(Me.GrdElem)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(822, 508)
        Me.Panel1.TabIndex = 4
        '
        'btnAnnulla
        '
        Me.btnAnnulla.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAnnulla.Location = New System.Drawing.Point(730, 24)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(80, 40)
        Me.btnAnnulla.TabIndex = 7
        Me.btnAnnulla.Text = "Annulla"
        Me.btnAnnulla.UseVisualStyleBackColor = True
        '
        'BtnOK
        '
        Me.BtnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnOK.Location = New System.Drawing.Point(644, 24)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.Size = New System.Drawing.Size(80, 40)
        Me.BtnOK.TabIndex = 6
        Me.BtnOK.Text = "OK"
        Me.BtnOK.UseVisualStyleBackColor = True
        '
        'GrpElem
        '
        Me.GrpElem.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GrpElem.Controls.Add(Me.BtnInfo)
        Me.GrpElem.Controls.Add(Me.TxtDescr)
        Me.GrpElem.Controls.Add(Me.Label1)
        Me.GrpElem.Controls.Add(Me.PnlOpa)
        Me.GrpElem.Location = New System.Drawing.Point(25, 281)
        Me.GrpElem.Name = "GrpElem"
        Me.GrpElem.Size = New System.Drawing.Size(552, 204)
        Me.GrpElem.TabIndex = 5
        Me.GrpElem.TabStop = False
        Me.GrpElem.Text = "Elemento"
        '
        'BtnInfo
        '
        Me.BtnInfo.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.BtnInfo.BackColor = System.Drawing.Color.White
        Me.BtnInfo.FlatAppearance.BorderSize = 0
        Me.BtnInfo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnInfo.Image = CType(resources.GetObject("BtnInfo.Image"), System.Drawing.Image)
        Me.BtnInfo.Location = New System.Drawing.Point(354, 71)
        Me.BtnInfo.Name = "BtnInfo"
        Me.BtnInfo.Size = New System.Drawing.Size(32, 32)
        Me.BtnInfo.TabIndex = 85
        Me.BtnInfo.UseVisualStyleBackColor = False
        '
        'TxtDescr
        '
        Me.TxtDescr.Location = New System.Drawing.Point(19, 36)
        Me.TxtDescr.Name = "TxtDescr"
        Me.TxtDescr.Size = New System.Drawing.Size(447, 20)
        Me.TxtDescr.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(19, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(62, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Descrizione"
        '
        'PnlOpa
        '
        Me.PnlOpa.Controls.Add(Me.PnlTrasp)
        Me.PnlOpa.Controls.Add(Me.Label4)
        Me.PnlOpa.Controls.Add(Me.TxtArea)
        Me.PnlOpa.Controls.Add(Me.Label5)
        Me.PnlOpa.Controls.Add(Me.Label3)
        Me.PnlOpa.Controls.Add(Me.TxtU)
        Me.PnlOpa.Controls.Add(Me.Label2)
        Me.PnlOpa.Location = New System.Drawing.Point(107, 60)
        Me.PnlOpa.Name = "PnlOpa"
        Me.PnlOpa.Size = New System.Drawing.Size(231, 140)
        Me.PnlOpa.TabIndex = 3
        '
        'PnlTrasp
        '
        Me.PnlTrasp.Controls.Add(Me.TxtNr)
        Me.PnlTrasp.Controls.Add(Me.Label7)
        Me.PnlTrasp.Location = New System.Drawing.Point(8, 82)
        Me.PnlTrasp.Name = "PnlTrasp"
        Me.PnlTrasp.Size = New System.Drawing.Size(208, 57)
        Me.PnlTrasp.TabIndex = 8
        '
        'TxtNr
        '
        Me.TxtNr.Location = New System.Drawing.Point(83, 17)
        Me.TxtNr.Name = "TxtNr"
        Me.TxtNr.Size = New System.Drawing.Size(50, 20)
        Me.TxtNr.TabIndex = 7
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(22, 14)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(55, 26)
        Me.Label7.TabIndex = 5
        Me.Label7.Text = "Numero" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "serramenti"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(147, 60)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(18, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "m²"
        '
        'TxtArea
        '
        Me.TxtArea.Location = New System.Drawing.Point(91, 56)
        Me.TxtArea.Name = "TxtArea"
        Me.TxtArea.Size = New System.Drawing.Size(50, 20)
        Me.TxtArea.TabIndex = 6
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(56, 60)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(29, 13)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "Area"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(147, 21)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(41, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "W/m²K"
        '
        'TxtU
        '
        Me.TxtU.Location = New System.Drawing.Point(91, 17)
        Me.TxtU.Name = "TxtU"
        Me.TxtU.Size = New System.Drawing.Size(50, 20)
        Me.TxtU.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(18, 21)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(67, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Trasmittanza"
        '
        'GrdElem
        '
        Me.GrdElem.AllowUserToAddRows = False
        Me.GrdElem.AllowUserToDeleteRows = False
        Me.GrdElem.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GrdElem.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.GrdElem.ColumnHeadersHeight = 35
        Me.GrdElem.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.GrdElem.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3})
        Me.GrdElem.EnableHeadersVisualStyles = False
        Me.GrdElem.Location = New System.Drawing.Point(25, 24)
        Me.GrdElem.Name = "GrdElem"
        Me.GrdElem.ReadOnly = True
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GrdElem.RowHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.GrdElem.RowHeadersWidth = 50
        Me.GrdElem.Size = New System.Drawing.Size(552, 235)
        Me.GrdElem.TabIndex = 4
        '
        'Column1
        '
        Me.Column1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Column1.HeaderText = "Descrizione"
        Me.Column1.MinimumWidth = 125
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        '
        'Column2
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.Format = "F3"
        Me.Column2.DefaultCellStyle = DataGridViewCellStyle2
        Me.Column2.HeaderText = "Uw" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "[W/m²K]"
        Me.Column2.MinimumWidth = 8
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.ToolTipText = "Trasmittanza"
        Me.Column2.Width = 80
        '
        'Column3
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.NullValue = "Seleziona"
        Me.Column3.DefaultCellStyle = DataGridViewCellStyle3
        Me.Column3.HeaderText = ""
        Me.Column3.MinimumWidth = 8
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        Me.Column3.Width = 80
        '
        'FrmModElemFin
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(822, 508)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel1)
        Me.Icon = My.Resources.Resources.eureka
        Me.Name = "FrmModElemFin"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Elemento trasparente"
        Me.Panel1.ResumeLayout(False)
        Me.GrpElem.ResumeLayout(False)
        Me.GrpElem.PerformLayout()
        Me.PnlOpa.ResumeLayout(False)
        Me.PnlOpa.PerformLayout()
        Me.PnlTrasp.ResumeLayout(False)
        Me.PnlTrasp.PerformLayout()
        CType(Me.GrdElem, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel1 As Panel
    Friend WithEvents BtnOK As Button
    Friend WithEvents GrpElem As GroupBox
    Friend WithEvents BtnInfo As Button
    Friend WithEvents TxtDescr As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents PnlOpa As Panel
    Friend WithEvents PnlTrasp As Panel
    Friend WithEvents TxtNr As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents TxtArea As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents TxtU As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents GrdElem As DataGridView
    Friend WithEvents Column1 As DataGridViewTextBoxColumn
    Friend WithEvents Column2 As DataGridViewTextBoxColumn
    Friend WithEvents Column3 As DataGridViewButtonColumn
    Friend WithEvents btnAnnulla As Button
End Class
