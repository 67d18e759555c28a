' Holds one building structure as a list of opaque elements, transparent elements and thermal
' bridges, derives its heat-transfer figures, and writes them to a grid row, a MigraDoc report
' section and a database. Pareti, Finestre and Ponti filter Elementi by type on every read; the Ht
' sums, areas and coefficients build on those lists, with Btr as the correction factor. Limits and
' switches come from the shared Prog object, so Prog must be set up before any limit or check is
' read. The BIso setter also finds this instance in Prog.Strutture and updates the groups that
' include it. Apri fills a fresh instance from the calcoli row and then its calcElem rows, and
' Salva writes the same shape back.
Imports it.zenvozo.base

Public Class ClsCalcolo
    Inherits ClsStrutturaBase(Of ClsElementoOpaco, ClsElementoTrasparente, ClsPonteTermico)
    Private mDescr As String
    ''' <summary>
    ''' Defaults to 1; the report prints 1 as "Parete", 0 as "Copertura" and any other value as
    ''' "Pavimento", and Prog.Ulim and Prog.Udetr are indexed by it.
    ''' </summary>
    Private mOrient As Integer = 1
    ''' <summary>
    ''' 0 is printed as exterior, 1 to 12 as an unheated room and higher values as ground; changing
    ''' it through the property resets Btr.
    ''' </summary>
    Private mTipoAmbNrisc As Byte
    ''' <summary>
    ''' A stored 0 is read back as 1 by the Btr getter.
    ''' </summary>
    Private mBtr As Double = 1.0
    ''' <summary>
    ''' Only used by HtPonTab, and only when Prog.BptLim is off.
    ''' </summary>
    Private mBptSerr As Boolean = False
    ''' <summary>
    ''' When set, Ulim rises by 30%.
    ''' </summary>
    Private mbIso As Boolean
    ''' <summary>
    ''' Order matters: Salva numbers each element by its position plus one, and Apri appends rows in
    ''' IDelem order.
    ''' </summary>
    Public Elementi As New List(Of ClsElemento)

    ''' <summary>
    ''' Builds a detached copy with each element cloned; the copy is not added to Prog.Strutture or
    ''' any group.
    ''' </summary>
    Public Function Clone() As ClsCalcolo
        Dim risp As New ClsCalcolo
        With risp
            .Descr = Descr
            .Orient = Orient
            .TipoAmbNrisc = TipoAmbNrisc
            ' Must follow TipoAmbNrisc: that setter replaces Btr with the table value whenever the
            ' type changes, and this line restores the source's own Btr over it.
            .Btr = Btr
            ' The field, not the property: the copy is not yet in Prog.Strutture, so the setter
            ' would look up its groups with index -1.
            .mbIso = mbIso
            .BptSerr = BptSerr
            For Each elem As ClsElemento In Elementi
                .Elementi.Add(elem.Clone)
            Next

        End With
        Return risp
    End Function

    Public Property Descr As String
        Get
            Return mDescr
        End Get
        Set(value As String)
            mDescr = value
        End Set
    End Property
    Public Property Orient As Integer
        Get
            Return mOrient
        End Get
        Set(ByVal value As Integer)
            mOrient = value
        End Set
    End Property

    Public Property TipoAmbNrisc As Byte
        Get
            Return mTipoAmbNrisc
        End Get
        Set(value As Byte)
            ' Acts only on a real change, so assigning the same type again keeps a Btr that was
            ' edited by hand.
            If mTipoAmbNrisc <> value Then
                mTipoAmbNrisc = value
                ' Types 1 to Btr.Length map to table slot type-1, so type 3 reads
                ' ZenvozoCostanti.Btr(2); 0 or any type past the table gives 1.
                If mTipoAmbNrisc > 0 AndAlso mTipoAmbNrisc < ZenvozoCostanti.Btr.Length + 1 Then
                    Btr = ZenvozoCostanti.Btr(mTipoAmbNrisc - 1)
                Else
                    Btr = 1
                End If
            End If
        End Set
    End Property

    Public Property Btr As Double
        Get
            ' A zero factor would zero H1T, Usc and Upt, so 0 is reported as 1.
            If mBtr = 0 Then
                Return 1
            Else
                Return mBtr
            End If
        End Get
        Set(value As Double)
            mBtr = value
        End Set
    End Property
    Public Property BptSerr As Boolean
        Get
            Return mBptSerr
        End Get
        Set(ByVal value As Boolean)
            mBptSerr = value
        End Set
    End Property
    Public Property BIso As Boolean
        Get
            Return mbIso
        End Get
        Set(ByVal value As Boolean)
            ' Only a real change touches the groups. Bcalc of a group is indexed by structure
            ' position, so indice selects the groups that include this structure. Each such group
            ' gets BIso true only if every structure it includes has BIso; with Bcalc = {True,
            ' False, True}, structures 0 and 2 must both be true.
            If mbIso <> value Then
                mbIso = value
                Dim indice As Integer = Prog.Strutture.IndexOf(Me)
                For Each g As ClsGruppo In Prog.Gruppi.Where(Function(x) x.Bcalc(indice))
                    g.BIso = Enumerable.Range(0, g.Bcalc.Count).Where(Function(i) g.Bcalc(i)).All(Function(i) Prog.Strutture(i).BIso)

                Next
            End If
        End Set
    End Property
    Public Overrides ReadOnly Property Pareti As List(Of ClsElementoOpaco)
        Get
            ' ToList builds a new list on every call, so adding to or removing from the result
            ' leaves Elementi unchanged; changes go through Elementi.
            Return Elementi.OfType(Of ClsElementoOpaco).ToList()
        End Get
    End Property

    Public Overrides ReadOnly Property Finestre As List(Of ClsElementoTrasparente)
        Get
            Return Elementi.OfType(Of ClsElementoTrasparente).ToList()
        End Get
    End Property

    Public Overrides ReadOnly Property Ponti As List(Of ClsPonteTermico)
        Get
            Return Elementi.OfType(Of ClsPonteTermico).ToList()
        End Get
    End Property
    ''' <summary>
    ''' Largest Ht over all elements of any type, 0 when there are none; the report scales its bars
    ''' against it.
    ''' </summary>
    Public Overrides ReadOnly Property Lmax() As Double
        Get
            Return Elementi.Select(Function(x) x.Ht).DefaultIfEmpty(0).Max()
        End Get
    End Property
    Public ReadOnly Property AreaOpa As Double
        Get
            Return Pareti.Sum(Function(pa) pa.A)
        End Get
    End Property
    Private ReadOnly Property AreaFin As Double
        Get
            ' Each window entry counts Nr times: Aw 1.5 and Nr 4 give 6 m².
            Return Finestre.Sum(Function(fi) fi.Aw * fi.Nr)
        End Get
    End Property
    Public ReadOnly Property Area As Double
        Get
            ' Opaque plus window area; the divisor of H1T.
            Return AreaOpa + AreaFin
        End Get
    End Property

    Public Overrides ReadOnly Property HtOpa As Double
        Get
            Return Pareti.Sum(Function(pa) pa.Ht)
        End Get
    End Property
    Public Overrides ReadOnly Property HtFin As Double
        Get
            Return Finestre.Sum(Function(fi) fi.Ht)
        End Get
    End Property
    Public Overrides ReadOnly Property HtPon As Double
        Get
            Return Ponti.Sum(Function(po) po.Ht)
        End Get
    End Property
    ReadOnly Property HtPonTab As Double
        Get
            If Prog.BptLim Then
                ' Only bridges whose Cat is a known category, with BposIso of at least 0 and a
                ' PsiLim value, count here. UptLim uses the same filter, so Upt and its limit
                ' cover the same bridges.
                Return Ponti.Where(Function(po) ZenvozoStringhe.categoriePonti.ContainsKey(po.Cat) AndAlso po.BposIso >= 0 AndAlso po.PsiLim.HasValue).Sum(Function(po) po.Ht)
            ElseIf mBptSerr Then
                ' Bridges marked Bserr are left out only when this structure's flag is on.
                Return Ponti.Where(Function(po) Not po.Bserr).Sum(Function(po) po.Ht)
            Else
                ' Neither option is active, so every bridge counts.
                Return Ponti.Sum(Function(po) po.Ht)
            End If
        End Get
    End Property
    Public Overrides ReadOnly Property Ht As Double
        Get
            ' Unfiltered total of all three kinds; Salva stores this as HT.
            Return HtOpa + HtFin + HtPon
        End Get
    End Property

    Public ReadOnly Property H1T As Double
        Get
            ' A structure with no area reports 0 instead of dividing by zero.
            If Area = 0 Then
                Return 0
            Else
                ' Example: Ht 50, Btr 0.8 and Area 40 give 1.0.
                Return Ht * Btr / Area
            End If
        End Get
    End Property
    ''' <summary>
    ''' Opaque transmittance alone, with no Btr and no bridges; ScriviRiga checks it against Udetr.
    ''' </summary>
    Public ReadOnly Property Uconfr As Double
        Get
            If AreaOpa = 0 Then
                Return 0
            Else
                Return HtOpa / AreaOpa
            End If
        End Get
    End Property
    Public ReadOnly Property Usc As Double
        Get
            ' Example: Uconfr 0.5 and Btr 0.8 give 0.4.
            Return Uconfr * Btr
        End Get
    End Property

    ''' <summary>
    ''' Adds the bridges chosen by HtPonTab, but divides by opaque area only, leaving window area
    ''' out. Salva stores it as Um.
    ''' </summary>
    Public ReadOnly Property Upt As Double
        Get
            If AreaOpa = 0 Then
                Return 0
            Else
                ' Example: HtOpa 20, HtPonTab 4, AreaOpa 40 and Btr 1 give 0.6.
                Return Btr * (HtOpa + HtPonTab) / AreaOpa
            End If
        End Get
    End Property

    ReadOnly Property H1Tlim As Double
        Get
            ' Depends only on the project's surface-to-volume ratio, so it is the same for every
            ' structure.
            Return Prog.H1Tlim(Prog.RapportoSV())
        End Get
    End Property
    Public ReadOnly Property Ulim As Double
        Get
            If BIso Then
                ' Example: a project limit of 0.30 becomes 0.39.
                Return 1.3 * Prog.Ulim(Orient)
            Else
                Return Prog.Ulim(Orient)
            End If
        End Get
    End Property
    Public ReadOnly Property Udetr As Double
        Get
            Return Prog.Udetr(Orient)
        End Get
    End Property

    ''' <summary>
    ''' Area-weighted limit: the plain Prog.Ulim for this orientation, without the BIso increase
    ''' that Ulim applies, plus PsiLim·L of each qualifying bridge, divided by opaque area.
    ''' </summary>
    Public ReadOnly Property UptLim As Double
        Get
            If AreaOpa = 0 Then
                ' With no opaque area the weighting is undefined, so the plain limit is returned.
                Return Prog.Ulim(mOrient)
            Else
                Dim sommaHptLim As Double = Ponti.Where(Function(po) ZenvozoStringhe.categoriePonti.ContainsKey(po.Cat) AndAlso po.BposIso >= 0 AndAlso po.PsiLim.HasValue).Sum(Function(po) po.PsiLim.Value * po.L)
                ' Example: AreaOpa 40, limit 0.3 and bridge sum 2 give (12 + 2) / 40 = 0.35.
                Return (AreaOpa * Prog.Ulim(mOrient) + sommaHptLim) / AreaOpa
            End If
        End Get
    End Property

    ''' <summary>
    ''' Fills an existing grid row at index. Each checked cell's Tag is 1 when the check passes, 0
    ''' when it fails and 2 when the project has that check switched off; Convert.ToByte turns True
    ''' into 1 and False into 0.
    ''' </summary>
    Sub ScriviRiga(ByRef grd As DataGridView, index As Integer)
        With grd.Rows(index)
            .HeaderCell.Value = (index + 1).ToString
            .Cells(0).Value = Descr
            .Cells(1).Value = H1T
            ' H1T must be strictly below its limit, while the other checks accept equality.
            .Cells(1).Tag = If(Prog.BH1T, Convert.ToByte(H1T < H1Tlim), 2)
            .Cells(2).Value = Usc
            .Cells(2).Tag = If(Prog.BUsc, Convert.ToByte(Usc <= Ulim), 2)
            .Cells(3).Value = Upt
            ' With bridge limits on, Upt is checked against UptLim; otherwise, if BUpt is on,
            ' against Ulim; otherwise the check is off.
            .Cells(3).Tag = If(Prog.BptLim, Convert.ToByte(Upt <= UptLim), If(Prog.BUpt, Convert.ToByte(Upt <= Ulim), 2))
            .Cells(4).Value = Uconfr
            ' This check has no project switch and always yields 0 or 1.
            .Cells(4).Tag = Convert.ToByte(Uconfr <= Udetr)
            ' Moves the grid's current cell to this row.
            grd.CurrentCell = .Cells(0)
        End With
    End Sub

    ''' <summary>
    ''' Appends a heading and a summary table, then one table for each element kind that has
    ''' entries, then the ScriviHT output, and ends with a page break.
    ''' </summary>
    Sub ScriviStruttura(ByVal sec As MigraDoc.DocumentObjectModel.Section)
        sec.AddParagraph(String.Format("Struttura: {0}", Descr), "Heading2")
        Dim tab As MigraDoc.DocumentObjectModel.Tables.Table

        tab = sec.AddTable()
        tab.Borders.Width = 1
        tab.Rows.VerticalAlignment = MigraDoc.DocumentObjectModel.Tables.VerticalAlignment.Center
        tab.AddColumn("5.8cm").Shading.Color = ZenvozoRtfRep.lightGray
        tab.AddColumn("11.2cm").Format.Alignment = MigraDoc.DocumentObjectModel.ParagraphAlignment.Center

        With tab.AddRow()
            .Cells(0).AddParagraph("Tipo")
            .Cells(1).AddParagraph(If(Orient = 1, "Parete", If(Orient = 0, "Copertura", "Pavimento")))
        End With
        With tab.AddRow()
            .Cells(0).AddParagraph("Struttura verso")
            ' Same thresholds as the field: 0, 1 to 12, and above 12.
            .Cells(1).AddParagraph(If(TipoAmbNrisc = 0, "Esterno", If(TipoAmbNrisc <= 12, "Ambiente non riscaldato", "Terreno")))
        End With
        ' The type and Btr rows appear only for structures not facing the exterior. The type text
        ' is indexed by the raw type, unlike the Btr table, which uses type-1.
        If TipoAmbNrisc > 0 Then
            With tab.AddRow()
                .Cells(0).AddParagraph(String.Format("Tipo di {0}", If(TipoAmbNrisc <= 12, "ambiente non riscaldato", "terreno")))
                .Cells(1).AddParagraph(ZenvozoStringhe.TipoAmbNrisc(TipoAmbNrisc))
            End With
            With tab.AddRow()
                Dim par = .Cells(0).AddParagraph
                With par
                    .AddText("Fattore di correzione b")
                    .AddFormattedText("tr", "ped")
                    .AddText(" [-]")
                End With
                ' Btr is shown with one decimal only.
                .Cells(1).AddParagraph(Btr.ToString("0.0"))
            End With
        End If
        ' The 30% row appears only for the Coibent intervention type.
        If Prog.TipoInterv = ClsProg.TipoIntervento.Coibent Then
            With tab.AddRow()
                Dim par = .Cells(0).AddParagraph
                With par
                    .AddText("Aumento di U")
                    .AddFormattedText("lim", "ped")
                    .AddText(" del 30%")
                End With
                .Cells(1).AddParagraph(If(BIso, "Sì", "No"))
            End With
        End If
        Dim cel As MigraDoc.DocumentObjectModel.Tables.Cell
        Dim elop As ClsElementoOpaco
        ' The table is skipped when there are no opaque elements. The H column draws a bar with
        ' the value over it.
        If Pareti.Any Then
            sec.AddParagraph()
            tab = sec.AddTable()
            tab.Borders.Width = 1
            tab.Rows.VerticalAlignment = MigraDoc.DocumentObjectModel.Tables.VerticalAlignment.Center
            tab.Rows.Height = "0.4cm"
            tab.TopPadding = "0.05cm"
            tab.AddColumn("8cm")
            tab.Columns(0).Shading.Color = ZenvozoRtfRep.lightGray
            tab.Columns(0).Format.Alignment = MigraDoc.DocumentObjectModel.ParagraphAlignment.Left
            tab.AddColumn("3cm").Format.Alignment = MigraDoc.DocumentObjectModel.ParagraphAlignment.Right
            tab.AddColumn("3cm").Format.Alignment = MigraDoc.DocumentObjectModel.ParagraphAlignment.Right
            tab.AddColumn("3cm").Format.Alignment = MigraDoc.DocumentObjectModel.ParagraphAlignment.Right
            With tab.AddRow()
                .Shading.Color = ZenvozoRtfRep.lightGray
                .Format.Alignment = MigraDoc.DocumentObjectModel.ParagraphAlignment.Center
                .Cells(0).AddParagraph(String.Format("Elementi{0}opachi", vbNewLine))
                .Cells(1).AddParagraph(String.Format("A{0}[m²]", vbNewLine))
                .Cells(2).AddParagraph(String.Format("U{0}[W/m²K]", vbNewLine))
                .Cells(3).AddParagraph(String.Format("H{0}[W/K]", vbNewLine))
            End With
            For Each elop In Pareti
                With tab.AddRow()
                    .Cells(0).AddParagraph(elop.Descr)
                    .Cells(1).AddParagraph(elop.A.ToString("0.00"))
                    .Cells(2).AddParagraph(elop.U.ToString("0.000"))
                    cel = .Cells(3)
                    ' Lmax is at least this element's Ht, so for a positive Ht the divisor is
                    ' positive and the bar is at most 2.75 cm wide. Ht 5 with Lmax 20 gives 0.6875
                    ' cm. A zero Ht draws no bar.
                    If elop.Ht > 0 Then
                        With cel.Elements.AddTextFrame()
                            .Width = MigraDoc.DocumentObjectModel.Unit.FromCentimeter(elop.Ht / Lmax * 2.75)
                            .Height = "0.34cm"
                            .Top = "0.025cm"
                            .WrapFormat.Style = MigraDoc.DocumentObjectModel.Shapes.WrapStyle.Through
                            .Left = MigraDoc.DocumentObjectModel.Shapes.ShapePosition.Left
                            .RelativeHorizontal = MigraDoc.DocumentObjectModel.Shapes.RelativeHorizontal.Column
                            .RelativeVertical = MigraDoc.DocumentObjectModel.Shapes.RelativeVertical.Line
                            .LineFormat.Width = "0.75pt"
                            .FillFormat.Color = New MigraDoc.DocumentObjectModel.Color(elop.ColoreZENVOZO.R, elop.ColoreZENVOZO.G, elop.ColoreZENVOZO.B)
                            .LineFormat.Color = MigraDoc.DocumentObjectModel.Colors.Black
                        End With
                    End If
                    ' A borderless, unfilled frame as wide as the full bar, with the value aligned
                    ' right. Through wrapping lets it overlay the bar in the same cell.
                    With cel.Elements.AddTextFrame()
                        .Width = "2.75cm"
                        .Height = "0.40cm"
                        .WrapFormat.Style = MigraDoc.DocumentObjectModel.Shapes.WrapStyle.Through
                        .Left = MigraDoc.DocumentObjectModel.Shapes.ShapePosition.Left
                        .RelativeHorizontal = MigraDoc.DocumentObjectModel.Shapes.RelativeHorizontal.Column
                        .RelativeVertical = MigraDoc.DocumentObjectModel.Shapes.RelativeVertical.Line
                        .LineFormat.Visible = False
                        .FillFormat.Visible = False
                        .AddParagraph(elop.Ht.ToString("0.00")).Format.Alignment = MigraDoc.DocumentObjectModel.ParagraphAlignment.Right
                    End With
                End With

            Next
        End If

        ' Window rows show Aw and Nr separately; AreaFin multiplies them.
        If Finestre.Any Then
            sec.AddParagraph()
            tab = sec.AddTable()
            Dim elotr As ClsElementoTrasparente
            tab.Borders.Width = 1
            tab.Rows.VerticalAlignment = MigraDoc.DocumentObjectModel.Tables.VerticalAlignment.Center
            tab.Rows.Height = "0.4cm"
            tab.TopPadding = "0.05cm"
            tab.AddColumn("8cm")
            tab.Columns(0).Shading.Color = ZenvozoRtfRep.lightGray
            tab.Columns(0).Format.Alignment = MigraDoc.DocumentObjectModel.ParagraphAlignment.Left
            tab.AddColumn("2cm").Format.Alignment = MigraDoc.DocumentObjectModel.ParagraphAlignment.Right
            tab.AddColumn("2cm").Format.Alignment = MigraDoc.DocumentObjectModel.ParagraphAlignment.Right
            tab.AddColumn("2cm").Format.Alignment = MigraDoc.DocumentObjectModel.ParagraphAlignment.Right
            tab.AddColumn("3cm").Format.Alignment = MigraDoc.DocumentObjectModel.ParagraphAlignment.Right
            With tab.AddRow()
                .Shading.Color = ZenvozoRtfRep.lightGray
                .Format.Alignment = MigraDoc.DocumentObjectModel.ParagraphAlignment.Center
                .Cells(0).AddParagraph(String.Format("Elementi{0}trasparenti", vbNewLine))
                With .Cells(1).AddParagraph("A")
                    .AddFormattedText("w", "ped")
                    .AddText(String.Format("{0}[m²]", vbNewLine))
                End With
                With .Cells(2).AddParagraph("U")
                    .AddFormattedText("w", "ped")
                    .AddText(String.Format("{0}[W/m²K]", vbNewLine))
                End With
                .Cells(3).AddParagraph(String.Format("Nr{0}[-]", vbNewLine))
                .Cells(4).AddParagraph(String.Format("H{0}[W/K]", vbNewLine))
            End With
            For Each elotr In Finestre
                With tab.AddRow()
                    .Cells(0).AddParagraph(elotr.Descr)
                    .Cells(1).AddParagraph(elotr.Aw.ToString("0.00"))
                    .Cells(2).AddParagraph(elotr.Uw.ToString("0.000"))
                    .Cells(3).AddParagraph(elotr.Nr.ToString("0"))
                    cel = .Cells(4)
                    ' Same bar-and-value cell as for opaque elements.
                    If elotr.Ht > 0 Then
                        With cel.Elements.AddTextFrame()
                            .Width = MigraDoc.DocumentObjectModel.Unit.FromCentimeter(elotr.Ht / Lmax * 2.75)
                            .Height = "0.34cm"
                            .Top = "0.025cm"
                            .WrapFormat.Style = MigraDoc.DocumentObjectModel.Shapes.WrapStyle.Through
                            .Left = MigraDoc.DocumentObjectModel.Shapes.ShapePosition.Left
                            .RelativeHorizontal = MigraDoc.DocumentObjectModel.Shapes.RelativeHorizontal.Column
                            .RelativeVertical = MigraDoc.DocumentObjectModel.Shapes.RelativeVertical.Line
                            .LineFormat.Width = "0.75pt"
                            .FillFormat.Color = New MigraDoc.DocumentObjectModel.Color(elotr.ColoreZENVOZO.R, elotr.ColoreZENVOZO.G, elotr.ColoreZENVOZO.B)
                            .LineFormat.Color = MigraDoc.DocumentObjectModel.Colors.Black
                        End With
                    End If
                    With cel.Elements.AddTextFrame()
                        .Width = "2.75cm"
                        .Height = "0.40cm"
                        .WrapFormat.Style = MigraDoc.DocumentObjectModel.Shapes.WrapStyle.Through
                        .Left = MigraDoc.DocumentObjectModel.Shapes.ShapePosition.Left
                        .RelativeHorizontal = MigraDoc.DocumentObjectModel.Shapes.RelativeHorizontal.Column
                        .RelativeVertical = MigraDoc.DocumentObjectModel.Shapes.RelativeVertical.Line
                        .LineFormat.Visible = False
                        .FillFormat.Visible = False
                        .AddParagraph(elotr.Ht.ToString("0.00")).Format.Alignment = MigraDoc.DocumentObjectModel.ParagraphAlignment.Right
                    End With
                End With

            Next
        End If ' Finestre.Any
        ' Bridge rows show Lungh and a Psi value; the bridge limit code above uses L instead.
        If Ponti.Any Then
            sec.AddParagraph()
            tab = sec.AddTable()
            Dim elopo As ClsPonteTermico
            tab.Borders.Width = 1
            tab.Rows.VerticalAlignment = MigraDoc.DocumentObjectModel.Tables.VerticalAlignment.Center
            tab.Rows.Height = "0.4cm"
            tab.TopPadding = "0.05cm"
            tab.AddColumn("8cm")
            tab.Columns(0).Shading.Color = ZenvozoRtfRep.lightGray
            tab.Columns(0).Format.Alignment = MigraDoc.DocumentObjectModel.ParagraphAlignment.Left
            tab.AddColumn("2cm").Format.Alignment = MigraDoc.DocumentObjectModel.ParagraphAlignment.Right
            tab.AddColumn("2cm").Format.Alignment = MigraDoc.DocumentObjectModel.ParagraphAlignment.Right
            tab.AddColumn("2cm").Format.Alignment = MigraDoc.DocumentObjectModel.ParagraphAlignment.Right
            tab.AddColumn("3cm").Format.Alignment = MigraDoc.DocumentObjectModel.ParagraphAlignment.Right
            With tab.AddRow()
                .Shading.Color = ZenvozoRtfRep.lightGray
                .Format.Alignment = MigraDoc.DocumentObjectModel.ParagraphAlignment.Center
                .Cells(0).AddParagraph(String.Format("Ponti{0}termici", vbNewLine))
                .Cells(1).AddParagraph(String.Format("L{0}[m]", vbNewLine))
                With .Cells(2).AddParagraph()
                    .AddFormattedText("Y", "sym")
                    .AddText(String.Format("{0}[W/mK]", vbNewLine))
                End With
                With .Cells(3).AddParagraph("%")
                    .AddFormattedText("F", "sym")
                    .AddFormattedText("PT", "ped")
                    .AddText(String.Format("{0}[%]", vbNewLine))
                End With
                .Cells(4).AddParagraph(String.Format("H{0}[W/K]", vbNewLine))
            End With
            For Each elopo In Ponti
                With tab.AddRow()
                    .Cells(0).AddParagraph(elopo.Descr)
                    .Cells(1).AddParagraph(elopo.Lungh.ToString("0.00"))
                    ' Prog.BmisInt picks which Psi value is printed; the header is the same either
                    ' way.
                    .Cells(2).AddParagraph(If(Prog.BmisInt, elopo.PsiI, elopo.PsiE).ToString("0.000"))
                    ' Perc is a fraction printed as a whole percent: 0.15 prints as "15".
                    .Cells(3).AddParagraph((elopo.Perc * 100.0).ToString("0"))
                    cel = .Cells(4)
                    ' Same bar-and-value cell as for the other element kinds.
                    If elopo.Ht > 0 Then
                        With cel.Elements.AddTextFrame()
                            .Width = MigraDoc.DocumentObjectModel.Unit.FromCentimeter(elopo.Ht / Lmax * 2.75)
                            .Height = "0.34cm"
                            .Top = "0.025cm"
                            .WrapFormat.Style = MigraDoc.DocumentObjectModel.Shapes.WrapStyle.Through
                            .Left = MigraDoc.DocumentObjectModel.Shapes.ShapePosition.Left
                            .RelativeHorizontal = MigraDoc.DocumentObjectModel.Shapes.RelativeHorizontal.Column
                            .RelativeVertical = MigraDoc.DocumentObjectModel.Shapes.RelativeVertical.Line
                            .LineFormat.Width = "0.75pt"
                            .FillFormat.Color = New MigraDoc.DocumentObjectModel.Color(elopo.ColoreZENVOZO.R, elopo.ColoreZENVOZO.G, elopo.ColoreZENVOZO.B)
                            .LineFormat.Color = MigraDoc.DocumentObjectModel.Colors.Black
                        End With
                    End If
                    With cel.Elements.AddTextFrame()
                        .Width = "2.75cm"
                        .Height = "0.40cm"
                        .WrapFormat.Style = MigraDoc.DocumentObjectModel.Shapes.WrapStyle.Through
                        .Left = MigraDoc.DocumentObjectModel.Shapes.ShapePosition.Left
                        .RelativeHorizontal = MigraDoc.DocumentObjectModel.Shapes.RelativeHorizontal.Column
                        .RelativeVertical = MigraDoc.DocumentObjectModel.Shapes.RelativeVertical.Line
                        .LineFormat.Visible = False
                        .FillFormat.Visible = False
                        .AddParagraph(elopo.Ht.ToString("0.00")).Format.Alignment = MigraDoc.DocumentObjectModel.ParagraphAlignment.Right
                    End With
                End With

            Next
        End If ' ponti.any

        sec.AddParagraph()
        ' Goes after all element tables and before the page break, so each structure's section
        ' closes with it.
        ScriviHT(sec)
        sec.AddPageBreak()

    End Sub
#Region "gestione db"


    ''' <summary>
    ''' Inserts one calcoli row under IDcalc, then has each element save itself with its 1-based
    ''' position in Elementi.
    ''' </summary>
    Sub Salva(ByVal cnn As OleDb.OleDbConnection, ByVal IDcalc As Integer)
        Dim cmd As New OleDb.OleDbCommand("", cnn)
        cmd.CommandText = "INSERT INTO calcoli (IDcalc, descr, HT, Um, orient, tipoAmbNrisc, Btr, BptSerr, bIso) VALUES (@IDcalc, @descr, @HT, @Um, @orient, @tipoAmbNrisc, @Btr, @BptSerr, @bIso)"
        ' OleDb binds parameters by position, not by name, so these calls must stay in the same
        ' order as the VALUES list.
        With cmd.Parameters
            .AddWithValue("@IDcalc", IDcalc)
            .AddWithValue("@descr", Descr)
            ' HT and Um are computed on save; Apri does not read them back, since they follow from
            ' the elements.
            .AddWithValue("@HT", Ht)
            .AddWithValue("@Um", Upt)
            .AddWithValue("@orient", Orient)
            .AddWithValue("@tipoAmbNrisc", TipoAmbNrisc)
            .AddWithValue("@Btr", Btr)
            .AddWithValue("@BptSerr", BptSerr)
            .AddWithValue("@bIso", BIso)
        End With
        cmd.ExecuteNonQuery()
        For Each el As ClsElemento In Elementi
            el.Salva(cnn, IDcalc, Elementi.IndexOf(el) + 1)
        Next
    End Sub

    ''' <summary>
    ''' Carica parametri da datareader
    ''' </summary>
    Private Sub Apri(ByVal DR As IDataReader)
        Descr = DR!descr.ToString
        ' Each Try leaves defaults on a failed read. A failure in the second block also skips the
        ' reads after it in that block.
        Try
            Orient = CByte(DR!orient)
        Catch
        End Try
        Try
            ' The type must be set before Btr, because changing the type replaces Btr with the
            ' table value; the stored Btr then overrides it.
            TipoAmbNrisc = CByte(DR!tipoAmbNrisc)
            Btr = CDbl(DR!Btr)
            BptSerr = Convert.ToBoolean(DR!BptSerr)
        Catch
        End Try
        Try
            ' Goes through the property, so a change also updates the groups in Prog.
            BIso = Convert.ToBoolean(DR!bIso)
        Catch

        End Try
    End Sub
    ''' <summary>
    ''' Loads the calcoli row for ID, then appends one element for each calcElem row. Elements are
    ''' added to whatever Elementi already holds, so this is meant for a fresh instance.
    ''' </summary>
    Sub Apri(ByVal cnn As OleDb.OleDbConnection, ByVal ID As Integer)
        Dim sel = String.Format("SELECT * FROM calcoli WHERE IDcalc={0}", ID)

        Dim cmd As New OleDb.OleDbCommand(sel, cnn)
        Dim DR As OleDb.OleDbDataReader
        DR = cmd.ExecuteReader
        Try
            DR.Read()
            Apri(DR)
            DR.Close()
            ' The same command object is reused for the element query once the first reader is
            ' closed.
            sel = $"SELECT * FROM calcElem WHERE IDcalc={ID} ORDER BY IDelem"
            cmd.CommandText = sel
            DR = cmd.ExecuteReader
            Do While DR.Read
                ' The tipo column selects the factory entry that creates the element; the element
                ' then reads its own fields from the same row.
                Dim el As ClsElemento = factory(CInt(DR!tipo)).Invoke()
                el.Apri(DR)
                Elementi.Add(el)
            Loop
        Finally
            ' A missing row or an element that fails to load still closes the reader.
            DR.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Same sequence as the OleDb overload, using SQLite connection, command and reader types.
    ''' </summary>
    Sub Apri(ByVal cnn As SQLite.SQLiteConnection, ByVal ID As Integer)
        Dim sel = String.Format("SELECT * FROM calcoli WHERE IDcalc={0}", ID)


        Dim cmd As New SQLite.SQLiteCommand(sel, cnn)
        Dim DR As SQLite.SQLiteDataReader
        DR = cmd.ExecuteReader
        Try
            DR.Read()
            Apri(DR)
            DR.Close()
            sel = $"SELECT * FROM calcElem WHERE IDcalc={ID} ORDER BY IDelem"
            cmd.CommandText = sel
            DR = cmd.ExecuteReader
            Do While DR.Read
                ' The tipo column selects the factory entry that creates the element; the element
                ' then reads its own fields from the same row.
                Dim el As ClsElemento = factory(CInt(DR!tipo)).Invoke()
                el.Apri(DR)
                Elementi.Add(el)
            Loop
        Finally
            ' A missing row or an element that fails to load still closes the reader.
            DR.Close()
        End Try
    End Sub


#End Region

End Class
