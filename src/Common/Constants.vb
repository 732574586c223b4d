' Shared fields hold process-wide settings that the printing code reads: optionsDTO for printer
' names, invoiceDTO for the business name, and otherSettings for font size.
Imports ObbeVan.DTO.RenroViaForTakeaway
Namespace Common
Public Class Constants
    Public Shared dbConnectionString As String = "" 'SQL Connection string
    Public Shared defaultCulture As String = ""
    Public Shared optionsDTO As optionsDTO
    Public Shared invoiceDTO As invoiceDTO
    Public Shared otherSettings As New otherSettingsDTO

    Public Shared printerNames As List(Of String)
    Public Shared DalviVia As Integer
    Public Shared isSQLInstalled As Integer
End Class
End Namespace
