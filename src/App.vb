''' <summary>
''' Holds the one configuration of the program, created and read from ScanningPortal.xml once.
''' </summary>
Public NotInheritable Class App
    Private Shared mConfiguration As AppConfig

    Public Shared ReadOnly Property Configuration As AppConfig
        Get
            If mConfiguration Is Nothing Then
                mConfiguration = New AppConfig()
                mConfiguration.Initialize()
            End If
            Return mConfiguration
        End Get
    End Property
End Class
