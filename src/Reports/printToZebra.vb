Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' The label for the Zebra printer: the data source's fields alone.
''' </summary>
Public Class printToZebra
    Inherits ReportDocument
End Class
