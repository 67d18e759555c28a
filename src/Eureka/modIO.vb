' Saves and opens the current project file. Saving copies a template database into the temp
' folder, writes the project into that copy, and only then copies it over the chosen file, so a
' failed write never touches the destination. Opening sniffs the file's first line to choose an
' SQLite or OleDb connection. Both read and update the shared sFile path.
Imports it.zenvozo.base
Imports System.Data.SQLite
Imports System.IO
Imports System.Linq.Enumerable

Module modIO
    Public sFile As String

    Public Async Function SalvaProgEureka() As Task

        If String.IsNullOrEmpty(sFile) Then
            Dim dlg As SaveFileDialog = New SaveFileDialog
            dlg.Filter = "File EUREKA (*.eureka)|*.eureka"
            dlg.ShowDialog(FrmMainEureka)
            sFile = dlg.FileName
            ' A cancelled dialog leaves FileName empty, so nothing is saved.
            If String.IsNullOrEmpty(sFile) Then Exit Function

        End If
        Application.UseWaitCursor = True
        Dim sTemp = My.Computer.FileSystem.SpecialDirectories.Temp & "\temp.eureka"
        If My.Computer.FileSystem.FileExists(sTemp) Then
            Try
                My.Computer.FileSystem.DeleteFile(sTemp)
            Catch
                ' If a stale temp file cannot be deleted, appending the timestamp gives a
                ' different name so the copy below does not collide.
                sTemp &= Now.ToBinary
            End Try

        End If
        Try
            My.Computer.FileSystem.CopyFile(ZenvozoIO.percorsoAppl & "\PROG\progEureka.mdb", sTemp)

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Salva", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Application.UseWaitCursor = False
            Exit Function
        End Try

        ' The connection is disposed before the copy below, so the temp file is not held open
        ' while copying.
        Using connLocale As New OleDb.OleDbConnection(ZenvozoIO.StringaConn(ZenvozoIO.TipoConn.Locale, sTemp, ""))
            Await Prog.SalvaAsync(connLocale)
        End Using
        Try
            My.Computer.FileSystem.CopyFile(sTemp, sFile, True)
        Catch ex As Exception
            MessageBox.Show(sFile & " " & ex.Message, "Salva", MessageBoxButtons.OK, MessageBoxIcon.Error)

            ' Strips the 7-character ".eureka" suffix and adds a timestamp, e.g. "C:\p.eureka"
            ' becomes "C:\p_<ticks>.eureka", so the saved data survives when the target is locked.
            sFile = String.Format("{0}_{1}.eureka", sFile.Substring(0, sFile.Length - 7),
                         Now.ToBinary)
            My.Computer.FileSystem.CopyFile(sTemp, sFile)
            MessageBox.Show("Problema di salvataggio: progetto recuperato nel file: " & sFile)
        End Try

        Try
            My.Computer.FileSystem.DeleteFile(sTemp)
        Catch ex As Exception

        End Try

        MsgBox("Salvataggio completato")
        Application.UseWaitCursor = False
        FrmMainEureka.Text = "EUREKA 1 - " & sFile

    End Function

    Public Async Function ApriProgEureka() As Task

        Application.UseWaitCursor = True
        ' Starts from an empty project while keeping the current bLeto setting.
        Prog = New ClsProgEureka With {.bLeto = Eureka.Prog.bLeto}
        Try
            Dim sLine As String
            Using sr = New StreamReader(sFile)
                sLine = sr.ReadLine
            End Using
            ' SQLite databases begin with the text header "SQLite format 3", so any other first
            ' line is treated as an OleDb database.
            If sLine.StartsWith("SQLite") Then
                'File SQLite
                Using connLocale = New SQLiteConnection(ZenvozoIO.StringaConn(ZenvozoIO.TipoConn.Locale_SQLite, sFile, ""))
                    Prog = Await Prog.ApriAsync(connLocale)
                End Using



            Else
                Using connLocale As New OleDb.OleDbConnection(ZenvozoIO.StringaConn(ZenvozoIO.TipoConn.Locale, sFile, ""))
                    Prog = Await Prog.ApriAsync(connLocale)
                End Using

            End If

        Catch ex As Exception
            ' If opening fails, Prog stays the new empty project, and the file is forgotten so that
            ' the next save asks for a name instead of overwriting it.
            MessageBox.Show(ex.Message)
            sFile = ""
        End Try
        ' A project flagged as bLeto is saved under the .eureka extension instead of overwriting
        ' the .leto file.
        If Prog.bLeto Then sFile = sFile.Replace(".leto", ".eureka")

        Application.UseWaitCursor = False

    End Function

End Module
