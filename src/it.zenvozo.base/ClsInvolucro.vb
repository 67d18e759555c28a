Imports System.ComponentModel

''' <summary>
''' Base degli elementi dell'involucro: descrizione, notifica delle modifiche, copia e i metodi
''' (importazione, griglie, lettura) che ogni tipo di elemento ridefinisce.
''' </summary>
Public MustInherit Class ClsInvolucro
    Implements INotifyPropertyChanged, IGrafico

    Public Interface IGrafico
        Property Area As Double
    End Interface

    Public Interface IOpa
        Inherits IGrafico
        Property U As Double
    End Interface

    Public Interface IFin
        Inherits IGrafico
        Property U As Double
        Property Nr As Byte
    End Interface

    Public Interface IPon
        ReadOnly Property Psi As Double
        Function Clone() As ClsInvolucro
    End Interface

    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    Private mDescr As String = ""
    Public Property Descr As String
        Get
            Return mDescr
        End Get
        Set(value As String)
            If mDescr <> value Then mDescr = value : NotifyPropertyChanged("Descr")
        End Set
    End Property

    'area per gli elementi che non ne hanno una propria (ponti termici)
    Private mArea As Double
    Public Overridable Property Area As Double Implements IGrafico.Area
        Get
            Return mArea
        End Get
        Set(value As Double)
            mArea = value
        End Set
    End Property

    Protected Sub NotifyPropertyChanged(nome As String)
        OnPropertyChanged(nome)
    End Sub

    Protected Overridable Sub OnPropertyChanged(nome As String)
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(nome))
    End Sub

    Protected MustOverride Function CreaCopia() As ClsInvolucro

    Public Function Clone() As ClsInvolucro
        Return CreaCopia()
    End Function

    ''' <summary>
    ''' Carica nella griglia di importazione gli elementi del catalogo aperto da cmd.
    ''' </summary>
    Public Overridable Sub LoadDgv(cmd As IDbCommand, ByRef grdImp As DataGridView)
    End Sub

    ''' <summary>
    ''' Nuovi elementi dalle righe spuntate della griglia caricata da LoadDgv.
    ''' </summary>
    Public Overridable Function Importa(ByRef grdImp As DataGridView) As IEnumerable(Of ClsInvolucro)
        Return New List(Of ClsInvolucro)
    End Function

    Public Overridable Sub ScriviRiga(ByRef grd As DataGridView, rowIndex As Integer, elIndex As Integer, Hmax As Double)
    End Sub

    Public Overridable Sub Apri(DR As IDataReader)
    End Sub

End Class
