Imports System.Data.SQLite
Imports System.IO
Imports it.zenvozo.base

' Importazione nella libreria del progetto dai cataloghi (tabelle pareti, finestre, ponti) con la
' schermata Elementi disperdenti: LoadDgv riempie la griglia di importazione, Importa prende le
' righe spuntate.
Public Class FrmElementiTest

    ''' <summary>
    ''' Catalogo SQLite con le tre tabelle in una cartella temporanea.
    ''' </summary>
    Private Shared Function Catalogo() As String
        ' A GUID in the file name gives each call its own database, so tests never share or
        ' overwrite a catalog.
        Dim file = Path.Combine(Path.GetTempPath, $"catalogo-{Guid.NewGuid:N}.db")
        Using cnn As New SQLiteConnection(ZenvozoIO.StringaConn(ZenvozoIO.TipoConn.Locale_SQLite, file, ""))
            cnn.Open()
            Using cmd = cnn.CreateCommand
                ' All three tables are created and filled by one command; pareti uses the
                ' orientation codes 0, 3, -1, -2 and 1, and the opaque test checks how the first
                ' four are translated.
                cmd.CommandText = "
                    CREATE TABLE pareti (IDpar INTEGER PRIMARY KEY, descr TEXT, orient INTEGER, U REAL, Yie REAL);
                    INSERT INTO pareti VALUES (1, 'Copertura in legno', 0, 0.24, 0.12), (2, 'Parete nord', 3, 0.3, 0.05),
                        (3, 'Solaio su garage', -1, 0.28, 0.02), (4, 'Solaio interpiano', -2, 0.8, 0.3), (5, 'Parete est', 1, 0.35, 0.04);
                    CREATE TABLE finestre (IDfin INTEGER PRIMARY KEY, descr TEXT, U REAL, area REAL);
                    INSERT INTO finestre VALUES (1, 'Finestra 120x140', 1.3, 1.68), (2, 'Portafinestra', 1.4, 2.2), (3, 'Lucernario', 1.1, 0.8);
                    CREATE TABLE ponti (IDponte INTEGER PRIMARY KEY, descr TEXT, PsiInt REAL, PsiEst REAL);
                    INSERT INTO ponti VALUES (1, 'Angolo', 0.05, -0.08), (2, 'Balcone', 0.4, 0.45);"
                cmd.ExecuteNonQuery()
            End Using
        End Using
        ' Callers delete the returned file once the form has been closed.
        Return file
    End Function

    Private Shared Function GrigliaImp(frm As Form) As DataGridView
        ' Nested controls are searched too, and the first grdImp found is taken.
        Return DirectCast(frm.Controls.Find("grdImp", True)(0), DataGridView)
    End Function

    Private Shared Function Visibili(grd As DataGridView) As Boolean()
        ' Gives one flag per column, in column-collection order, to compare with the expected
        ' layout of each catalog kind.
        Return grd.Columns.Cast(Of DataGridViewColumn).Select(Function(c) c.Visible).ToArray
    End Function

    <Fact>
    Public Sub ImportaOpachiTraducendoLOrientamento()
        Dim prog As New ClsProgEureka
        ZenvozoIO.Prog = prog
        Dim cat = Catalogo()
        Using frm As New FrmElementi
            frm.Show()
            ' Kind 1 loads the pareti table, with four visible columns and the fifth hidden.
            frm.CaricaCatalogo(1, cat)
            Dim grd = GrigliaImp(frm)
            Assert.Equal({True, True, True, True, False}, Visibili(grd))
            Assert.Equal(5, grd.Rows.Count)
            Dim dt = DirectCast(grd.DataSource, DataTable)
            ' Ticking rows 0 to 3 in the bound DataTable selects every wall except "Parete est".
            For i = 0 To 3
                dt.Rows(i)("chk") = True
            Next
            ' The import clears the ticks, so the repeated call below checks that no duplicates
            ' reach ElementiOpachi.
            frm.ImportaSelezionati()
            ' la spunta si toglie: un secondo clic non aggiunge altro
            frm.ImportaSelezionati()
            ' Closing the MDI parent disposes the default main window, which later tests want new.
            Chiudi(frm.MdiParent)
        End Using
        ' The temporary catalog is removed only after the form has been closed.
        File.Delete(cat)

        ' The checks read the project object held from before the form closed.
        Dim el = prog.ElementiOpachi
        Assert.Equal({"Copertura in legno", "Parete nord", "Solaio su garage", "Solaio interpiano"}, el.Select(Function(x) x.Descr))
        ' codici del catalogo 0, 3, -1, -2 -> 0 copertura, 1 parete, 2 pavimento, 3 interno
        Assert.Equal({0, 1, 2, 3}, el.Select(Function(x) x.Orient))
        Assert.Equal({"Solaio copertura", "Parete verticale", "Solaio pavimento", "Solaio interno"}, el.Select(Function(x) x.OrientDescr))
        Assert.Equal({0.24, 0.3, 0.28, 0.8}, el.Select(Function(x) x.U))
        ' Yie is checked only on the first element, 0.12 from its catalog row.
        Assert.Equal(0.12, el(0).Yie)
    End Sub

    <Fact>
    Public Sub ImportaTrasparentiDopoUnAltroCatalogo()
        Dim prog As New ClsProgEureka
        ZenvozoIO.Prog = prog
        Dim cat = Catalogo()
        Using frm As New FrmElementi
            frm.Show()
            frm.CaricaCatalogo(1, cat)
            ' la colonna dell'orientamento, usata dagli opachi, torna nascosta
            frm.CaricaCatalogo(2, cat)
            Dim grd = GrigliaImp(frm)
            Assert.Equal({True, True, False, True, True}, Visibili(grd))
            Assert.Equal(3, grd.Rows.Count)
            Dim dt = DirectCast(grd.DataSource, DataTable)
            ' Rows 0 and 2 pick the window and the skylight and skip the French window.
            dt.Rows(0)("chk") = True
            dt.Rows(2)("chk") = True
            frm.ImportaSelezionati()
            Chiudi(frm.MdiParent)
        End Using
        File.Delete(cat)

        Dim el = prog.ElementiTrasparenti
        Assert.Equal({"Finestra 120x140", "Lucernario"}, el.Select(Function(x) x.Descr))
        ' The catalog's U and area columns arrive as Uw and Aw.
        Assert.Equal({1.3, 1.1}, el.Select(Function(x) x.Uw))
        Assert.Equal({1.68, 0.8}, el.Select(Function(x) x.Aw))
        ' Importing windows must add nothing to the opaque list.
        Assert.Empty(prog.ElementiOpachi)
    End Sub

    <Fact>
    Public Sub ImportaPontiSpuntatiNellaGriglia()
        Dim prog As New ClsProgEureka
        ZenvozoIO.Prog = prog
        Dim cat = Catalogo()
        Using frm As New FrmElementi
            frm.Show()
            ' Kind 3 loads the ponti table.
            frm.CaricaCatalogo(3, cat)
            Dim grd = GrigliaImp(frm)
            Assert.Equal({True, True, False, True, True}, Visibili(grd))
            ' This time the tick goes through the grid cell in column 0 rather than the DataTable;
            ' row 1 is "Balcone".
            grd.Rows(1).Cells(0).Value = True
            frm.ImportaSelezionati()
            Chiudi(frm.MdiParent)
        End Using
        File.Delete(cat)

        Dim pt = Assert.Single(prog.PontiTermici)
        Assert.Equal("Balcone", pt.Descr)
        ' PsiInt becomes PsiI and PsiEst becomes PsiE.
        Assert.Equal(0.4, pt.PsiI)
        Assert.Equal(0.45, pt.PsiE)
        ' The catalog table has no category column, so the bridge gets the catch-all category
        ' description.
        Assert.Equal("- Altro tipo di ponte", pt.CatDescr)
    End Sub

End Class
