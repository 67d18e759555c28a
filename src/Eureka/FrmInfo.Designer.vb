<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmInfo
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
        Me.BtnOK = New System.Windows.Forms.Button()
        Me.RtxtDatiEdif = New System.Windows.Forms.RichTextBox()
        Me.RtxtPT = New System.Windows.Forms.RichTextBox()
        Me.RtxtStrutt = New System.Windows.Forms.RichTextBox()
        Me.RtxtStruttOpa = New System.Windows.Forms.RichTextBox()
        Me.RtxtGruppi = New System.Windows.Forms.RichTextBox()
        Me.RtxtStruttTrasp = New System.Windows.Forms.RichTextBox()
        Me.RtxtStruttPon = New System.Windows.Forms.RichTextBox()
        Me.RtxtStruttPonSerr = New System.Windows.Forms.RichTextBox()
        Me.RtxtStruttUm = New System.Windows.Forms.RichTextBox()
        Me.SuspendLayout()
        '
        'BtnOK
        '
        Me.BtnOK.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.BtnOK.BackColor = System.Drawing.Color.White
        Me.BtnOK.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnOK.Location = New System.Drawing.Point(506, 252)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.Size = New System.Drawing.Size(75, 23)
        Me.BtnOK.TabIndex = 11
        Me.BtnOK.Text = "OK"
        Me.BtnOK.UseVisualStyleBackColor = False
        '
        'RtxtDatiEdif
        '
        Me.RtxtDatiEdif.Location = New System.Drawing.Point(10, 12)
        Me.RtxtDatiEdif.Name = "RtxtDatiEdif"
        Me.RtxtDatiEdif.ReadOnly = True
        Me.RtxtDatiEdif.Size = New System.Drawing.Size(571, 143)
        Me.RtxtDatiEdif.TabIndex = 15
        Me.RtxtDatiEdif.Tag = "1"
        Me.RtxtDatiEdif.Text = ""
        Me.RtxtDatiEdif.Visible = False
        '
        'RtxtPT
        '
        Me.RtxtPT.Location = New System.Drawing.Point(10, 12)
        Me.RtxtPT.Name = "RtxtPT"
        Me.RtxtPT.ReadOnly = True
        Me.RtxtPT.Size = New System.Drawing.Size(571, 143)
        Me.RtxtPT.TabIndex = 16
        Me.RtxtPT.Tag = "2"
        Me.RtxtPT.Text = ""
        Me.RtxtPT.Visible = False
        '
        'RtxtStrutt
        '
        Me.RtxtStrutt.Location = New System.Drawing.Point(10, 12)
        Me.RtxtStrutt.Name = "RtxtStrutt"
        Me.RtxtStrutt.ReadOnly = True
        Me.RtxtStrutt.Size = New System.Drawing.Size(571, 143)
        Me.RtxtStrutt.TabIndex = 17
        Me.RtxtStrutt.Tag = "3"
        Me.RtxtStrutt.Text = ""
        Me.RtxtStrutt.Visible = False
        '
        'RtxtStruttOpa
        '
        Me.RtxtStruttOpa.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RtxtStruttOpa.Location = New System.Drawing.Point(10, 12)
        Me.RtxtStruttOpa.Name = "RtxtStruttOpa"
        Me.RtxtStruttOpa.ReadOnly = True
        Me.RtxtStruttOpa.Size = New System.Drawing.Size(571, 143)
        Me.RtxtStruttOpa.TabIndex = 18
        Me.RtxtStruttOpa.Tag = "4"
        Me.RtxtStruttOpa.Text = ""
        Me.RtxtStruttOpa.Visible = False
        '
        'RtxtGruppi
        '
        Me.RtxtGruppi.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RtxtGruppi.Location = New System.Drawing.Point(10, 12)
        Me.RtxtGruppi.Name = "RtxtGruppi"
        Me.RtxtGruppi.ReadOnly = True
        Me.RtxtGruppi.Size = New System.Drawing.Size(571, 143)
        Me.RtxtGruppi.TabIndex = 19
        Me.RtxtGruppi.Tag = "9"
        Me.RtxtGruppi.Text = ""
        Me.RtxtGruppi.Visible = False
        '
        'RtxtStruttTrasp
        '
        Me.RtxtStruttTrasp.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RtxtStruttTrasp.Location = New System.Drawing.Point(10, 12)
        Me.RtxtStruttTrasp.Name = "RtxtStruttTrasp"
        Me.RtxtStruttTrasp.ReadOnly = True
        Me.RtxtStruttTrasp.Size = New System.Drawing.Size(571, 143)
        Me.RtxtStruttTrasp.TabIndex = 20
        Me.RtxtStruttTrasp.Tag = "5"
        Me.RtxtStruttTrasp.Text = ""
        Me.RtxtStruttTrasp.Visible = False
        '
        'RtxtStruttPon
        '
        Me.RtxtStruttPon.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RtxtStruttPon.Location = New System.Drawing.Point(10, 12)
        Me.RtxtStruttPon.Name = "RtxtStruttPon"
        Me.RtxtStruttPon.ReadOnly = True
        Me.RtxtStruttPon.Size = New System.Drawing.Size(571, 143)
        Me.RtxtStruttPon.TabIndex = 21
        Me.RtxtStruttPon.Tag = "6"
        Me.RtxtStruttPon.Text = ""
        Me.RtxtStruttPon.Visible = False
        '
        'RtxtStruttPonSerr
        '
        Me.RtxtStruttPonSerr.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RtxtStruttPonSerr.Location = New System.Drawing.Point(10, 12)
        Me.RtxtStruttPonSerr.Name = "RtxtStruttPonSerr"
        Me.RtxtStruttPonSerr.ReadOnly = True
        Me.RtxtStruttPonSerr.Size = New System.Drawing.Size(571, 143)
        Me.RtxtStruttPonSerr.TabIndex = 24
        Me.RtxtStruttPonSerr.Tag = "7"
        Me.RtxtStruttPonSerr.Text = ""
        Me.RtxtStruttPonSerr.Visible = False
        '
        'RtxtStruttUm
        '
        Me.RtxtStruttUm.Location = New System.Drawing.Point(10, 12)
        Me.RtxtStruttUm.Name = "RtxtStruttUm"
        Me.RtxtStruttUm.ReadOnly = True
        Me.RtxtStruttUm.Size = New System.Drawing.Size(571, 143)
        Me.RtxtStruttUm.TabIndex = 25
        Me.RtxtStruttUm.Tag = "3"
        Me.RtxtStruttUm.Text = ""
        Me.RtxtStruttUm.Visible = False
        '
        'FrmInfo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(183, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(593, 287)
        Me.Controls.Add(Me.RtxtStruttUm)
        Me.Controls.Add(Me.RtxtGruppi)
        Me.Controls.Add(Me.RtxtStruttOpa)
        Me.Controls.Add(Me.BtnOK)
        Me.Controls.Add(Me.RtxtStrutt)
        Me.Controls.Add(Me.RtxtStruttPon)
        Me.Controls.Add(Me.RtxtStruttTrasp)
        Me.Controls.Add(Me.RtxtPT)
        Me.Controls.Add(Me.RtxtDatiEdif)
        Me.Controls.Add(Me.RtxtStruttPonSerr)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = My.Resources.Resources.eureka
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmInfo"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "?"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents BtnOK As Button
    Friend WithEvents RtxtDatiEdif As RichTextBox
    Friend WithEvents RtxtPT As RichTextBox
    Friend WithEvents RtxtStrutt As RichTextBox
    Friend WithEvents RtxtStruttOpa As RichTextBox
    Friend WithEvents RtxtGruppi As RichTextBox
    Friend WithEvents RtxtStruttTrasp As RichTextBox
    Friend WithEvents RtxtStruttPon As RichTextBox
    Friend WithEvents RtxtStruttPonSerr As RichTextBox
    Friend WithEvents RtxtStruttUm As RichTextBox
End Class
