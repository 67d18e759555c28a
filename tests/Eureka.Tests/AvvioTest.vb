Imports it.zenvozo.base

' Avvio: la versione DEMO apre la finestra principale solo con la licenza accettata.
Public Class AvvioTest

    Private Shared Function Controllo(Of T As Control)(frm As Form, nome As String) As T
        Return CType(frm.Controls.Find(nome, True)(0), T)
    End Function

    <Fact>
    Public Sub DemoApreLaFinestraPrincipaleConLaLicenzaAccettata()
        ZenvozoIO.Prog = Nothing
        Using pw As New FrmPW
            pw.Show()
            Controllo(Of Button)(pw, "BtnDemo").PerformClick()
            Controllo(Of Button)(pw, "BtnAttiv").PerformClick()
            Assert.False(Application.OpenForms.OfType(Of FrmMainEureka).Any)
            Controllo(Of CheckBox)(pw, "ChkAccetto1").Checked = True
            Controllo(Of CheckBox)(pw, "ChkAccetto2").Checked = True
            Controllo(Of Button)(pw, "BtnAttiv").PerformClick()
            Dim main = Application.OpenForms.OfType(Of FrmMainEureka).Single
            Assert.True(main.Visible)
            Assert.IsType(Of ClsProgEureka)(ZenvozoIO.Prog)
            main.Close()
        End Using
    End Sub

End Class
