<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UcClima
    Inherits System.Windows.Forms.UserControl

    'UserControl esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.grdIrr = New System.Windows.Forms.DataGridView()
        Me.colMese = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colTe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.grdIrr, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grdIrr
        '
        Me.grdIrr.AllowUserToAddRows = False
        Me.grdIrr.AllowUserToDeleteRows = False
        Me.grdIrr.AllowUserToResizeRows = False
        Me.grdIrr.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdIrr.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colMese, Me.colTe})
        Me.grdIrr.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdIrr.Location = New System.Drawing.Point(0, 0)
        Me.grdIrr.Name = "grdIrr"
        Me.grdIrr.RowHeadersVisible = False
        Me.grdIrr.Size = New System.Drawing.Size(311, 344)
        Me.grdIrr.TabIndex = 0
        '
        'colMese
        '
        Me.colMese.HeaderText = "Mese"
        Me.colMese.Name = "colMese"
        Me.colMese.ReadOnly = True
        Me.colMese.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colMese.Width = 150
        '
        'colTe
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle1.Format = "0.0"
        Me.colTe.DefaultCellStyle = DataGridViewCellStyle1
        Me.colTe.HeaderText = "Te [°C]"
        Me.colTe.Name = "colTe"
        Me.colTe.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colTe.Width = 140
        '
        'UcClima
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.grdIrr)
        Me.Name = "UcClima"
        Me.Size = New System.Drawing.Size(311, 344)
        CType(Me.grdIrr, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Public WithEvents grdIrr As System.Windows.Forms.DataGridView
    Friend WithEvents colMese As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTe As System.Windows.Forms.DataGridViewTextBoxColumn

End Class
