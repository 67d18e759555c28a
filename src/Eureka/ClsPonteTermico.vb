' Models an envelope element whose heat transfer Ht is a Psi value multiplied by an effective
' length, L = Lungh × Perc. Psi is either the internal or the external value, depending on
' Prog.BmisInt. A category code and an insulation-position index pick a limit value from
' Prog.PsiLim by climate-zone letter. LoadDgv binds a catalogue table to a grid, and Importa turns
' the checked rows into new elements. ScriviRiga writes one results row. Apri and the two Salva
' overloads read and write the element through data readers and OleDb.
Imports System.Collections.ObjectModel
Imports it.zenvozo.base
Imports it.zenvozo.base.ClsInvolucro
Public Class ClsPonteTermico
    Inherits ClsElemento
    Implements IPon
#Region "Proprietà"
    Private mPsiI As Double
    Private mPsiE As Double
    Private mLungh As Double
    ''' <summary>
    ''' Defaults to 1, so L equals Lungh until a fraction is set. ScriviRiga shows it multiplied by
    ''' 100.
    ''' </summary>
    Private mPerc As Double = 1
    Private mCat As String = ""
    ''' <summary>
    ''' A value of -1 means no position is chosen: PsiLim returns Nothing and BposIsoDescr returns
    ''' an empty string.
    ''' </summary>
    Private mBposIso As Integer = -1
    ''' <summary>
    ''' The list order matters, because BposIso indexes this list and also selects the table in
    ''' Prog.PsiLim.
    ''' </summary>
    Private ReadOnly mBposIsoDescr As New List(Of String) From {"sul lato esterno", "sul lato interno", "in intercapedine"}
    Public Sub New()
        ' Both Salva overloads write this value to the tipo column.
        Tipo = 3
    End Sub
    Public Property CatDescr As String
        Get
            If String.IsNullOrEmpty(Cat) Then Return "- Altro tipo di ponte"
            ' When the category's code is negative, the getter rewrites Cat to the first key whose
            ' code is the positive counterpart. For example, a code of -2 moves Cat to the key
            ' with code 2. Reading CatDescr can therefore change Cat and raise its notifications.
            If categoriePonti(Cat).Item2 < 0 Then
                Cat = (From x As KeyValuePair(Of String, (String, Integer)) In categoriePonti.ToList Where x.Value.Item2 = -categoriePonti(Cat).Item2).First.Key
            End If
            Return $"{Cat} - {categoriePonti(Cat).Item1}"
        End Get
        Set(value As String)
            ' Keeps the text before the first hyphen, which matches the getter's "key -
            ' description" format. "Wa - text" becomes "Wa".
            Cat = value.Split("-"c)(0).Trim
        End Set
    End Property
    Public Property PsiI As Double
        Get
            Return mPsiI
        End Get
        Set(ByVal value As Double)
            If mPsiI <> value Then mPsiI = value : NotifyPropertyChanged("PsiI")
        End Set
    End Property
    Public Property PsiE As Double
        Get
            Return mPsiE
        End Get
        Set(ByVal value As Double)
            If mPsiE <> value Then mPsiE = value : NotifyPropertyChanged("PsiE")
        End Set
    End Property
    Public ReadOnly Property Bserr As Boolean
        Get
            ' True for categories starting with "W" or equal to "Bw". Apri sets "Wa" from the
            ' bSerr column.
            Return mCat Like "W*" OrElse mCat = "Bw"
        End Get
    End Property
    Public Property Perc As Double
        Get
            Return mPerc
        End Get
        Set(ByVal value As Double)
            If mPerc <> value Then mPerc = value : NotifyPropertyChanged("Perc")
        End Set
    End Property
    Public ReadOnly Property Psi As Double Implements IPon.Psi
        Get
            ' The same switch chooses which value ScriviRiga shows, unless Prog.AnnoLim is 3.
            If Prog.BmisInt Then Return PsiI Else Return PsiE
        End Get
    End Property
    Public Property Lungh As Double
        Get
            Return mLungh
        End Get
        Set(ByVal value As Double)
            If mLungh <> value Then mLungh = value : NotifyPropertyChanged("Lungh")
        End Set
    End Property
    Public ReadOnly Property L As Double
        Get
            ' Example: Lungh 10 and Perc 0.5 give L 5. With Psi 0.2, Ht becomes 1.0.
            Return Lungh * Perc
        End Get
    End Property
    Public Overrides ReadOnly Property Ht As Double
        Get
            Return Psi * L
        End Get
    End Property
    Public Overrides ReadOnly Property ColoreZENVOZO As Color
        Get
            Return colIris
        End Get
    End Property
    Protected Overrides Function CreaCopia() As ClsInvolucro
        ' Values are assigned through the property setters. Tipo comes from the constructor.
        Return New ClsPonteTermico With {.Descr = Descr, .DescrZo = DescrZo, .PsiI = PsiI, .PsiE = PsiE, .Lungh = Lungh, .Perc = Perc, .Cat = mCat, .BposIso = mBposIso}
    End Function
    Public ReadOnly Property PsiLim As Double?
        Get
            ' No limit applies when the category is empty, its code is 0, or no insulation
            ' position is set.
            If String.IsNullOrEmpty(Cat) OrElse categoriePonti(Cat).Item2 = 0 OrElse BposIso < 0 Then Return Nothing
            If (Asc(Prog.Clima.ZC) - &H41) < 0 Then Return 0
            ' The column comes from the zone letter ("A" gives 0, "C" gives 2). The row is |code|
            ' - 1, so codes 2 and -2 share row 1.
            Return Prog.PsiLim(BposIso)(Math.Abs(categoriePonti(Cat).Item2) - 1, Asc(Prog.Clima.ZC) - &H41)
        End Get
    End Property
    Public Function Clone() As ClsInvolucro Implements IPon.Clone
        Return CreaCopia()
    End Function
    Public Property Cat As String
        Get
            Return mCat
        End Get
        Set(value As String)
            ' A category change also raises PsiLim, because the limit depends on the category
            ' code.
            If mCat <> value Then mCat = value : NotifyPropertyChanged("Cat") : OnPropertyChanged("PsiLim")
        End Set
    End Property
    Public Property BposIsoDescr As String
        Get
            If BposIso = -1 Then Return ""
            Return mBposIsoDescr(BposIso)
        End Get
        Set(value As String)
            ' IndexOf returns -1 for text not in the list, which clears the position.
            BposIso = mBposIsoDescr.IndexOf(value)
            NotifyPropertyChanged("BposIso")
        End Set
    End Property
    Public Property BposIso As Integer
        Get
            Return mBposIso
        End Get
        Set(value As Integer)
            ' Only PsiLim is raised here. The BposIsoDescr setter raises "BposIso" itself.
            If mBposIso <> value Then mBposIso = value : OnPropertyChanged("PsiLim")
        End Set
    End Property
