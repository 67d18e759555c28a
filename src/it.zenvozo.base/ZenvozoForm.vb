Imports System.Runtime.InteropServices

Public Module ZenvozoForm

    ''' <summary>
    ''' SendMessage di user32, usata con WM_SETREDRAW (11) per sospendere il disegno delle griglie.
    ''' </summary>
    <DllImport("user32.dll")>
    Public Function SendMessage(hWnd As IntPtr, wMsg As Integer, wParam As Boolean, lParam As Integer) As Integer
    End Function

    ''' <summary>
    ''' Icona e colore del programma su una finestra: il colore va sulle intestazioni delle griglie.
    ''' </summary>
    Public Sub ColForm(frm As Form, icona As Icon, colore As Color)
        frm.Icon = icona
        For Each grd As DataGridView In Controlli(frm).OfType(Of DataGridView)
            grd.EnableHeadersVisualStyles = False
            grd.ColumnHeadersDefaultCellStyle.BackColor = colore
        Next
    End Sub

    Private Function Controlli(padre As Control) As IEnumerable(Of Control)
        Return padre.Controls.Cast(Of Control).SelectMany(Function(c) {c}.Concat(Controlli(c)))
    End Function

    ''' <summary>
    ''' Finestra figlia dentro la finestra principale: senza bordo, in alto a sinistra.
    ''' </summary>
    Public Sub InitFormFiglio(frm As Form)
        frm.FormBorderStyle = FormBorderStyle.None
        frm.ControlBox = False
        frm.StartPosition = FormStartPosition.Manual
        frm.Location = Point.Empty
    End Sub

    ''' <summary>
    ''' Mette la casella "seleziona tutto" sull'intestazione della colonna di spunta nrColChk
    ''' (0 la prima) della griglia.
    ''' </summary>
    Public Sub DisegnaChkSelInGrd(chk As CheckBox, grd As DataGridView, nrColChk As Integer)
        Dim col = grd.Columns.OfType(Of DataGridViewCheckBoxColumn).ElementAtOrDefault(nrColChk)
        If col Is Nothing OrElse Not col.Visible Then Return
        Dim rt As Rectangle = grd.GetCellDisplayRectangle(col.Index, -1, True)
        chk.Parent = grd
        chk.Location = New Point(rt.X + (rt.Width - chk.Width) \ 2, rt.Y + (rt.Height - chk.Height) \ 2)
        chk.Visible = rt.Width > 0
        chk.BringToFront()
    End Sub

End Module
