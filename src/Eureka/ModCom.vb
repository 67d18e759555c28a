' Helpers that attach a child form to the main MDI window and append styled text to a rich text
' box.
Imports System.Windows.Forms
Imports System.Drawing
Imports it.zenvozo.base

Module ModCom
    Public Sub Inizializza(ByRef frm As Form)

        frm.MdiParent = FrmMainEureka
        frm.Size = FrmMainEureka.MisuraInt

        Prog.ColForm(frm)
        ZenvozoForm.InitFormFiglio(frm)
    End Sub

    Public Sub ChangeStyle(ByRef Rtxt As RichTextBox, st As String, size As Single, fnt As FontStyle)
        Rtxt.SelectionFont = New Font("Microsoft Sans Serif", size, fnt)
        Rtxt.SelectedText = st
        ' Restores 9-point regular so text typed after the insert does not keep the requested size
        ' and style.
        Rtxt.SelectionFont = New Font("Microsoft Sans Serif", 9, FontStyle.Regular)

    End Sub
End Module
