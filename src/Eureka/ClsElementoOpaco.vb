' Models an opaque envelope element with transmittance U, area A and an orientation index into a
' fixed list of four labels. LoadDgv fills an import grid from the pareti table and adds a
' checkbox column. Importa then turns the ticked rows of that grid's DataTable into new elements,
' mapping catalogue orientation codes to list indices. Apri loads one element from a reader, Salva
' writes it to elementi or calcElem, and ScriviRiga shows it as one row of a results grid.
Imports it.zenvozo.base

Public Class ClsElementoOpaco
    Inherits ClsElemento
    Implements ClsInvolucro.IOpa

    Sub New()
        ' Tipo 1 marks an opaque element and is written to the tipo column by both Salva
        ' overloads.
        Tipo = 1
    End Sub

    ''' <summary>
    ''' The order matters: indices 0 to 3 are the values Orient takes, and Importa and Apri assign
    ''' those indices directly.
    ''' </summary>
    Private ReadOnly mOrientDescr As New List(Of String) From {"Solaio copertura", "Parete verticale", "Solaio pavimento", "Solaio interno"}
    Public Property OrientDescr As String
        Get
            ' An unset orientation (-1) reads as an empty string instead of indexing the list.
            If Orient = -1 Then
                Return ""
            Else
                Return mOrientDescr(Orient)
            End If

        End Get
        Set(value As String)
            ' IndexOf returns -1 for text not in the list, so an unknown label resets Orient to
            ' unset; "Solaio pavimento", for example, sets 2.
            Orient = mOrientDescr.IndexOf(value)
        End Set
    End Property

    ''' <summary>
    ''' -1 means no orientation has been chosen yet.
    ''' </summary>
    Private mOrient As Integer = -1
    Public Property Orient As Integer
        Get
            Return mOrient
        End Get
        Set(value As Integer)
            ' Each setter in this class raises a notification only when the value really changes,
            ' so assigning the same value is silent.
            If (Not (mOrient = value)) Then
                mOrient = value
                NotifyPropertyChanged("Orient")
            End If
        End Set
    End Property
    Private mYie As Double
    Public Property Yie As Double
        Get
            Return mYie
        End Get
        Set(value As Double)
            If (Not (mYie = value)) Then
                mYie = value
                NotifyPropertyChanged("Yie")
            End If
        End Set
    End Property
    Private mUante As Double
    Public Property Uante As Double
        Get
            Return mUante
        End Get
        Set(value As Double)
            If (Not (mUante = value)) Then
                mUante = value
                NotifyPropertyChanged("Uante")
            End If
        End Set
    End Property
    Private mU As Double
    Public Property U As Double Implements ClsInvolucro.IOpa.U
        Get
            Return mU
        End Get
        Set(value As Double)
            If (Not (mU = value)) Then
                mU = value
                NotifyPropertyChanged("U")
            End If
        End Set
    End Property
    Private mArea As Double
    Public Property A As Double Implements ClsInvolucro.IGrafico.Area
        Get
            Return mArea
        End Get
        Set(value As Double)
            If (Not (mArea = value)) Then
                mArea = value
                ' The notification carries the name Area, the IGrafico member this property
                ' implements, not A.
                NotifyPropertyChanged("Area")
            End If
        End Set
    End Property
    Public Overrides ReadOnly Property Ht As Double
        Get
            ' Heat transfer per kelvin is U times area; for example U 0.30 W/m²K over 10 m² gives
            ' 3.0.
            Return U * A
        End Get
    End Property

    Public Overrides ReadOnly Property ColoreZENVOZO As Color
        Get
            Return ZenvozoGraf.colPan
        End Get
    End Property

    Protected Overrides Function CreaCopia() As ClsInvolucro
        ' Tipo is not copied, but the constructor sets it to 1 again.
        Return New ClsElementoOpaco With {
            .Orient = Orient,
            .Descr = Descr,
            .DescrZo = DescrZo,
            .Uante = Uante,
            .U = U,
            .Yie = Yie,
            .A = A
            }
    End Function
    Public Shadows Function Clone() As ClsElementoOpaco
        Return CType(CreaCopia(), ClsElementoOpaco)
    End Function

    Public Overrides Sub LoadDgv(cmd As IDbCommand, ByRef grdImp As DataGridView)
        Dim dt As New DataTable
        ' All columns of pareti are loaded; the bindings and Importa read at least descr, orient
        ' and U from them.
        cmd.CommandText = "SELECT * FROM pareti ORDER BY IDpar"
        dt.Load(cmd.ExecuteReader)

        ' IDpar is moved to the first position when present, whatever order the table gives it.
        If dt.Columns.Contains("IDpar") Then dt.Columns("IDpar").SetOrdinal(0)
        dt.Columns.Add("orientDescr", GetType(String))
        ' The False default gives every row a value, so Importa's Convert.ToBoolean reads unticked
        ' rows without meeting a null.
        dt.Columns.Add(New DataColumn("chk", GetType(Boolean)) With {.DefaultValue = False})

        For Each dr As DataRow In dt.Rows
            Dim O = Convert.ToInt32(dr("orient"))
            Dim od As String
            ' Catalogue codes are -2 internal, -1 floor, 1 and above 2 wall, as Importa translates
            ' them. Every other code, anomalies included, is shown as roof.
            Select Case O
                Case -2
                    od = "Solaio interno"
                Case -1
                    od = "Solaio pavimento"
                Case 1, Is > 2
                    od = "Parete verticale"
                Case Else 'acquisice anche eventuali anomalie
                    od = "Solaio copertura"
            End Select
            dr("orientDescr") = od
        Next

        ' The grid must already have at least four columns, because AutoGenerateColumns is off and
        ' columns are addressed by index.
        Try
            ZenvozoForm.SendMessage(grdImp.Handle, 11, False, 0)   'SPEGNO IL REPAINT DEL GRID
            grdImp.SuspendLayout()
            grdImp.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.None 'evita l'autoallargamento dopo aver compilato
            grdImp.RowHeadersWidthSizeMode = DataGridViewRowHeadersWidthSizeMode.DisableResizing
            grdImp.AutoGenerateColumns = False

            grdImp.Columns(0).DataPropertyName = "chk"
            grdImp.Columns(1).DataPropertyName = "descr"
            grdImp.Columns(2).DataPropertyName = "orientDescr"
            grdImp.Columns(3).DataPropertyName = "U"

            grdImp.Columns(2).Visible = True
            grdImp.Columns(3).Visible = True
            grdImp.Columns(3).HeaderCell.Value = String.Format("U{0}[W/m²K]", vbCrLf)
            grdImp.Columns(3).DefaultCellStyle.Format = "F3"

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
            ' Clearing the current cell leaves no cell selected after loading.
            grdImp.CurrentCell = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Must follow LoadDgv on the same grid, because it casts DataSource back to the DataTable
    ''' built there; only ticked rows become elements.
    ''' </summary>
    Public Overrides Function Importa(ByRef grdImp As DataGridView) As IEnumerable(Of ClsInvolucro)
        Dim P As New ObjectModel.ObservableCollection(Of ClsInvolucro)
        Dim Tab As DataTable = CType(grdImp.DataSource, DataTable)
        For Each R As DataRow In Tab.Rows
            If Convert.ToBoolean(R("chk")) = True Then
                Dim O As New ClsElementoOpaco With {
                    .Descr = R("descr").ToString,
                    .U = CDbl(R("U")),
                    .Orient = CInt(R("orient"))
                    }
                ' Yie falls back to a YieC column, and if neither can be read as a number it stays
                ' 0.
                Try
                    O.Yie = CDbl(R("Yie"))
                Catch
                    Try
                        O.Yie = CDbl(R("YieC"))
                    Catch
                    End Try

                End Try


                ' Translates catalogue codes into indices of mOrientDescr: -2 becomes 3, -1
                ' becomes 2, and anything above 2 becomes 1. The codes 0 and 1 are kept as they
                ' are; any other code is a roof, as LoadDgv shows it.
                Select Case O.Orient
                    ' For example, catalogue code 5 becomes 1 and code 2 becomes 0.
                    Case Is = -2
                        O.Orient = 3 'INTERNI
                    Case Is = -1
                        O.Orient = 2 'PAVIMENTI
                    Case Is > 2
                        O.Orient = 1 'PARETI-VETRI-PORTE
                    Case 0, 1
                    Case Else
                        O.Orient = 0
                End Select

                P.Add(O)
            End If
        Next
        Return P
    End Function

    Public Overrides Sub ScriviRiga(ByRef grd As DataGridView, rowIndex As Integer, elIndex As Integer, Hmax As Double)
        With grd.Rows.Item(rowIndex)
            ' The header shows a one-based position, so elIndex 0 appears as 1.
            .HeaderCell.Value = (elIndex + 1).ToString
            .Cells(0).Value = String.Concat(DescrZo, Descr)
            .Cells(1).Value = A
            .Cells(2).Value = U
            .Cells(3).Value = ZenvozoGraf.GrafH(Me, Hmax)

            grd.CurrentCell = .Cells(0)
        End With
    End Sub


    ''' <summary>
    ''' The descrZo and orient columns are optional: a missing descrZo leaves the prefix unchanged,
    ''' and a missing orient defaults to 1, the wall index.
    ''' </summary>
    Public Overrides Sub Apri(DR As IDataReader)
        Descr = DR("descr").ToString
        Try
            DescrZo = DR("descrZo").ToString
        Catch
        End Try
        U = DR("U")
        A = DR("A")
        Try
            Orient = DR("orient")
        Catch
            Orient = 1
        End Try
        ' Assigning through OrientDescr maps the label back with IndexOf, so Orient ends at the
        ' same index.
        OrientDescr = mOrientDescr(Orient)
        ' Yie and Uante share one Try, so a failure on Yie skips Uante as well.
        Try
            Yie = DR("Yie")
            Uante = DR("Uante")
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' This overload stores orientation, Uante and Yie, but not the area or descrZo.
    ''' </summary>
    Public Overrides Sub Salva(cnn As OleDb.OleDbConnection, IDelem As Integer)
        Dim cmd As New OleDb.OleDbCommand("", cnn)

        cmd.CommandText = "INSERT INTO elementi (IDelem, tipo, descr, orient, Uante, U, Yie) VALUES (@IDelem, @tipo, @descr, @orient, @Uante, @U, @Yie)"

        With cmd.Parameters
            ' OleDb binds parameters by position, not by name, so the AddWithValue order must
            ' follow the placeholders in the SQL.
            .AddWithValue("@IDelem", IDelem)
            .AddWithValue("@tipo", Tipo)
            .AddWithValue("@descr", Descr)
            .AddWithValue("@orient", Orient)
            .AddWithValue("@Uante", Uante)
            .AddWithValue("@U", U)
            .AddWithValue("@Yie", Yie)
        End With
        cmd.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Record keyed by IDcalc and IDelem; it stores descrZo and area but not orientation, Uante or
    ''' Yie.
    ''' </summary>
    Public Overrides Sub Salva(cnn As OleDb.OleDbConnection, IDcalc As Integer, IDelem As Integer)
        Dim cmd As New OleDb.OleDbCommand("", cnn)

        cmd.CommandText = "INSERT INTO calcElem (IDcalc, IDelem, tipo, descr, descrZo, U, A) VALUES (@IDcalc, @IDelem, @tipo, @descr, @descrZo, @U, @A)"

        With cmd.Parameters
            .AddWithValue("@IDcalc", IDcalc)
            .AddWithValue("@IDelem", IDelem)
            .AddWithValue("@tipo", Tipo)
            .AddWithValue("@descr", Descr)
            .AddWithValue("@descrZo", DescrZo)
            .AddWithValue("@U", U)
            .AddWithValue("@A", A)
        End With
        cmd.ExecuteNonQuery()
    End Sub

End Class
