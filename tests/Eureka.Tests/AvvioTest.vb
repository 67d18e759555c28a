Imports it.zenvozo.base

' Avvio: la versione DEMO apre la finestra principale solo con la licenza accettata.
Public Class AvvioTest

    <Fact>
    Public Sub DemoApreLaFinestraPrincipaleConLaLicenzaAccettata()
        ' Clearing the shared project first means a ClsProgEureka found at the end can only have
        ' been created by accepting the licence.
        ZenvozoIO.Prog = Nothing
        Using pw As New FrmPW
            pw.Show()
            Trova(Of Button)(pw, "BtnDemo").PerformClick()
            Trova(Of Button)(pw, "BtnAttiv").PerformClick()
            ' The first BtnAttiv click comes with both boxes unchecked, so no main window may open
            ' yet.
            Assert.False(Application.OpenForms.OfType(Of FrmMainEureka).Any)
            Trova(Of CheckBox)(pw, "ChkAccetto1").Checked = True
            Trova(Of CheckBox)(pw, "ChkAccetto2").Checked = True
            Trova(Of Button)(pw, "BtnAttiv").PerformClick()
            Dim main = Application.OpenForms.OfType(Of FrmMainEureka).Single
            Assert.True(main.Visible)
            Assert.IsType(Of ClsProgEureka)(ZenvozoIO.Prog)
            ' Closing the main window leaves later tests free to find a single new one.
            main.Close()
        End Using
    End Sub

End Class
