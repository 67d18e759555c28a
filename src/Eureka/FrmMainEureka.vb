Imports it.zenvozo.base

''' <summary>
''' Finestra principale: l'albero del progetto apre le schermate dentro la finestra.
''' </summary>
Public Class FrmMainEureka

    Public Sub New()
        InitializeComponent()
        If ZenvozoIO.Prog Is Nothing Then Prog = New ClsProgEureka
        With TrvProg.Nodes.Add("ndProg", "Progetto").Nodes
            .Add("ndDatiEdif", "Dati dell'edificio")
            .Add("ndClima", "Località e clima")
            .Add("ndElementi", "Elementi disperdenti")
            .Add("ndStrutture", "Strutture")
            .Add("ndGruppi", "Raggruppamenti")
        End With
        CaricaAlbero()
    End Sub

    ''' <summary>
    ''' Dimensione interna dell'area delle finestre figlie.
    ''' </summary>
    Public ReadOnly Property MisuraInt As Size
        Get
            Return Controls.OfType(Of MdiClient).First.ClientSize - New Size(4, 4)
        End Get
    End Property

    ''' <summary>
    ''' Testo del nodo della struttura i.
    ''' </summary>
    Public Sub ScriviNodo(i As Integer)
        TrvProg.Nodes(0).Nodes("ndStrutture").Nodes(i).Text = Prog.Strutture(i).Descr
    End Sub

    ''' <summary>
    ''' Chiude le schermate aperte e riscrive i nodi delle strutture del progetto.
    ''' </summary>
    Private Sub CaricaAlbero()
        For Each f In MdiChildren
            f.Close()
        Next
        With TrvProg.Nodes(0).Nodes("ndStrutture").Nodes
            .Clear()
            For i = 0 To Prog.Strutture.Count - 1
                .Add(New TreeNode)
                ScriviNodo(i)
            Next
        End With
        TrvProg.ExpandAll()
        TrvProg.SelectedNode = Nothing
    End Sub

    Private Sub TrvProg_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles TrvProg.AfterSelect
        Dim frm As Form
        Dim indice As Integer = e.Node.Index
        Select Case e.Node.Name
            Case "ndDatiEdif" : frm = FrmDatiEdif
            Case "ndClima" : frm = FrmClimaExt
            Case "ndElementi" : frm = FrmElementi
            Case "ndStrutture" : frm = FrmStrutture
            Case "ndGruppi" : frm = FrmGruppi
            Case Else
                If e.Node.Parent Is Nothing OrElse e.Node.Parent.Name <> "ndStrutture" Then Return
                ' il nodo di una struttura apre il suo editor
                BeginInvoke(Sub() Mostra(New FrmStruttura(indice)))
                Return
        End Select
        ' La schermata si apre dopo l'evento, che puo' venire da un'altra schermata (FrmStrutture).
        BeginInvoke(Sub() Mostra(frm))
    End Sub

    Private Sub Mostra(frm As Form)
        For Each f In MdiChildren.Where(Function(x) x IsNot frm)
            f.Close()
        Next
        frm.Show()
        frm.BringToFront()
    End Sub

    Private Async Sub MnuApri_Click(sender As Object, e As EventArgs) Handles MnuApri.Click
        Using dlg As New OpenFileDialog With {.Filter = "File EUREKA (*.eureka)|*.eureka|Tutti i file (*.*)|*.*"}
            If dlg.ShowDialog(Me) <> DialogResult.OK Then Return
            sFile = dlg.FileName
        End Using
        Await ApriProgEureka()
        Text = "EUREKA 1 - " & sFile
        CaricaAlbero()
    End Sub

    Private Async Sub MnuSalva_Click(sender As Object, e As EventArgs) Handles MnuSalva.Click
        Await SalvaProgEureka()
    End Sub

    Private Sub FrmMainEureka_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        FrmPW.Hide()
    End Sub

    Private Sub FrmMainEureka_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' La finestra di attivazione e' la finestra principale dell'applicazione: chiuderla la termina.
        FrmPW.Close()
    End Sub

End Class