#End Region
#Region "carica, salva, apri, importa"
    Public Overrides Sub LoadDgv(cmd As IDbCommand, ByRef grdImp As DataGridView)
        Dim colIDpon As String = ""
        ' elenco delle categorie di ponte
        cmd.CommandText = $"SELECT * FROM ponti WHERE 1=0"
        ' A schema-only read of an empty query yields the first column name, which is then used to
        ' order the catalogue.
        Using rdr As IDataReader = cmd.ExecuteReader(CommandBehavior.SchemaOnly)
            colIDpon = rdr.GetSchemaTable.Rows(0)("ColumnName").ToString
        End Using
        Dim ponti As New DataTable
        cmd.CommandText = $"SELECT * FROM ponti ORDER BY {colIDpon}"
        ponti.Load(cmd.ExecuteReader)
        ' modifica della griglia
        ponti.Columns.Add(New DataColumn("chk", GetType(Boolean)) With {.DefaultValue = False})
        Try
            ' This call with False, together with SuspendLayout and disabled autosizing, brackets
            ' the grid changes. The Finally block reverses them with True.
            SendMessage(grdImp.Handle, 11, False, 0)
            grdImp.SuspendLayout()
            grdImp.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.None
            grdImp.RowHeadersWidthSizeMode = DataGridViewRowHeadersWidthSizeMode.DisableResizing
            grdImp.AutoGenerateColumns = False
            ' The grid must already have at least five columns. Column 2 is left unbound here.
            grdImp.Columns(0).DataPropertyName = "chk"
            grdImp.Columns(1).DataPropertyName = "descr"
            grdImp.Columns(3).DataPropertyName = "PsiInt"
            grdImp.Columns(4).DataPropertyName = "PsiEst"
            grdImp.Columns(3).Visible = True
            grdImp.Columns(4).Visible = True
            grdImp.Columns(3).HeaderCell.Value = $"Ψi{vbCrLf}[W/mK]"
            grdImp.Columns(4).HeaderCell.Value = $"Ψe{vbCrLf}[W/mK]"
            grdImp.Columns(3).DefaultCellStyle.Format = "F3"
            grdImp.Columns(4).DefaultCellStyle.Format = "F3"
            grdImp.DataSource = ponti
        Finally
            grdImp.ResumeLayout()
            SendMessage(grdImp.Handle, 11, True, 0)
            ' Autosizing is restored in Finally, so it comes back even if binding throws.
            grdImp.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.DisplayedCellsExceptHeaders
            grdImp.RowHeadersWidthSizeMode = DataGridViewRowHeadersWidthSizeMode.EnableResizing
            grdImp.AutoResizeRowHeadersWidth(DataGridViewRowHeadersWidthSizeMode.AutoSizeToAllHeaders)
            grdImp.Refresh()
            grdImp.CurrentCell = Nothing
        End Try
    End Sub
    Public Overrides Function Importa(ByRef grdImp As DataGridView) As IEnumerable(Of ClsInvolucro)
        Dim c As New ObservableCollection(Of ClsInvolucro)
        ' Expects the DataTable bound by LoadDgv.
        Dim dt As DataTable = DirectCast(grdImp.DataSource, DataTable)
        For Each rw As DataRow In dt.Rows
            If Convert.ToBoolean(rw("chk")) Then
                ' Only the description and both Psi values are copied. Lungh stays 0, Perc 1, Cat
                ' empty and BposIso -1.
                Dim nuovo As New ClsPonteTermico() With {.Descr = rw("descr").ToString,
                                                         .PsiI = CDbl(rw("PsiInt")),
                                                         .PsiE = CDbl(rw("PsiEst"))}
                c.Add(nuovo)
            End If
        Next
        Return c
    End Function
    Public Overrides Sub ScriviRiga(ByRef grd As DataGridView, rowIndex As Integer, elIndex As Integer, Hmax As Double)
        With grd.Rows(rowIndex)
            .HeaderCell.Value = (elIndex + 1).ToString
            .Cells(0).Value = DescrZo & Descr
            .Cells(1).Value = mCat
            .Cells(2).Value = Lungh
            ' When Prog.AnnoLim is 3 the external value is always shown. Otherwise the choice
            ' follows Prog.BmisInt, as in Psi.
            .Cells(3).Value = If(Prog.AnnoLim = 3, PsiE, If(Prog.BmisInt, PsiI, PsiE))
            .Cells(4).Value = Perc * 100
            .Cells(5).Value = GrafH(Me, Hmax)
            grd.CurrentCell = .Cells(0)
        End With
    End Sub
    Public Overrides Sub Apri(DR As IDataReader)
        Descr = DR("descr").ToString
        ' descrZo and perc are optional columns. If they are missing, the current values are kept.
        Try : DescrZo = DR("descrZo").ToString : Catch : End Try
        PsiI = CDbl(DR("PsiI"))
        PsiE = CDbl(DR("PsiE"))
        Try
            Perc = CDbl(DR("perc"))
        Catch
        End Try
        ' If Lungh cannot be read, the value comes from column "A" instead.
        Try : Lungh = CDbl(DR("Lungh")) : Catch : Lungh = CDbl(DR("A")) : End Try
        ' If cat or bPosIso fails, a true bSerr maps to "Wa". Cat may already hold the read value
        ' if only bPosIso failed.
        Try
            Cat = DR("cat").ToString
            BposIso = CInt(DR("bPosIso"))
        Catch ex As Exception
            Try
                If Convert.ToBoolean(DR("bSerr")) Then Cat = "Wa"
            Catch
            End Try
        End Try
    End Sub
    ''' <summary>
    ''' The catalogue row omits descrZo, Lungh and perc, which the three-argument overload does
    ''' store.
    ''' </summary>
    Public Overrides Sub Salva(cnn As OleDb.OleDbConnection, IDelem As Integer)
        Dim cmdI As New OleDb.OleDbCommand("", cnn)
        cmdI.CommandText = "INSERT INTO elementi (IDelem, tipo, descr, PsiI, PsiE, cat, bPosiso) " _
                         & "VALUES (@IDelem, @tipo, @descr, @PsiI, @PsiE, @cat, @bPosiso)"
        With cmdI.Parameters
            ' OleDb binds parameters by position, so the AddWithValue order must follow the column
            ' list.
            .AddWithValue("@IDelem", IDelem)
            .AddWithValue("@tipo", Tipo)
            .AddWithValue("@descr", Descr)
            .AddWithValue("@PsiI", PsiI)
            .AddWithValue("@PsiE", PsiE)
            .AddWithValue("@cat", Cat)
            .AddWithValue("@bPosIso", BposIso)
        End With
        cmdI.ExecuteNonQuery()
    End Sub
    Public Overrides Sub Salva(cnn As OleDb.OleDbConnection, IDcalc As Integer, IDelem As Integer)
        ' Stores the full state for one calculation, keyed by IDcalc and IDelem, in the same
        ' positional order as the column list.
        With New OleDb.OleDbCommand("", cnn)
            .CommandText = "INSERT INTO calcElem (IDcalc, IDelem, tipo, descr, descrZo, PsiI, PsiE, Lungh, perc, cat, bPosiso) " _
                         & "VALUES (@IDcalc, @IDelem, @tipo, @descr, @descrZo, @PsiI, @PsiE, @Lungh, @perc, @cat, @bPosiso)"
            With .Parameters
                .AddWithValue("@IDcalc", IDcalc)
                .AddWithValue("@IDelem", IDelem)
                .AddWithValue("@tipo", Tipo)
                .AddWithValue("@descr", Descr)
                .AddWithValue("@descrZo", DescrZo)
                .AddWithValue("@PsiI", PsiI)
                .AddWithValue("@PsiE", PsiE)
                .AddWithValue("@Lungh", Lungh)
                .AddWithValue("@perc", Perc)
                .AddWithValue("@cat", Cat)
                .AddWithValue("@bPosIso", BposIso)
            End With
            .ExecuteNonQuery()
        End With
    End Sub
#End Region
End Class
