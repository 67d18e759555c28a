' Models a ground-contact enclosure: a floor (Pavimento), a list of walls (Muri), a suspended
' floor (PavSosp), a ground material, and screen and ventilation inputs that are used only when
' Bvesp is 1. The setters for the ground type, Vvent, Eps and Fw call CalcLs. Ht and Hg are built
' from Ls plus the summed Ht of the Ponti list. The Apri overloads load from SQLite or OleDb: each
' first tries the terra/terraElem layout, falls back to older layouts when that query fails, and
' adds a default wall if loading left none. Salva writes a header row and then each element, using
' the tipoPar codes that Apri reads back: -1 for the suspended floor, 0 for the floor and 1 upward
' for walls. Clone builds a deep copy through CreaCopia.
Partial Public Class ClsTerra
    Inherits ClsStrutturaBase(Of ClsElemTerra, ClsFinestra, ClsGiunto)
    Implements ICloneable

    Public descr As String
    ''' <summary>
    ''' When 1, the screen and ventilation fields are loaded and saved, PavSosp is saved, and the
    ''' constructor sets Bg to 0.8 instead of 0.45.
    ''' </summary>
    Protected mBvesp As Byte

    Public Pavimento As New ClsElemTerra
    Public Muri As New List(Of ClsElemTerra)
    Public PavSosp As New ClsElemTerra

    Protected mTerra As New ClsMateriale

    Protected mP As Double
    Protected mZ As Double
    Protected mH As Double

    ''' <summary>
    ''' The default of 2 matches the Lambda of 2 that the constructor gives the ground material,
    ''' which is the value the TipoTerr setter assigns for type 2.
    ''' </summary>
    Protected mTipoTerr As Byte = 2

    Private mBg As Double

    Protected mB As Double

    Protected mLs As Double
    Private mC As Double
    Protected mHV As Double

    Protected mVvent As Double
    Protected mEps As Double
    Protected mTipoScherm As Byte
    ''' <summary>
    ''' Set from TipoScherm for screen types 0 to 2, and also writable directly through Fw.
    ''' </summary>
    Protected mFw As Double

    Private mPonti As New List(Of ClsGiunto)

    Public mHg As Double
    Private mHgRif As Double
    Private mHgClass As Double

    Public BB As Byte = 0

    ''' <summary>
    ''' Returns the live list, not a copy, so callers such as CreaCopia can add to it.
    ''' </summary>
    Public Overrides ReadOnly Property Ponti As List(Of ClsGiunto)
        Get
            Return mPonti
        End Get
    End Property
    ''' <summary>
    ''' Builds a new list on each call, ordered as walls, then floor, then suspended floor. Adding
    ''' to or removing from the result does not change Muri.
    ''' </summary>
    Public Overrides ReadOnly Property Pareti As List(Of ClsElemTerra)
        Get
            Return Muri.Concat({Pavimento}).Concat({PavSosp}).ToList
        End Get
    End Property

    Public Overrides ReadOnly Property Finestre As List(Of ClsFinestra)
        Get
            Return Nothing
        End Get
    End Property
    ''' <summary>
    ''' The copy's constructor adds one default wall, so Muri is cleared before the cloned walls go
    ''' in. The order of steps matters. mFw is copied first, but the TipoScherm setter then
    ''' overwrites it with the table value for types 0 to 2. The TipoTerr setter writes a Lambda
    ''' into the copy's initial material, but that material is then replaced by the clone of mTerra,
    ''' so the source's Lambda wins. mHV and mHg are not carried over, and Bg takes the constructor
    ''' default for Bvesp.
    ''' </summary>
    Protected Overridable Function CreaCopia() As ClsTerra
        Dim terr As New ClsTerra(mBvesp)
        With terr
            .descr = descr
            .Pavimento = Pavimento.Clone
            .Muri.Clear()
            For Each m In Muri
                .Muri.Add(m.Clone)
            Next
            .PavSosp = PavSosp.Clone
            .mFw = mFw
            .mEps = mEps
            .mVvent = mVvent
            .TipoScherm = mTipoScherm
            .TipoTerr = mTipoTerr
            .Terra = mTerra.Clone
            For Each po In Ponti
                .Ponti.Add(po.Clone)
            Next
            .CalcLs()
        End With
        Return terr
    End Function
    Public Function Clone() As ClsTerra
        Return CreaCopia()
    End Function
    ''' <summary>
    ''' Lets the class satisfy ICloneable while the public Clone keeps a strongly typed ClsTerra
    ''' result.
    ''' </summary>
    Private Function ICloneable_Clone() As Object Implements ICloneable.Clone
        Return CreaCopia()
    End Function


    ''' <summary>
    ''' Replacing the material is not followed by CalcLs. A later TipoTerr assignment writes its
    ''' Lambda into whichever material is current.
    ''' </summary>
    Public Overridable Property Terra As ClsMateriale
        Get
            Return mTerra
        End Get
        Set(value As ClsMateriale)
            mTerra = value
        End Set
    End Property

    Public Property Vvent As Double
        Get
            Return mVvent
        End Get
        Set(value As Double)
            mVvent = value
            Me.CalcLs()
        End Set
    End Property
    ''' <summary>
    ''' Maps ground type 1 to Lambda 1.5, 2 to 2 and 3 to 3.5. Any other value is stored but leaves
    ''' Lambda unchanged. CalcLs runs afterward in every case.
    ''' </summary>
    Public Property TipoTerr As Byte
        Get
            Return mTipoTerr
        End Get
        Set(value As Byte)
            mTipoTerr = value
            Select Case mTipoTerr
                Case 1
                    mTerra.Lambda = 1.5
                Case 2
                    mTerra.Lambda = 2
                Case 3
                    mTerra.Lambda = 3.5
            End Select
            Me.CalcLs()
        End Set
    End Property
    ''' <summary>
    ''' Type 0 gives Fw 0.02, type 1 gives 0.05 and type 2 gives 0.1. Any other value keeps the
    ''' current Fw. Unlike the Fw setter, this setter does not call CalcLs.
    ''' </summary>
    Public Property TipoScherm As Byte
        Get
            Return mTipoScherm
        End Get
        Set(value As Byte)
            mTipoScherm = value
            Select Case mTipoScherm
                Case 0 'aperto esterno
                    mFw = 0.02
                Case 1 'aperto interno
                    mFw = 0.05
                Case 2 'chiuso 
                    mFw = 0.1
            End Select
        End Set
    End Property
    Public ReadOnly Property Hv As Double
        Get
            Return mHV
        End Get
    End Property
    Public ReadOnly Property P As Double
        Get
            Return mP
        End Get
    End Property

    Public ReadOnly Property Z As Double
        Get
            Return mZ
        End Get
    End Property
    Public Property Eps As Double
        Get
            Return mEps
        End Get
        Set(value As Double)
            mEps = value
            Me.CalcLs()
        End Set
    End Property

    Public Property Fw As Double
        Get
            Return mFw
        End Get
        Set(value As Double)
            mFw = value
            Me.CalcLs()
        End Set
    End Property
    ''' <summary>
    ''' mHV is the product 725 × Vvent × P × Eps × Fw, computed only when this is called. For
    ''' example, Vvent 0.5, P 40, Eps 0.003 and Fw 0.05 give 725 × 0.5 = 362.5, then × 40 = 14500, ×
    ''' 0.003 = 43.5, × 0.05 = 2.175. If any factor is zero, the result is 0.
    ''' </summary>
    Public Sub CalcHV()
        mHV = 725 * mVvent * mP * mEps * mFw
    End Sub

    Public Property Bvesp As Byte
        Get
            Return mBvesp
        End Get
        Set(value As Byte)
            mBvesp = value
        End Set
    End Property
    Public ReadOnly Property Ls As Double
        Get
            Return mLs
        End Get
    End Property
    Public ReadOnly Property C As Double
        Get
            Return mC
        End Get
    End Property
    Public Property Bg As Double
        Get
            Return mBg
        End Get
        Set(value As Double)
            mBg = value
        End Set
    End Property

    ''' <summary>
    ''' Uses the same sum as Ht (Ls plus HtPon). mHg therefore equals Ht at the moment of the call
    ''' and does not follow later changes until this runs again.
    ''' </summary>
    Public Sub CalcHg()
        mHg = mLs + HtPon
    End Sub
    Public ReadOnly Property Hg As Double
        Get
            Return mHg
        End Get
    End Property

    Public ReadOnly Property HgRif As Double
        Get
            Return mHgRif
        End Get
    End Property
    Public ReadOnly Property HgClass As Double
        Get
            Return mHgClass
        End Get
    End Property

    Public ReadOnly Property B As Double
        Get
            Return mB
        End Get
    End Property
    Public ReadOnly Property Ubf As Double
        Get
            Return Pavimento.Ub
        End Get
    End Property
    ''' <summary>
    ''' Each wall's Ub is weighted by Z × P. For example, walls with Ub 0.5, Z 1, P 10 and Ub 0.3, Z
    ''' 2, P 10 give su = 5 + 6 = 11 and sp = 10 + 20 = 30, so Ubw ≈ 0.367. With no walls, or all
    ''' weights zero, Ubw is 0 instead of a division by zero.
    ''' </summary>
    Public ReadOnly Property Ubw As Double
        Get
            Dim ub As Double
            Dim su As Double
            Dim sp As Double
            For i As Integer = 0 To Muri.Count - 1
                su += Muri(i).Ub * Muri(i).Z * Muri(i).P
                sp += Muri(i).Z * Muri(i).P
            Next
            If sp = 0 Then
                ub = 0
            Else
                ub = su / sp
            End If
            Return ub
        End Get
    End Property

    Public Overrides ReadOnly Property HtOpa As Double
        Get
            Return Ls
        End Get
    End Property
    Public Overrides ReadOnly Property HtFin As Double
        Get
            Return 0
        End Get
    End Property
    ''' <summary>
    ''' The sum over an empty Ponti list is 0.
    ''' </summary>
    Public Overrides ReadOnly Property HtPon As Double
        Get
            Return Ponti.Sum(Function(po) po.Ht)
        End Get
    End Property
    Public Overrides ReadOnly Property Ht As Double
        Get
            Return HtOpa + HtPon
        End Get
    End Property

    ''' <summary>
    ''' Sets up the default ground material. It adds one default wall so that code indexing Muri(0),
    ''' such as the old-layout loaders, has an element to work on.
    ''' </summary>
    Public Sub New(bVsp As Byte)
        mBvesp = bVsp
        mTerra.cat = "TRN"
        mTerra.Descr = "Terreno"
        mTerra.Lambda = 2
        mTerra.Mu = 50
        mTerra.Colore = ZenvozoGraf.Colore("TRN")

        mLs = 0

        ' Bg depends only on the Bvesp passed in here; later Bvesp changes do not update it.
        mBg = If(mBvesp = 1, 0.8, 0.45)
        Muri.Add(New ClsElemTerra)

    End Sub

    ''' <summary>
    ''' The first query filters on bVesp, so it matches only rows saved with the current mBvesp. If
    ''' that query throws, Err becomes 1 and the older per-element layout is queried instead,
    ''' ordered by tipoPar. If both queries throw, the method returns before Muri is cleared,
    ''' leaving the object unchanged.
    ''' </summary>
    Public Overridable Sub Apri(cnn As SQLite.SQLiteConnection, ID As Integer, IDterr As Integer)
        Dim cmd As New SQLite.SQLiteCommand("", cnn)
        Dim Err As Byte = 0
        cmd.CommandText = String.Format("SELECT * FROM terra WHERE ID={0} AND bVesp={1} AND IDterr={2}", ID, mBvesp, IDterr)
        Dim dr As SQLite.SQLiteDataReader
        Try
            dr = cmd.ExecuteReader
        Catch ex As Exception
            'si tratta di una versione precedente
            Err = 1
            cmd.CommandText = String.Format("SELECT * FROM terra WHERE ID={0} AND tipo={1} ORDER BY tipoPar", ID, IDterr)

            Try
                dr = cmd.ExecuteReader
            Catch ex2 As Exception
                Return
            End Try
        End Try

        ' Clearing happens only after a reader was obtained, so existing walls survive a failed
        ' load.
        Muri.Clear()

        If Err = 0 Then
            ' With no matching header row, nothing is loaded and Muri is refilled with one default
            ' wall below.
            If dr.HasRows Then
                dr.Read()
                descr = dr("descr").ToString
                mBvesp = CByte(dr("bVesp"))
                mTipoTerr = CByte(dr("tipoTerr"))
                mTerra.Lambda = CDbl(dr("lambda"))

                ' Screen and ventilation columns are read only for the Bvesp = 1 case. Otherwise
                ' the current values remain.
                If mBvesp = 1 Then
                    mTipoScherm = CByte(dr("tipoScherm"))
                    mFw = CDbl(dr("Fw"))
                    mVvent = CDbl(dr("V"))
                    mEps = CDbl(dr("eps"))

                End If
                ' The reader must be closed before the same command runs the element query.
                dr.Close()
                'apro gli elementi

                If IDterr > 0 Then
                    ' With IDterr 0 or below, elements are not filtered by IDterr, so every
                    ' element saved under this ID is read.
                    cmd.CommandText = String.Format("SELECT * FROM terraElem WHERE ID={0} AND IDterr={1} ORDER BY tipoPar", ID, IDterr)
                Else
                    cmd.CommandText = String.Format("SELECT * FROM terraElem WHERE ID={0} ORDER BY tipoPar", ID)

                End If
                dr = cmd.ExecuteReader
                ' Rows arrive in tipoPar order. -1 loads into the existing PavSosp and 0 into the
                ' existing Pavimento. Every other code appends a new wall, so the walls keep their
                ' saved order 1, 2, 3 and onward.
                While dr.Read
                    Dim elt As New ClsElemTerra
                    Select Case CInt(dr("tipoPar"))
                        Case -1
                            elt = PavSosp
                        Case 0
                            elt = Pavimento
                        Case Else
                            Muri.Add(elt)

                    End Select
                    ' Each element reads its own fields, keyed by the same tipoPar that Salva
                    ' used.
                    elt.Apri(cnn, ID, IDterr, CInt(dr("tipoPar")))
                End While
            End If
        Else
            ' In this layout tipoPar 1 is the floor, 2 a wall and 3 the suspended floor. tP and tH
            ' collect the "lungh" values of the floor and suspended floor, which are applied to
            ' the first wall after the loop.
            Dim tP, tH As Double
            Try
                While dr.Read
                    Dim elt As New ClsElemTerra
                    ' A tipoPar outside 1 to 3 fills a new element that is never attached, so that
                    ' row's element values are discarded.
                    Select Case CInt(dr("tipoPar"))
                        Case 1
                            elt = Pavimento
                        Case 2
                            Muri.Add(elt)
                        Case 3
                            elt = PavSosp
                    End Select
                    elt.Descr = dr("descr").ToString
                    elt.Spess = CDbl(dr("spess"))
                    elt.ChiInt = CDbl(dr("chi"))
                    elt.U = CDbl(dr("U"))
                    DirectCast(elt, ClsPareteLeto).Area = CDbl(dr("area"))
                    ' When P, Z or H are missing, the single "lungh" column is used instead: as a
                    ' perimeter for the floor, as Z for a wall, and as H for the suspended floor.
                    Try
                        elt.P = CDbl(dr("P"))
                        elt.Z = CDbl(dr("Z"))
                        elt.H = CDbl(dr("H"))
                        'ibrido
                    Catch ex2 As Exception
                        Select Case CInt(dr("tipoPar"))
                            Case 1
                                tP = CDbl(dr("lungh"))
                            Case 2
                                elt.Z = CDbl(dr("lungh"))
                            Case 3
                                tH = CDbl(dr("lungh"))

                        End Select
                    End Try
                    ' Rows without an Alpha column get 0.6, the same default the terraElem table
                    ' declares.
                    Try
                        elt.Alpha = CDbl(dr("Alpha"))
                    Catch ex As Exception
                        elt.Alpha = 0.6
                    End Try
                    If CInt(dr("tipoPar")) = 1 Then
                        mTipoTerr = CByte(dr("tipoTerr"))
                        mTerra.Lambda = CDbl(dr("lambda"))
                    End If
                    ' The suspended-floor row reuses the tipoTerr and lambda columns to carry the
                    ' screen type and Fw.
                    If CInt(dr("tipoPar")) = 3 Then
                        mTipoScherm = CByte(dr("tipoTerr"))
                        mFw = CDbl(dr("lambda"))
                        mVvent = CDbl(dr("V"))
                        mEps = CDbl(dr("eps"))
                    End If

                    ' bVesp is read again on every row, so the last row decides mBvesp. If the
                    ' column is missing, "tipo" is used.
                    Try
                        mBvesp = CByte(dr("bVesp"))
                    Catch ex2 As Exception
                        mBvesp = CByte(dr("tipo"))
                    End Try


                End While
                dr.Close()

                'eventualmente hanno definito una terra di forma "mista" con 
                'parametri che in molti casi non servono
                If tP > 0 Then Muri(0).P = tP
                If tH > 0 Then Muri(0).H = tH

            Catch ex As Exception
                'probabilmente non sono fuscito ad aprire il database
            End Try
        End If
        ' The last reader is closed also when no row matched or the older layout failed to read.
        dr.Close()


        ' A load that found no wall rows still ends with one default wall, so that Muri(0) users
        ' work.
        If Not Muri.Any Then
            Muri.Add(New ClsElemTerra)
        End If

        ' Ls is recomputed once all inputs are loaded, because the fields above were set directly
        ' without going through the setters.
        Me.CalcLs()
        cmd.Dispose()


    End Sub
    'per compatibilita` con il vecchio database
    Public Sub Apri(cnn As SQLite.SQLiteConnection, ID As Integer)
        ' The first row of the older "terreno" table is matched on IDponte.
        Dim cmd As New SQLite.SQLiteCommand(String.Format("SELECT * FROM terreno WHERE IDponte={0}", ID), cnn)
        Dim dr As SQLite.SQLiteDataReader
        Try
            dr = cmd.ExecuteReader
            ' Only the first row is used. With no row, the object is unchanged. Any failure is
            ' ignored, so a partial load can remain, and Ls is not recomputed here. The reader is
            ' closed in Finally on every path.
            If Not dr.HasRows Then Return
            dr.Read()
            mTerra.ID = CInt(dr("IDterr"))
            ' Without area and perimeter columns, the floor is treated as a rectangle. For
            ' example, lungh 10 and largh 6 give an area of 60 and a perimeter of 2 × (10 + 6) =
            ' 32.
            Try
                DirectCast(Pavimento, ClsPareteLeto).Area = CDbl(dr("area"))
                ' The perimeter is stored on the first wall, which the constructor guarantees
                ' exists unless Muri was emptied beforehand.
                Muri(0).P = CDbl(dr("perimetro"))
            Catch ex3 As Exception
                Dim larg As Double = CDbl(dr("largh"))
                Dim lung As Double = CDbl(dr("lungh"))
                DirectCast(Pavimento, ClsPareteLeto).Area = lung * larg
                Muri(0).P = 2 * (lung + larg)
            End Try

            mTerra.cat = "TRN"
            mTerra.Descr = "Terreno"
            mTerra.Colore = ZenvozoGraf.Colore("TRN")

            mTerra.Lambda = CDbl(dr("lambda"))
            mTerra.Mu = CDbl(dr("mu"))

            dr.Close()
        Catch ex2 As Exception

        Finally
            dr?.Close()
            cmd.Dispose()
        End Try
    End Sub


    ''' <summary>
    ''' Follows the same steps as the SQLite overload, except that the first query does not filter
    ''' on bVesp, so mBvesp is taken from whichever header row matches ID and IDterr.
    ''' </summary>
    Public Overridable Sub Apri(cnn As OleDb.OleDbConnection, ID As Integer, IDterr As Integer)
        Dim cmd As New OleDb.OleDbCommand("", cnn)
        Dim Err As Byte = 0
        cmd.CommandText = String.Format("SELECT * FROM terra WHERE ID={0} AND IDterr={1}", ID, IDterr)
        Dim dr As OleDb.OleDbDataReader

        Try
            dr = cmd.ExecuteReader
        Catch ex As Exception
            'si tratta di una versione precedente
            Err = 1
            cmd.CommandText = String.Format("SELECT * FROM terra WHERE ID={0} AND tipo={1} ORDER BY tipoPar", ID, IDterr)

            Try
                dr = cmd.ExecuteReader
            Catch ex2 As Exception
                Return
            End Try

        End Try

        ' Cleared only after a reader was obtained, so a double query failure leaves the walls as
        ' they were.
        Muri.Clear()

        If Err = 0 Then
            If dr.HasRows Then
                dr.Read()
                descr = dr("descr").ToString
                mBvesp = CByte(dr("bVesp"))

                mTipoTerr = CByte(dr("tipoTerr"))
                mTerra.Lambda = CDbl(dr("lambda"))

                If mBvesp = 1 Then
                    mTipoScherm = CByte(dr("tipoScherm"))
                    mFw = CDbl(dr("Fw"))
                    mVvent = CDbl(dr("V"))
                    mEps = CDbl(dr("eps"))

                End If
                dr.Close()
                'apro gli elementi

                If IDterr > 0 Then
                    cmd.CommandText = String.Format("SELECT * FROM terraElem WHERE ID={0} AND IDterr={1} ORDER BY tipoPar", ID, IDterr)
                Else
                    cmd.CommandText = String.Format("SELECT * FROM terraElem WHERE ID={0} ORDER BY tipoPar", ID)

                End If
                dr = cmd.ExecuteReader
                ' -1 loads into the suspended floor and 0 into the floor. Every other tipoPar
                ' appends a wall in saved order.
                While dr.Read
                    Dim elt As New ClsElemTerra
                    Select Case CInt(dr("tipoPar"))
                        Case -1
                            elt = PavSosp
                        Case 0
                            elt = Pavimento
                        Case Else
                            Muri.Add(elt)

                    End Select
                    elt.Apri(cnn, ID, IDterr, CInt(dr("tipoPar")))
                End While
            End If
        Else
            ' These hold the "lungh" fallbacks for the floor perimeter and the suspended-floor
            ' height, applied to the first wall after the loop.
            Dim tP, tH As Double
            Try
                While dr.Read
                    Dim elt As New ClsElemTerra
                    Select Case CInt(dr("tipoPar"))
                        Case 1
                            elt = Pavimento
                        Case 2
                            Muri.Add(elt)
                        Case 3
                            elt = PavSosp
                    End Select
                    elt.Descr = dr("descr").ToString
                    elt.Spess = CDbl(dr("spess"))
                    elt.ChiInt = CDbl(dr("chi"))
                    elt.U = CDbl(dr("U"))
                    DirectCast(elt, ClsPareteLeto).Area = CDbl(dr("area"))
                    Try
                        elt.P = CDbl(dr("P"))
                        elt.Z = CDbl(dr("Z"))
                        elt.H = CDbl(dr("H"))
                        'ibrido
                    Catch ex2 As Exception

                        Select Case CInt(dr("tipoPar"))
                            Case 1
                                tP = CDbl(dr("lungh"))
                            Case 2
                                elt.Z = CDbl(dr("lungh"))
                            Case 3
                                tH = CDbl(dr("lungh"))

                        End Select
                    End Try
                    Try
                        elt.Alpha = CDbl(dr("Alpha"))
                    Catch ex As Exception
                        elt.Alpha = 0.6
                    End Try
                    If CInt(dr("tipoPar")) = 1 Then
                        mTipoTerr = CByte(dr("tipoTerr"))
                        mTerra.Lambda = CDbl(dr("lambda"))
                    End If
                    ' In this layout the suspended-floor row carries the screen type and Fw in the
                    ' tipoTerr and lambda columns.
                    If CInt(dr("tipoPar")) = 3 Then
                        mTipoScherm = CByte(dr("tipoTerr"))
                        mFw = CDbl(dr("lambda"))
                        mVvent = CDbl(dr("V"))
                        mEps = CDbl(dr("eps"))
                    End If

                    Try
                        mBvesp = CByte(dr("bVesp"))
                    Catch ex2 As Exception
                        mBvesp = CByte(dr("tipo"))
                    End Try


                End While
                dr.Close()

                'eventualmente hanno definito una terra di forma "mista" con 
                'parametri che in molti casi non servono
                If tP > 0 Then Muri(0).P = tP
                If tH > 0 Then Muri(0).H = tH

            Catch ex As Exception
                'probabilmente non sono fuscito ad aprire il database
            End Try

        End If
        dr.Close()

        ' Ensures that at least one wall exists after loading, as the SQLite overload does.
        If Not Muri.Any Then
            Muri.Add(New ClsElemTerra)
        End If

        Me.CalcLs()
        cmd.Dispose()

    End Sub
    ''' <summary>
    ''' This only inserts. Saving the same ID and IDterr twice leaves two terra rows. A failed
    ''' insert is raised to the caller, so the updates and the elements are not saved without it.
    ''' </summary>
    Public Sub Salva(cnn As OleDb.OleDbConnection, ID As Integer, Optional IDterr As Integer = 0)
        Dim cmd As New OleDb.OleDbCommand("", cnn)
        Try
            ' OleDb binds "?" placeholders by position, so the AddWithValue calls must stay in the
            ' column order of this statement.
            cmd.CommandText = "INSERT INTO terra (ID, IDterr, bVesp, descr, tipoTerr, lambda) VALUES (?,?,?,?,?,?)"
            cmd.Parameters.AddWithValue("@ID", ID)
            cmd.Parameters.AddWithValue("@IDterr", IDterr)
            cmd.Parameters.AddWithValue("@bVesp", CInt(mBvesp))
            cmd.Parameters.AddWithValue("@descr", If(descr, String.Empty))
            cmd.Parameters.AddWithValue("@tipoTerr", CInt(mTipoTerr))
            cmd.Parameters.AddWithValue("@lambda", mTerra.Lambda)
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            Throw
        End Try
        ' The following commands are built as plain text with no placeholders, so the insert's
        ' parameters are removed first.
        cmd.Parameters.Clear()

        If mBvesp = 1 Then

            ' Numbers go into the SQL text through ZenvozoUtil.VirgPunto applied to their ToString
            ' output. The WHERE clause matches every row with this ID and IDterr.
            cmd.CommandText = "UPDATE terra SET V=" & ZenvozoUtil.VirgPunto(mVvent.ToString) & ", eps=" & ZenvozoUtil.VirgPunto(mEps.ToString) & " WHERE ID=" & CStr(ID) & " AND IDterr=" & CStr(IDterr)
            cmd.ExecuteNonQuery()


            ' If this update throws, the tipoScherm and Fw columns are added to the table. Every
            ' row is then set to 0 for both columns before this row's values are written again. A
            ' failure inside this Catch is raised to the caller.
            Try
                cmd.CommandText = "UPDATE terra SET tipoScherm=" & CStr(mTipoScherm) & ", Fw=" & ZenvozoUtil.VirgPunto(mFw.ToString) & " WHERE ID=" & CStr(ID) & " AND IDterr=" & CStr(IDterr)
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                cmd.CommandText = "ALTER TABLE terra ADD tipoScherm TINYINT DEFAULT 0"
                cmd.ExecuteNonQuery()
                cmd.CommandText = "ALTER TABLE terra ADD Fw DOUBLE DEFAULT 0"
                cmd.ExecuteNonQuery()
                cmd.CommandText = "UPDATE terra SET tipoScherm=0, Fw=0"
                cmd.ExecuteNonQuery()

                cmd.CommandText = "UPDATE terra SET tipoScherm=" & CStr(mTipoScherm) & ", Fw=" & ZenvozoUtil.VirgPunto(mFw.ToString) & " WHERE ID=" & CStr(ID) & " AND IDterr=" & CStr(IDterr)
                cmd.ExecuteNonQuery()
            End Try


        End If

        'salvo i parametri dei singoli elementi
        Pavimento.Salva(cnn, ID, IDterr, 0)
        For i As Integer = 1 To Muri.Count
            Muri(i - 1).Salva(cnn, ID, IDterr, i)

        Next
        ' The suspended floor is stored only in the Bvesp = 1 case, the same case in which the
        ' screen and ventilation columns are written.
        If mBvesp = 1 Then
            PavSosp.Salva(cnn, ID, IDterr, -1)
        End If

    End Sub

    ''' <summary>
    ''' Creates the older "terreno" table with the area, perimetro, lambda and mu columns that
    ''' Apri(cnn, ID) reads. It throws if the table already exists.
    ''' </summary>
    Private Sub CreaTabellaGF(cnn As SQLite.SQLiteConnection)
        Dim sqlstr As String
        sqlstr = "CREATE TABLE terreno (
        IDponte INTEGER DEFAULT 0,
        IDterr TINYINT DEFAULT 0,
        area DOUBLE DEFAULT 0,
        perimetro DOUBLE DEFAULT 0,
        lambda DOUBLE DEFAULT 0,
        mu DOUBLE DEFAULT 0)"

        Dim cmd As New SQLite.SQLiteCommand(sqlstr, cnn)
        cmd.ExecuteNonQuery()

    End Sub
    ''' <summary>
    ''' Creates the header table and the element table that the three-argument Apri reads. Column
    ''' names must stay in step with the names read there. The Alpha default of 0.6 matches the
    ''' loader's fallback. It throws if either table exists.
    ''' </summary>
    Protected Sub CreaTabella(cnn As SQLite.SQLiteConnection)
        Dim sqlstr As String
        sqlstr = "CREATE TABLE terra (
        ID INTEGER DEFAULT 0,
        IDterr INTEGER DEFAULT 0,
        bVesp TINYINT DEFAULT 0,
        descr TEXT,
        tipoTerr TINYINT DEFAULT 0,
        lambda DOUBLE DEFAULT 0,
        V DOUBLE DEFAULT 0,
        eps DOUBLE DEFAULT 0,
        tipoScherm TINYINT DEFAULT 0,
        Fw DOUBLE DEFAULT 0)"

        Dim cmd As New SQLite.SQLiteCommand(sqlstr, cnn)
        cmd.ExecuteNonQuery()

        sqlstr = "CREATE TABLE terraElem (
        ID INTEGER DEFAULT 0,
        IDterr INTEGER DEFAULT 0,
        tipoPar INTEGER DEFAULT 0,
        descr TEXT,
        spess DOUBLE DEFAULT 0,
        chi DOUBLE DEFAULT 0,
        U DOUBLE DEFAULT 0,
        area DOUBLE DEFAULT 0,
        P DOUBLE DEFAULT 0,
        Z DOUBLE DEFAULT 0,
        H DOUBLE DEFAULT 0,
        Alpha DOUBLE DEFAULT 0.6)"


        cmd.CommandText = sqlstr
        cmd.ExecuteNonQuery()

    End Sub

    ''' <summary>
    ''' Adds nothing to the report section.
    ''' </summary>
    Public Overrides Sub ScriviHT(sec As MigraDoc.DocumentObjectModel.Section)

    End Sub

End Class
