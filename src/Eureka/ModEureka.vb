' Program-wide state and lookups: the typed view of the shared current project, a factory that
' builds building elements from a numeric code, and two small mappings that turn codes into an
' environment type or a project description.
Imports it.zenvozo.base

Module ModEureka
    'colore del programma
    Public ReadOnly applCol As Color = ZenvozoGraf.colEureka

    ''' <summary>
    ''' Reads and writes the shared ZenvozoIO.Prog; the getter's CType throws if the stored project
    ''' is not a ClsProgEureka.
    ''' </summary>
    Public Property Prog As ClsProgEureka
        Get
            Return CType(ZenvozoIO.Prog, ClsProgEureka)
        End Get
        Set(value As ClsProgEureka)
            ZenvozoIO.Prog = value
        End Set
    End Property

    ''' <summary>
    ''' Each call to a factory entry builds a fresh element; an unknown key throws
    ''' KeyNotFoundException.
    ''' </summary>
    Public factory As New Dictionary(Of Integer, Func(Of ClsElemento)) From {
        {1, Function() New ClsElementoOpaco()},
        {2, Function() New ClsElementoTrasparente()},
        {3, Function() New ClsPonteTermico()}
        }

    Public Function TipoAmb(ti As Byte, tia As Byte) As Byte
        Select Case ti
            Case 1
                ' Example: ti = 1, tia = 2 gives 9; with ti = 3 the Case Else would give 5.
                TipoAmb = tia + 7
            Case 4
                TipoAmb = tia
            Case 5
                TipoAmb = tia + 9
            Case Else
                TipoAmb = tia + 3
        End Select
    End Function


    Public Function TipoProgDescr(index As Integer) As String

        Dim listaTipi() As String =
                    {"Nuova costruzione, demolizione e ricostruzione",
                    "Ampliamento di edificio esistente",
                    "Ristrutturazione importante di 1° livello",
                    "Ristrutturazione importante di 2° livello",
                    "Riqualificazione energetica"}
        ' Out-of-range indexes, negative or above 4, yield an empty string rather than throwing.
        If index < 0 OrElse index > listaTipi.Length - 1 Then Return ""
        Return listaTipi(index)
    End Function

End Module
