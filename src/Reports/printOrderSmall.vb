Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' The customer receipt. Formula 0 holds the price column, 1 the item lines and 2 the docket
''' offer, which t_dockerOffer shows under Line1.
''' </summary>
Public Class printOrderSmall
    Inherits ReportDocument

    Public Sub New()
        ReportDefinition.ReportObjects.Add(New TextObject With {.Name = "txt7", .Font = New Font("Arial", 9.0!)})
        ReportDefinition.ReportObjects.Add(New TextObject With {.Name = "txt15", .Font = New Font("Arial", 9.0!)})
        ReportDefinition.ReportObjects.Add(New FieldObject With {.Name = "t_dockerOffer", .Width = 4000})
        ReportDefinition.ReportObjects.Add(New LineObject With {.Name = "Line1", .Right = 4000})
        DataDefinition.FormulaFields.Add(New FormulaFieldDefinition With {.Name = "thePrices"})
        DataDefinition.FormulaFields.Add(New FormulaFieldDefinition With {.Name = "theLines"})
        DataDefinition.FormulaFields.Add(New FormulaFieldDefinition With {.Name = "theDocketOffer"})
    End Sub
End Class
