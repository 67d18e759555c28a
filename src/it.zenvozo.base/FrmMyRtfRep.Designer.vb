<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmMyRtfRep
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
        Me.rtbRep = New System.Windows.Forms.RichTextBox()
        Me.pnlComandi = New System.Windows.Forms.Panel()
        Me.lblPag = New System.Windows.Forms.Label()
        Me.txtPag = New System.Windows.Forms.TextBox()
        Me.btnSalva = New System.Windows.Forms.Button()
        Me.btnChiudi = New System.Windows.Forms.Button()
        Me.pnlComandi.SuspendLayout()
        Me.SuspendLayout()
        '
        'rtbRep
        '
        Me.rtbRep.BackColor = System.Drawing.SystemColors.Window
        Me.rtbRep.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtbRep.Location = New System.Drawing.Point(0, 0)
        Me.rtbRep.Name = "rtbRep"
        Me.rtbRep.ReadOnly = True
        Me.rtbRep.Size = New System.Drawing.Size(784, 505)
        Me.rtbRep.TabIndex = 0
        Me.rtbRep.Text = ""
        '
        'pnlComandi
        '
        Me.pnlComandi.Controls.Add(Me.lblPag)
        Me.pnlComandi.Controls.Add(Me.txtPag)
        Me.pnlComandi.Controls.Add(Me.btnSalva)
        Me.pnlComandi.Controls.Add(Me.btnChiudi)
        Me.pnlComandi.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlComandi.Location = New System.Drawing.Point(0, 505)
        Me.pnlComandi.Name = "pnlComandi"
        Me.pnlComandi.Size = New System.Drawing.Size(784, 56)
        Me.pnlComandi.TabIndex = 1
        '
        'lblPag
        '
        Me.lblPag.AutoSize = True
        Me.lblPag.Location = New System.Drawing.Point(12, 21)
        Me.lblPag.Name = "lblPag"
        Me.lblPag.Size = New System.Drawing.Size(40, 13)
        Me.lblPag.TabIndex = 0
        Me.lblPag.Text = "Pagine"
        '
        'txtPag
        '
        Me.txtPag.Location = New System.Drawing.Point(58, 18)
        Me.txtPag.Name = "txtPag"
        Me.txtPag.ReadOnly = True
        Me.txtPag.Size = New System.Drawing.Size(50, 20)
        Me.txtPag.TabIndex = 1
        Me.txtPag.TabStop = False
        Me.txtPag.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnSalva
        '
        Me.btnSalva.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSalva.Location = New System.Drawing.Point(606, 8)
        Me.btnSalva.Name = "btnSalva"
        Me.btnSalva.Size = New System.Drawing.Size(80, 40)
        Me.btnSalva.TabIndex = 2
        Me.btnSalva.Text = "Salva"
        Me.btnSalva.UseVisualStyleBackColor = True
        '
        'btnChiudi
        '
        Me.btnChiudi.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnChiudi.Location = New System.Drawing.Point(692, 8)
        Me.btnChiudi.Name = "btnChiudi"
        Me.btnChiudi.Size = New System.Drawing.Size(80, 40)
        Me.btnChiudi.TabIndex = 3
        Me.btnChiudi.Text = "Chiudi"
        Me.btnChiudi.UseVisualStyleBackColor = True
        '
        'FrmMyRtfRep
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 561)
        Me.Controls.Add(Me.rtbRep)
        Me.Controls.Add(Me.pnlComandi)
        Me.MinimizeBox = False
        Me.Name = "FrmMyRtfRep"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Relazione"
        Me.pnlComandi.ResumeLayout(False)
        Me.pnlComandi.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents rtbRep As System.Windows.Forms.RichTextBox
    Friend WithEvents pnlComandi As System.Windows.Forms.Panel
    Friend WithEvents lblPag As System.Windows.Forms.Label
    Protected WithEvents txtPag As System.Windows.Forms.TextBox
    Friend WithEvents btnSalva As System.Windows.Forms.Button
    Protected WithEvents btnChiudi As System.Windows.Forms.Button
End Class
