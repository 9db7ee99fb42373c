''' <summary>
''' The device JSON file as GenerateJSONButton_Click fills it. The member names are the file's keys.
''' </summary>
Public Class JsonModel
    Public Property manufacturer As String
    Public Property supportedModels As String()
    Public Property supportedController As String
    Public Property commandsEncoding As String
    Public Property minTemperature As Double
    Public Property maxTemperature As Double
    Public Property precision As Double
    Public Property operationModes As String()
    Public Property fanModes As String()
    Public Property commands As Dictionary(Of String, Newtonsoft.Json.Linq.JObject)
End Class
