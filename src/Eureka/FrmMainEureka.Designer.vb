<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmMainEureka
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
        Me.MnuMain = New System.Windows.Forms.MenuStrip()
        Me.MnuFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuApri = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuSalva = New System.Windows.Forms.ToolStripMenuItem()
        Me.TrvProg = New System.Windows.Forms.TreeView()
        Me.MnuMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'MnuMain
        '
        Me.MnuMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuFile})
        Me.MnuMain.Location = New System.Drawing.Point(0, 0)
        Me.MnuMain.Name = "MnuMain"
        Me.MnuMain.Size = New System.Drawing.Size(1200, 24)
        Me.MnuMain.TabIndex = 0
        '
        'MnuFile
        '
        Me.MnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuApri, Me.MnuSalva})
        Me.MnuFile.Name = "MnuFile"
        Me.MnuFile.Text = "&File"
        '
        'MnuApri
        '
        Me.MnuApri.Name = "MnuApri"
        Me.MnuApri.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.MnuApri.Text = "&Apri..."
        '
        'MnuSalva
        '
        Me.MnuSalva.Name = "MnuSalva"
        Me.MnuSalva.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.MnuSalva.Text = "&Salva"
        '
        'TrvProg
        '
        Me.TrvProg.Dock = System.Windows.Forms.DockStyle.Left
        Me.TrvProg.HideSelection = False
        Me.TrvProg.Location = New System.Drawing.Point(0, 24)
        Me.TrvProg.Name = "TrvProg"
        Me.TrvProg.Size = New System.Drawing.Size(220, 656)
        Me.TrvProg.TabIndex = 1
        '
        'FrmMainEureka
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(1200, 680)
        Me.Controls.Add(Me.TrvProg)
        Me.Controls.Add(Me.MnuMain)
        Me.Icon = Global.Eureka.My.Resources.Resources.eureka
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.MnuMain
        Me.Name = "FrmMainEureka"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "EUREKA 1"
        Me.MnuMain.ResumeLayout(False)
        Me.MnuMain.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents MnuMain As MenuStrip
    Friend WithEvents MnuFile As ToolStripMenuItem
    Friend WithEvents MnuApri As ToolStripMenuItem
    Friend WithEvents MnuSalva As ToolStripMenuItem
    Friend WithEvents TrvProg As TreeView
End Class
