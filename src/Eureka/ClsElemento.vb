' Base envelope element: it holds a Tipo code and a DescrZo text prefix, and supplies neutral
' defaults (zero heat transfer, white colour) plus empty save hooks that the opaque and
' transparent subclasses override.
Imports it.zenvozo.base

Public Class ClsElemento
    Inherits ClsInvolucro
    Implements ClsInvolucro.IGrafico


    Sub New()
    End Sub

#Region "Proprieta' PUBLIC"
    Private mTipo As Byte
    Public Property Tipo As Byte
        Get
            Return mTipo
        End Get
        Set(value As Byte)
            mTipo = value
        End Set
    End Property
    Private mDescrZo As String = ""
    Public Property DescrZo As String
        Get
            Return mDescrZo
        End Get
        Set(value As String)
            mDescrZo = value
        End Set
    End Property

#End Region

    Public Overridable ReadOnly Property Ht As Double
        Get
            Return 0
        End Get
    End Property

    Public Overridable ReadOnly Property ColoreZENVOZO As Color
        Get
            Return Color.White
        End Get
    End Property

    Protected Overrides Function CreaCopia() As ClsInvolucro
        Return New ClsElemento
    End Function

    ''' <summary>
    ''' CreaCopia is overridable, so calling Clone through a ClsElemento reference on a subclass
    ''' instance returns that subclass's filled-in copy, and the cast still succeeds.
    ''' </summary>
    Public Shadows Function Clone() As ClsElemento
        Return CType(CreaCopia(), ClsElemento)
    End Function

    Public Overridable Sub Salva(cnn As OleDb.OleDbConnection, IDelem As Integer)
    End Sub

    Public Overridable Sub Salva(cnn As OleDb.OleDbConnection, IDcalc As Integer, IDelem As Integer)
    End Sub

End Class
