Imports System.Configuration

''' <summary>
''' The API's address (ending in "/") and key, read from App.config's appSettings.
''' </summary>
Public Module config
    Public BaseURL As String = ConfigurationManager.AppSettings("BaseURL")
    Public APIKey As String = ConfigurationManager.AppSettings("APIKey")
End Module
