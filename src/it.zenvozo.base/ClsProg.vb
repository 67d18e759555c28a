''' <summary>
''' Progetto: tipo di intervento, localita' e clima, aspetto delle finestre del programma.
''' </summary>
Public Class ClsProg

    ''' <summary>
    ''' Tipi di intervento, nell'ordine dei pulsanti RbtTipoProg0..5 di FrmDatiEdif.
    ''' </summary>
    Public Enum TipoIntervento As Byte
        NuovaCostruzione = 0
        Ampliamento = 1
        Ristrutturazione1 = 2
        Ristrutturazione2 = 3
        Coibent = 4
        Esistente = 5
    End Enum

    Public Property TipoInterv As TipoIntervento = TipoIntervento.NuovaCostruzione

    Public Property Clima As New Clima

    'icona e colore del programma
    Protected mIcona As Icon
    Protected mColore As Color = SystemColors.Control

    ''' <summary>
    ''' Icona e colore del programma sulla finestra.
    ''' </summary>
    Public Sub ColForm(frm As Form)
        ZenvozoForm.ColForm(frm, If(mIcona, frm.Icon), mColore)
    End Sub

End Class
