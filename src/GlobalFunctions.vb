Public Module GlobalFunctions
    ''' <summary>
    ''' The data folder that holds ScanningPortal.xml, named AppConfig.Global under
    ''' LocalApplicationData.
    ''' </summary>
    Public Function GetAppDataFolder() As String
        Return IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), AppConfig.Global)
    End Function
End Module
