Imports it.zenvozo.base

' Controlli di attivazione: nessuna casella, codice o server permette di passarli.
Public Class AttivazioneTest

    <Fact>
    Public Sub LicenzaRichiedeEntrambeLeCaselle()
        Using chk1 As New CheckBox With {.Checked = True}, chk2 As New CheckBox With {.Checked = False}
            Assert.False(ZenvozoAttiv.VerifLicenza(chk1, chk2))
            Assert.Equal(Color.Red, chk2.ForeColor)
            Assert.NotEqual(Color.Red, chk1.ForeColor)
            chk2.Checked = True
            Assert.True(ZenvozoAttiv.VerifLicenza(chk1, chk2))
        End Using
    End Sub

    <Fact>
    Public Sub NessunCodiceNeServerAttiva()
        ChiudiMessaggi.Dopo(Sub()
                                ZenvozoAttiv.PW = 123456
                                Assert.False(ZenvozoAttiv.MemCod())
                                Assert.Equal(0, ZenvozoAttiv.VerifSocio("utente", "password", ""))
                                Assert.False(ZenvozoAttiv.AttivaTEP("utente", "password", ZenvozoAttiv.SN))
                            End Sub)
        Assert.Equal(3, ChiudiMessaggi.Chiusi)
    End Sub

End Class
