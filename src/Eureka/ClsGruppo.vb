''' <summary>
''' Represents a named group of entries from Prog.Strutture, chosen by the Bcalc flags, whose slots
''' line up index for index with Prog.Strutture. The private properties turn the selected entries
''' into sums, area-weighted averages and limits pulled from Prog. ScriviRiga puts those results in
''' a grid row, and ScriviRisultati puts them in a MigraDoc report section, adding per-entry tables
''' through ScriviIntermedi when more than one entry is selected. Apri loads the description and
''' selection from an OleDb or SQLite database, and Salva writes them back through OleDb. Every
''' aggregate re-reads Prog.Strutture on each access, so a result always reflects the current
''' structures. Bcalc must have a slot for every element of Prog.Strutture, otherwise the indexed
''' Where filters throw.
''' </summary>
Public Class ClsGruppo

    Public Property Descr As String = ""
    ''' <summary>
    ''' One flag per element of Prog.Strutture; True means that entry belongs to the group. Each
    ''' aggregate below filters on this array by position.
    ''' </summary>
    Public Bcalc() As Boolean
    ''' <summary>
    ''' When True, Ulim is raised by 1.3. Apri sets it only if every selected structure has BIso.
    ''' </summary>
    Public BIso As Boolean
    Public bRel As Boolean
    Public Sub New(nrCalc As Integer)
        ' ReDim takes an upper bound, so passing nrCalc gives nrCalc + 1 slots, from 0 to nrCalc.
        ReDim Bcalc(nrCalc)
    End Sub
    Public Function Clone() As ClsGruppo
        ' Passing Length - 1 makes the copy's ReDim produce exactly as many slots as the source.
        ' The loop then copies the flags element by element, so the clone does not share the array
        ' with the original.
        Dim r As New ClsGruppo(Bcalc.Length - 1) With {.Descr = Me.Descr, .BIso = Me.BIso, .bRel = Me.bRel}
        For i = 0 To Bcalc.Length - 1
            r.Bcalc(i) = Me.Bcalc(i)
        Next
        Return r
    End Function

    Public ReadOnly Property BOrient As Boolean
        Get
            ' Reports a group as oriented only when all selected entries share a single Orient
            ' value.
            Return Orient >= 0
        End Get
    End Property
    Private ReadOnly Property Orient As Integer
        Get
            ' Collects the distinct orientations of the selected entries. An empty selection or a
            ' mix of orientations yields a count other than 1, and the property returns -1.
            Dim r = Prog.Strutture.Where(Function(x, i) Bcalc(i)).Select(Function(x) x.Orient).Distinct.ToList
            If r.Count <> 1 Then Return -1
            Return r.First
        End Get
    End Property
    Private ReadOnly Property Area As Double
        Get
            Return Prog.Strutture.Where(Function(x, i) Bcalc(i)).Sum(Function(calc) calc.Area)
        End Get
    End Property
    Private ReadOnly Property AreaOpa As Double
        Get
            Return Prog.Strutture.Where(Function(x, i) Bcalc(i)).Sum(Function(calc) calc.AreaOpa)
        End Get
    End Property
    Private ReadOnly Property HtOpa As Double
        Get
            Return Prog.Strutture.Where(Function(x, i) Bcalc(i)).Sum(Function(calc) calc.HtOpa)
        End Get
    End Property
    Private ReadOnly Property HtFin As Double
        Get
            Return Prog.Strutture.Where(Function(x, i) Bcalc(i)).Sum(Function(calc) calc.HtFin)
        End Get
    End Property
    Private ReadOnly Property HtPon As Double
        Get
            Return Prog.Strutture.Where(Function(x, i) Bcalc(i)).Sum(Function(calc) calc.HtPon)
        End Get
    End Property
    Private ReadOnly Property HtPonTab As Double
        Get
            Return Prog.Strutture.Where(Function(x, i) Bcalc(i)).Sum(Function(calc) calc.HtPonTab)
        End Get
    End Property
    Private ReadOnly Property Ht As Double
        Get
            ' Total heat transfer of the group: the opaque, window and thermal-bridge
            ' contributions summed over the selected entries.
            Return HtOpa + HtFin + HtPon
        End Get
    End Property
    Private ReadOnly Property H1T As Double
        Get
            ' A zero total area, as with an empty selection, returns 0 instead of dividing by
            ' zero.
            If Area = 0 Then
                Return 0
            Else
                ' Area-weighted mean. For example, areas 10 and 30 with H1T 0.5 and 0.3 give (5 +
                ' 9) / 40 = 0.35.
                Return Prog.Strutture.Where(Function(x, i) Bcalc(i)).Sum(Function(calc) calc.H1T * calc.Area) / Area
            End If
        End Get
    End Property
    Private ReadOnly Property Uconfr As Double
        Get
            If AreaOpa = 0 Then
                Return 0
            Else
                ' Weighted by opaque area, as are Usc, Upt and UptLim, so a selection with no
                ' opaque area reports 0.
                Return Prog.Strutture.Where(Function(x, i) Bcalc(i)).Sum(Function(calc) calc.Uconfr * calc.AreaOpa) / AreaOpa
            End If
        End Get
    End Property
    Private ReadOnly Property Usc As Double
        Get
            If AreaOpa = 0 Then
                Return 0
            Else
                Return Prog.Strutture.Where(Function(x, i) Bcalc(i)).Sum(Function(calc) calc.Usc * calc.AreaOpa) / AreaOpa
            End If
        End Get
    End Property
    Private ReadOnly Property Upt As Double
        Get
            If AreaOpa = 0 Then
                Return 0
            Else
                Return Prog.Strutture.Where(Function(x, i) Bcalc(i)).Sum(Function(calc) calc.Upt * calc.AreaOpa) / AreaOpa
            End If
        End Get
    End Property
    Private ReadOnly Property H1Tlim As Double
        Get
            ' The limit depends only on the project-wide S/V ratio, not on which entries are
            ' selected.
            Return Prog.H1Tlim(Prog.RapportoSV())
        End Get
    End Property
    Private ReadOnly Property Ulim As Double
        Get
            ' Orient may be -1 here when the group is not oriented. Callers in ScriviRisultati
            ' show this limit only when BOrient is True.
            If BIso Then
                ' For example, a base limit of 0.30 becomes 0.39.
                Return 1.3 * Prog.Ulim(Orient)
            Else
                Return Prog.Ulim(Orient)
            End If
        End Get
    End Property
    Private ReadOnly Property Udetr As Double
        Get
            Return Prog.Udetr(Orient)
        End Get
    End Property
    Private ReadOnly Property UptLim As Double
        Get
            If AreaOpa = 0 Then
                Return 0
            Else
                Return Prog.Strutture.Where(Function(x, i) Bcalc(i)).Sum(Function(calc) calc.UptLim * calc.AreaOpa) / AreaOpa
            End If
        End Get
    End Property

    ''' <summary>
    ''' Fills row index of grd, which must already exist. Each checked cell's Tag holds 1 for pass,
    ''' 0 for fail (Convert.ToByte of a Boolean) or 2 when that check is switched off. Cells 5 to 7
    ''' are left untouched.
    ''' </summary>
    Public Sub ScriviRiga(ByRef grd As DataGridView, index As Integer)
        Dim r As DataGridViewRow = grd.Rows(index)
        r.HeaderCell.Value = (index + 1).ToString
        r.Cells(0).Value = Me.Descr
        r.Cells(1).Value = H1T
        ' H'T passes only when strictly below its limit, while the U checks below accept equality.
        r.Cells(1).Tag = If(Prog.BH1T, Convert.ToByte(H1T < H1Tlim), 2)
        r.Cells(2).Value = Usc
        r.Cells(2).Tag = If(Prog.BUsc, Convert.ToByte(Usc <= Ulim), 2)
        r.Cells(3).Value = Upt
        ' Picks the limit for Upt: UptLim when BptLim is set, otherwise Ulim when BUpt is set,
        ' otherwise no check (2).
        r.Cells(3).Tag = If(Prog.BptLim, Convert.ToByte(Upt <= UptLim), If(Prog.BUpt, Convert.ToByte(Upt <= Ulim), 2))
        r.Cells(4).Value = Uconfr
        ' Unlike the other columns, this comparison is not gated by a Prog flag, so it always
        ' yields 0 or 1.
        r.Cells(4).Tag = Convert.ToByte(Uconfr <= Udetr)
        r.Cells(8).Value = Me.bRel
        ' Moves the grid selection to the row just written.
        grd.CurrentCell = r.Cells(0)
    End Sub

    ''' <summary>
    ''' Adds a results table to sec with six columns: label, verdict, area, heat transfer, design
    ''' value and limit. The header row leaves column 0 empty. Each result row shows the limit and
    ''' verdict only when the matching Prog flag is set, and for the U rows also only when the group
    ''' is oriented. Otherwise the limit is "-" and the verdict code is 2.
    ''' </summary>
    Public Sub ScriviRisultati(sec As MigraDoc.DocumentObjectModel.Section)
        sec.AddParagraph(Descr, "Heading2")
        sec.AddParagraph("Risultati", "Heading3")
        Dim tbl As MigraDoc.DocumentObjectModel.Tables.Table = sec.AddTable
        tbl.Borders.Width = 1
        tbl.Rows.VerticalAlignment = MigraDoc.DocumentObjectModel.Tables.VerticalAlignment.Center

        tbl.AddColumn("3cm").Shading.Color = it.zenvozo.base.ZenvozoRtfRep.lightGray
        For i = 1 To 5
            tbl.AddColumn("2.8cm").Format.Alignment = MigraDoc.DocumentObjectModel.ParagraphAlignment.Center
        Next

        Dim r As MigraDoc.DocumentObjectModel.Tables.Row

        r = tbl.AddRow
        r.Shading.Color = it.zenvozo.base.ZenvozoRtfRep.lightGray
        r.Item(2).AddParagraph($"A{vbNewLine}[m²]")
        r.Item(3).AddParagraph($"H{vbNewLine}[W/K]")
        r.Item(4).AddParagraph($"Progetto{vbNewLine}[W/m²K]")
        r.Item(5).AddParagraph($"Limite{vbNewLine}[W/m²K]")

        r.Item(1).AddParagraph("Verifica")


        r = tbl.AddRow
        r.Item(0).AddParagraph("H'").AddFormattedText("T", "ped")
        r.Item(2).AddParagraph(Area.ToString("0.00"))
        r.Item(3).AddParagraph(Ht.ToString("0.00"))
        r.Item(4).AddParagraph(H1T.ToString("0.000")).Format.Font.Bold = True
        r.Item(5).AddParagraph(If(Prog.BH1T, H1Tlim.ToString("0.00"), "-"))
        ' SetComparisonResult turns the 0/1/2 code into a tuple. Item1 is the text, Item2 the
        ' colour and Item3 the font used to style the verdict cell.
        Dim tpl = it.zenvozo.base.ZenvozoRif.SetComparisonResult(If(Prog.BH1T, Convert.ToByte(H1T < H1Tlim), 2))
        r.Item(1).AddParagraph().AddFormattedText(tpl.Item1, New MigraDoc.DocumentObjectModel.Font(tpl.Item3.OriginalFontName) With {.Color = MigraDoc.DocumentObjectModel.Color.FromRgb(tpl.Item2.R, tpl.Item2.G, tpl.Item2.B)})

        ' Read once, because each BOrient access queries Prog.Strutture again.
        Dim bOrientato As Boolean = Me.BOrient

        r = tbl.AddRow
        r.Item(0).AddParagraph("U").AddFormattedText("sc", "ped")
        r.Item(2).AddParagraph(AreaOpa.ToString("0.00"))
        r.Item(3).AddParagraph(HtOpa.ToString("0.00"))
        r.Item(4).AddParagraph(Usc.ToString("0.000")).Format.Font.Bold = True
        r.Item(5).AddParagraph(If(bOrientato AndAlso Prog.BUsc, Ulim.ToString("0.00"), "-"))
        tpl = it.zenvozo.base.ZenvozoRif.SetComparisonResult(If(bOrientato AndAlso Prog.BUsc, Convert.ToByte(Usc <= Ulim), 2))
        r.Item(1).AddParagraph().AddFormattedText(tpl.Item1, New MigraDoc.DocumentObjectModel.Font(tpl.Item3.OriginalFontName) With {.Color = MigraDoc.DocumentObjectModel.Color.FromRgb(tpl.Item2.R, tpl.Item2.G, tpl.Item2.B)})
        r = tbl.AddRow
        r.Item(0).AddParagraph("U").AddFormattedText("m", "ped")
        r.Item(2).AddParagraph(AreaOpa.ToString("0.00"))
        ' The heat transfer shown for Um adds the tabulated thermal bridges to the opaque part,
        ' matching the per-entry Upt table.
        r.Item(3).AddParagraph((HtOpa + HtPonTab).ToString("0.00"))
        r.Item(4).AddParagraph(Upt.ToString("0.000")).Format.Font.Bold = True
        r.Item(5).AddParagraph(If(bOrientato AndAlso Prog.BptLim, UptLim.ToString("0.00"), If(bOrientato AndAlso Prog.BUpt, Ulim.ToString("0.00"), "-")))
        tpl = it.zenvozo.base.ZenvozoRif.SetComparisonResult(If(bOrientato AndAlso Prog.BptLim, Convert.ToByte(Upt <= UptLim), If(bOrientato AndAlso Prog.BUpt, Convert.ToByte(Upt <= Ulim), 2)))
        r.Item(1).AddParagraph().AddFormattedText(tpl.Item1, New MigraDoc.DocumentObjectModel.Font(tpl.Item3.OriginalFontName) With {.Color = MigraDoc.DocumentObjectModel.Color.FromRgb(tpl.Item2.R, tpl.Item2.G, tpl.Item2.B)})

        ' The bonus row appears only when Prog.Bdetr is set, and its limit comes from Udetr for
        ' the group's orientation.
        If Prog.Bdetr Then
            r = tbl.AddRow
            r.Item(0).AddParagraph("U").AddFormattedText("bonus", "ped")
            r.Item(2).AddParagraph(AreaOpa.ToString("0.00"))
            r.Item(3).AddParagraph(HtOpa.ToString("0.00"))
            r.Item(4).AddParagraph(Uconfr.ToString("0.000")).Format.Font.Bold = True
            r.Item(5).AddParagraph(If(bOrientato, Udetr.ToString("0.00"), "-"))
            tpl = it.zenvozo.base.ZenvozoRif.SetComparisonResult(If(bOrientato, Convert.ToByte(Uconfr <= Udetr), 2))
            r.Item(1).AddParagraph().AddFormattedText(tpl.Item1, New MigraDoc.DocumentObjectModel.Font(tpl.Item3.OriginalFontName) With {.Color = MigraDoc.DocumentObjectModel.Color.FromRgb(tpl.Item2.R, tpl.Item2.G, tpl.Item2.B)})
        End If

        ' With a single selected entry, the intermediate tables would only repeat the group
        ' values, so they are written only for two or more.
        If Bcalc.ToList.Where(Function(x) x).Count > 1 Then ScriviIntermedi(sec)
        sec.AddParagraph()
    End Sub

    ''' <summary>
    ''' Writes one table per coefficient, with a row for each selected entry in Prog.Strutture
    ''' order, and ends the section with a page break.
    ''' </summary>
    Private Sub ScriviIntermedi(sec As MigraDoc.DocumentObjectModel.Section)
        sec.AddParagraph()
        sec.AddParagraph("Risultati intermedi", "Heading3")
        ' Template holding the widths, borders and header row. It is never added to sec itself;
        ' only its clones are.
        Dim tblInt As New MigraDoc.DocumentObjectModel.Tables.Table
        tblInt.Borders.Width = 1
        tblInt.Rows.VerticalAlignment = MigraDoc.DocumentObjectModel.Tables.VerticalAlignment.Center
        tblInt.Format.Alignment = MigraDoc.DocumentObjectModel.ParagraphAlignment.Center
        tblInt.AddColumn("5.8cm").Shading.Color = it.zenvozo.base.ZenvozoRtfRep.lightGray

        For i = 1 To 4
            tblInt.AddColumn("2.8cm")
        Next
        tblInt.Columns(0).Format.Alignment = MigraDoc.DocumentObjectModel.ParagraphAlignment.Left

        tblInt.AddRow()
        tblInt.Rows(0).Shading.Color = it.zenvozo.base.ZenvozoRtfRep.lightGray
        tblInt(0, 1).AddParagraph($"A{vbNewLine}[m²]")
        tblInt(0, 2).AddParagraph($"H{vbNewLine}[W/K]")
        tblInt(0, 3).AddParagraph($"Progetto{vbNewLine}[W/m²K]")
        tblInt(0, 4).AddParagraph($"Limite{vbNewLine}[W/m²K]")

        ' Each clone starts from the same header row, so the data rows added below begin at row 1
        ' in every table.
        Dim tblH1T As MigraDoc.DocumentObjectModel.Tables.Table = tblInt.Clone
        Dim tblU As MigraDoc.DocumentObjectModel.Tables.Table = tblInt.Clone
        Dim tblUr As MigraDoc.DocumentObjectModel.Tables.Table = tblInt.Clone

        For i = 0 To Bcalc.Length - 1
            If Bcalc(i) Then
                With Prog.Strutture(i)
                    tblH1T.AddRow()
                    ' Rows.Count - 1 addresses the row that AddRow just appended.
                    tblH1T(tblH1T.Rows.Count - 1, 0).AddParagraph(.Descr)
                    tblH1T(tblH1T.Rows.Count - 1, 1).AddParagraph(.Area.ToString("0.00"))
                    tblH1T(tblH1T.Rows.Count - 1, 2).AddParagraph(.Ht.ToString("0.00"))
                    tblH1T(tblH1T.Rows.Count - 1, 3).AddParagraph(.H1T.ToString("0.000"))
                    tblH1T(tblH1T.Rows.Count - 1, 4).AddParagraph(If(Prog.BH1T, .H1Tlim.ToString("0.00"), "-"))

                    tblU.AddRow()
                    tblU(tblU.Rows.Count - 1, 0).AddParagraph(.Descr)
                    tblU(tblU.Rows.Count - 1, 1).AddParagraph(.AreaOpa.ToString("0.00"))
                    tblU(tblU.Rows.Count - 1, 2).AddParagraph((.HtOpa + .HtPonTab).ToString("0.00"))
                    tblU(tblU.Rows.Count - 1, 3).AddParagraph(.Upt.ToString("0.000"))
                    tblU(tblU.Rows.Count - 1, 4).AddParagraph(If(Prog.BptLim, .UptLim.ToString("0.00"), If(Prog.BUpt, .Ulim.ToString("0.00"), "-")))

                    tblUr.AddRow()
                    tblUr(tblUr.Rows.Count - 1, 0).AddParagraph(.Descr)
                    tblUr(tblUr.Rows.Count - 1, 1).AddParagraph(.AreaOpa.ToString("0.00"))
                    tblUr(tblUr.Rows.Count - 1, 2).AddParagraph(.HtOpa.ToString("0.00"))
                    tblUr(tblUr.Rows.Count - 1, 3).AddParagraph(.Uconfr.ToString("0.000"))
                    ' The per-entry bonus limit is printed even when the group has no single
                    ' orientation.
                    tblUr(tblUr.Rows.Count - 1, 4).AddParagraph(.Udetr.ToString("0.00"))
                End With
            End If
        Next
        sec.AddParagraph()
        sec.AddParagraph("Coefficiente H'", "Heading4").AddFormattedText("T", "ped")
        ' Clones again before adding, so the table inserted into the section is a separate copy of
        ' the one built here.
        sec.Add(tblH1T.Clone)
        sec.AddParagraph()
        sec.AddParagraph("Coefficiente U", "Heading4").AddFormattedText("m", "ped")
        sec.Add(tblU.Clone)

        If Prog.Bdetr Then
            sec.AddParagraph()
            sec.AddParagraph("Coefficiente U", "Heading4").AddFormattedText("bonus", "ped")
            sec.Add(tblUr.Clone)
        End If
        sec.AddParagraph()
        sec.AddPageBreak()

    End Sub

    ''' <summary>
    ''' Loads the group with the given ID. If no gruppi row matches, Descr, Bcalc and BIso keep
    ''' their previous values. Prog.Strutture must already be loaded, because BIso is derived from
    ''' it.
    ''' </summary>
    Public Sub Apri(cnn As OleDb.OleDbConnection, ID As Integer)
        Dim cmd As New OleDb.OleDbCommand(String.Format("SELECT * FROM gruppi WHERE IDgr={0}", ID), cnn)
        Dim r As OleDb.OleDbDataReader = cmd.ExecuteReader
        Try
            If r.HasRows Then
                r.Read()
                Me.Descr = r("descr").ToString
                ' Sizes Bcalc to exactly nrCalc slots (upper bound nrCalc - 1), matching the
                ' Length that Salva stores.
                ReDim Me.Bcalc(CInt(r("nrCalc")) - 1)
                ' The first reader must be closed before the same command runs a second query on
                ' the connection.
                r.Close()

                cmd.CommandText = String.Format("SELECT * FROM grCalc WHERE IDgr={0}", ID)
                r = cmd.ExecuteReader
                Do While r.Read
                    ' Each grCalc row marks one index as selected. An IDcalc outside 0 to nrCalc -
                    ' 1 throws.
                    Me.Bcalc(CInt(r("IDcalc"))) = True
                Loop
                r.Close()
                ' True only if every selected structure has BIso. With no selected entries, All
                ' returns True.
                Me.BIso = Me.Bcalc.Select(Function(value, index) New With {.Bcalc = value, .Struttura = Prog.Strutture(index)}).Where(Function(x) x.Bcalc).All(Function(x) x.Struttura.BIso)
            End If
        Finally
            ' Closed also when no row matches or a read fails, so the connection stays free.
            r.Close()
            cmd.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Same steps as the OleDb overload, using SQLite types, with the same rules on an empty result
    ''' and on index ranges.
    ''' </summary>
    Public Sub Apri(cnn As SQLite.SQLiteConnection, ID As Integer)
        Dim cmd As New SQLite.SQLiteCommand(String.Format("SELECT * FROM gruppi WHERE IDgr={0}", ID), cnn)
        Dim r As SQLite.SQLiteDataReader = cmd.ExecuteReader
        Try
            If r.HasRows Then
                r.Read()
                Me.Descr = r("descr").ToString
                ReDim Me.Bcalc(CInt(r("nrCalc")) - 1)
                r.Close()

                cmd.CommandText = String.Format("SELECT * FROM grCalc WHERE IDgr={0}", ID)
                r = cmd.ExecuteReader
                Do While r.Read
                    Me.Bcalc(CInt(r("IDcalc"))) = True
                Loop
                r.Close()
                Me.BIso = Me.Bcalc.Select(Function(value, index) New With {.Bcalc = value, .Struttura = Prog.Strutture(index)}).Where(Function(x) x.Bcalc).All(Function(x) x.Struttura.BIso)
            End If
        Finally
            ' Closed also when no row matches or a read fails, so the connection stays free.
            r.Close()
            cmd.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Writes the group row and one grCalc row per selected index. OleDb binds parameters by
    ''' position, so the order of the AddWithValue calls must follow the order of the columns in
    ''' each statement.
    ''' </summary>
    Public Sub Salva(cnn As OleDb.OleDbConnection, IDgr As Integer)
        Dim cmd As New OleDb.OleDbCommand("", cnn)
        cmd.CommandText = "INSERT INTO gruppi (IDgr, descr, nrCalc) VALUES (@IDgr, @descr, @nrCalc)"
        With cmd.Parameters
            .AddWithValue("@IDgr", IDgr)
            .AddWithValue("@descr", Me.Descr)
            ' Stores the array length, which Apri reads back as nrCalc to rebuild Bcalc with the
            ' same size.
            .AddWithValue("@nrCalc", Me.Bcalc.Length)
        End With
        cmd.ExecuteNonQuery()

        For i = 0 To Me.Bcalc.GetLength(0) - 1
            If Me.Bcalc(i) Then
                cmd.CommandText = "INSERT INTO grCalc (IDgr, IDcalc) VALUES (@IDgr, @IDcalc)"
                With cmd.Parameters
                    ' The command object is reused, so the previous parameters are cleared before
                    ' the two for this row are added.
                    .Clear()
                    .AddWithValue("@IDgr", IDgr)
                    .AddWithValue("@IDcalc", i)
                End With
                cmd.ExecuteNonQuery()
            End If
        Next
    End Sub
End Class
