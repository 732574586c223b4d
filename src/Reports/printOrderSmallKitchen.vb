Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' The kitchen docket: txt7 shows formula 0, the docket's lines.
''' </summary>
Public Class printOrderSmallKitchen
    Inherits ReportDocument

    Public Sub New()
        ReportDefinition.ReportObjects.Add(New TextObject With {.Name = "txt7", .Font = New Font("Arial", 9.0!)})
        DataDefinition.FormulaFields.Add(New FormulaFieldDefinition With {.Name = "theLines"})
    End Sub
End Class
