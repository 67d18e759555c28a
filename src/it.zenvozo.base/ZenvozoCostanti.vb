Public Module ZenvozoCostanti

    ''' <summary>
    ''' Fattore di correzione b_tr (UNI/TS 11300-1) per i tipi da 1 di ZenvozoStringhe.TipoAmbNrisc.
    ''' </summary>
    Public ReadOnly Btr As Double() = {0.4, 0.5, 0.6, 0.8, 0.5, 0.8, 1.0, 0.9, 0.7, 0.0, 1.0, 0.8, 0.45}

End Module
