' Models a transparent envelope element with transmittance Uw, area Aw and a count Nr of identical
' units. It follows the same cycle as the opaque element: LoadDgv fills an import grid from the
' finestre table, and Importa turns the ticked rows into new elements. Apri reads one element from
' a reader, Salva writes it and ScriviRiga shows it in a results grid. Heat transfer scales with
' Nr, which starts at 1.
Imports it.zenvozo.base

Public Class ClsElementoTrasparente
    Inherits ClsElemento
    Implements ClsInvolucro.IFin


    Sub New()
        ' Tipo 2 marks a transparent element in the tipo column that both Salva overloads write.
        Tipo = 2
    End Sub
    Private mU As Double
    Public Property Uw As Double Implements ClsInvolucro.IFin.U
        Get
            Return mU
        End Get
        Set(value As Double)
            If (Not (mU = value)) Then
                mU = value
                ' The notification carries the name U, the IFin member implemented, not Uw.
                NotifyPropertyChanged("U")
            End If
        End Set
    End Property
    Private mArea As Double
    Public Property Aw As Double Implements ClsInvolucro.IGrafico.Area
        Get
            Return mArea
        End Get
        Set(value As Double)
            If (Not (mArea = value)) Then
                mArea = value
                ' The notification carries the name Area, the IGrafico member implemented, not Aw.
                NotifyPropertyChanged("Area")
            End If
        End Set
    End Property
    ''' <summary>
    ''' The default of 1 means an element imported without a count still counts as one unit in Ht.
    ''' </summary>
    Private mNr As Byte = 1
    Public Property Nr As Byte Implements ClsInvolucro.IFin.Nr
        Get
            Return mNr
        End Get
        Set(value As Byte)
            If (Not (mNr = value)) Then
                mNr = value
                NotifyPropertyChanged("Nr")
            End If
        End Set
    End Property

    Public Overrides ReadOnly Property Ht As Double
        Get
            ' For example Uw 1.4 W/m²K, Aw 2 m² and Nr 3 give 8.4; Nr 0 gives zero.
            Return Uw * Aw * Nr
        End Get
    End Property

    Public Overrides ReadOnly Property ColoreZENVOZO As Color
        Get
            Return ZenvozoGraf.colApollo
        End Get
    End Property

    ''' <summary>
    ''' Tipo is not copied, but the constructor sets it to 2 again.
    ''' </summary>
    Protected Overrides Function CreaCopia() As ClsInvolucro
        Return New ClsElementoTrasparente With {
            .Descr = Descr,
            .DescrZo = DescrZo,
            .Uw = Uw,
            .Aw = Aw,
            .Nr = Nr
            }
    End Function
    Public Shadows Function Clone() As ClsElementoTrasparente
        Return CType(CreaCopia(), ClsElementoTrasparente)
    End Function

    Public Overrides Sub LoadDgv(cmd As IDbCommand, ByRef grdImp As DataGridView)
        Dim colIDfin As String = ""
        ' WHERE 1=0 returns no rows but still exposes the column names, so the first column's name
        ' can be read without fetching data.
        cmd.CommandText = "SELECT * FROM finestre WHERE 1=0"
        Using dr1 As IDataReader = cmd.ExecuteReader
            colIDfin = dr1.GetName(0)
        End Using

        Dim dt As New DataTable

        ' The first column serves as the sort key, whatever its name is.
        cmd.CommandText = String.Format("SELECT * FROM finestre ORDER BY {0}", colIDfin)
        dt.Load(cmd.ExecuteReader)
        ' The False default gives every row a value, so Importa's Convert.ToBoolean reads unticked
        ' rows without meeting a null.
        dt.Columns.Add(New DataColumn("chk", GetType(Boolean)) With {.DefaultValue = False})

        Try
            ZenvozoForm.SendMessage(grdImp.Handle, 11, False, 0)   'SPEGNO IL REPAINT DEL GRID
            grdImp.SuspendLayout()
            grdImp.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.None 'evita l'autoallargamento dopo aver compilato
            grdImp.RowHeadersWidthSizeMode = DataGridViewRowHeadersWidthSizeMode.DisableResizing
            grdImp.AutoGenerateColumns = False

            ' Column 2 is left unbound here; the grid needs at least five prebuilt columns, since
            ' they are addressed by index.
            grdImp.Columns(0).DataPropertyName = "chk"
            grdImp.Columns(1).DataPropertyName = "descr"
            grdImp.Columns(3).DataPropertyName = "U"
            grdImp.Columns(4).DataPropertyName = "area"

            grdImp.Columns(3).Visible = True
            grdImp.Columns(4).Visible = True

            grdImp.Columns(3).HeaderCell.Value = String.Format("Uw{0}[W/m²K]", vbCrLf)
            grdImp.Columns(4).HeaderCell.Value = String.Format("Aw{0}[m²]", vbCrLf)

            grdImp.Columns(3).DefaultCellStyle.Format = "F3"
            grdImp.Columns(4).DefaultCellStyle.Format = "F2"

            grdImp.DataSource = dt

        Finally
            ' The Finally block restores layout, repaint and autosizing even if binding throws, so
            ' the grid is not left frozen.
            grdImp.ResumeLayout()
            ZenvozoForm.SendMessage(grdImp.Handle, 11, True, 0)    'RIACCENDO IL REPAINT DEL GRID
            grdImp.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.DisplayedCellsExceptHeaders
            grdImp.RowHeadersWidthSizeMode = DataGridViewRowHeadersWidthSizeMode.EnableResizing
            grdImp.AutoResizeRowHeadersWidth(DataGridViewRowHeadersWidthSizeMode.AutoSizeToAllHeaders)
            grdImp.Refresh()  'forza il refresh dopo aver riacceso il repaint
            grdImp.CurrentCell = Nothing
        End Try
    End Sub


    ''' <summary>
    ''' Must follow LoadDgv on the same grid, which built the DataTable cast here; Nr is not read,
    ''' so every imported element keeps a count of 1.
    ''' </summary>
    Public Overrides Function Importa(ByRef grdImp As DataGridView) As IEnumerable(Of ClsInvolucro)
        Dim P As New ObjectModel.ObservableCollection(Of ClsInvolucro)
        Dim Tab As DataTable = CType(grdImp.DataSource, DataTable)
        For Each R As DataRow In Tab.Rows
            If Convert.ToBoolean(R("chk")) = True Then
                Dim O As New ClsElementoTrasparente With {
                    .Descr = R("descr").ToString,
                    .Uw = CDbl(R("U")),
                    .Aw = CDbl(R("area"))
                    }
                P.Add(O)
            End If
        Next
        Return P
    End Function

    Public Overrides Sub ScriviRiga(ByRef grd As DataGridView, rowIndex As Integer, elIndex As Integer, Hmax As Double)
        With grd.Rows.Item(rowIndex)
            ' The header shows a one-based position, so elIndex 0 appears as 1.
            .HeaderCell.Value = (elIndex + 1).ToString
            ' The DescrZo prefix is joined straight onto Descr, with no separator.
            .Cells(0).Value = DescrZo & Descr
            .Cells(1).Value = Aw
            .Cells(2).Value = Uw
            .Cells(3).Value = Nr
            .Cells(4).Value = ZenvozoGraf.GrafH(Me, Hmax)

            grd.CurrentCell = .Cells(0)
        End With
    End Sub

    ''' <summary>
    ''' Reads the U and A columns, the same names both Salva overloads write; descrZo and nr are
    ''' optional.
    ''' </summary>
    Public Overrides Sub Apri(DR As IDataReader)
        Descr = DR("descr").ToString
        Try
            DescrZo = DR("descrZo").ToString
        Catch
        End Try
        Uw = DR("U")
        Aw = DR("A")
        Try
            ' A missing nr column keeps the current count, which is 1 for a fresh element.
            Nr = DR("nr")
        Catch
        End Try

    End Sub

    ''' <summary>
    ''' Nr is stored only by the calcElem overload, not in elementi.
    ''' </summary>
    Public Overrides Sub Salva(cnn As OleDb.OleDbConnection, IDelem As Integer)
        Dim cmd As New OleDb.OleDbCommand("", cnn) With {
            .CommandText = "INSERT INTO elementi (IDelem, tipo, descr, U, A) VALUES (@IDelem, @tipo, @descr, @U, @A)"
        }
        With cmd.Parameters
            ' OleDb binds parameters by position, so the AddWithValue order must follow the
            ' placeholders in the SQL.
            .AddWithValue("@IDelem", IDelem)
            .AddWithValue("@tipo", Tipo)
            .AddWithValue("@descr", Descr)
            .AddWithValue("@U", Uw)
            .AddWithValue("@A", Aw)
        End With
        cmd.ExecuteNonQuery()
    End Sub
    Public Overrides Sub Salva(cnn As OleDb.OleDbConnection, IDcalc As Integer, IDelem As Integer)
        Dim cmd As New OleDb.OleDbCommand("", cnn) With {
            .CommandText = "INSERT INTO calcElem (IDcalc, IDelem, tipo, descr, descrZo, U, A, nr) VALUES (@IDcalc, @IDelem, @tipo, @descr, @descrZo, @U, @A, @nr)"
        }
        With cmd.Parameters
            ' Parameter order matches the column list, as OleDb's positional binding requires.
            .AddWithValue("@IDcalc", IDcalc)
            .AddWithValue("@IDelem", IDelem)
            .AddWithValue("@tipo", Tipo)
            .AddWithValue("@descr", Descr)
            .AddWithValue("@descrZo", DescrZo)
            .AddWithValue("@U", Uw)
            .AddWithValue("@A", Aw)
            .AddWithValue("@nr", Nr)
        End With
        cmd.ExecuteNonQuery()
    End Sub

End Class
