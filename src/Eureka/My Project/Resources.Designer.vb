'Risorse del programma (Resources.resx): icona e testi della finestra di attivazione.
Namespace My.Resources

    <Global.Microsoft.VisualBasic.HideModuleName()>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("Eureka.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property eureka() As System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("eureka"), System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property lblAzienda() As String
            Get
                Return ResourceManager.GetString("lblAzienda")
            End Get
        End Property

        Friend ReadOnly Property lblLicenza() As String
            Get
                Return ResourceManager.GetString("lblLicenza")
            End Get
        End Property

        Friend ReadOnly Property lblStudenti() As String
            Get
                Return ResourceManager.GetString("lblStudenti")
            End Get
        End Property
    End Module
End Namespace
