' Stand-in for the Crystal Reports engine (CrystalDecisions.CrystalReports.Engine), a report
' renderer that can't be had here. It holds only what Common/doPrint.vb calls. PrintToPrinter does
' a renderer's work in text: it appends the docket to a printer stand-in, the file
' printers/<printer name>.txt under the working folder ("default" when no printer is set).
Imports System.Collections.ObjectModel
Imports System.IO
Imports System.Reflection
Imports System.Text

Namespace CrystalDecisions.CrystalReports.Engine

    Public Class ReportDocument
        Implements IDisposable
        Public ReadOnly Property ReportDefinition As New ReportDefinition
        Public ReadOnly Property DataDefinition As New DataDefinition
        Public ReadOnly Property PrintOptions As New PrintOptions
        Private dataSource As IEnumerable = New Object() {}

        Public Sub SetDataSource(rows As IEnumerable)
            dataSource = rows
        End Sub

        Public Sub PrintToPrinter(nCopies As Integer, collated As Boolean, startPageN As Integer, endPageN As Integer)
            Dim docket As New StringBuilder
            docket.AppendLine("==== " & Me.GetType.Name & " " & Now.ToString("yyyy-MM-dd HH:mm:ss"))
            For Each item In ReportDefinition.ReportObjects
                If TypeOf item Is TextObject Then
                    docket.AppendLine(item.Name & " font: " & CType(item, TextObject).Font.Size & "pt")
                ElseIf (TypeOf item Is FieldObject AndAlso CType(item, FieldObject).Width = 0) OrElse (TypeOf item Is LineObject AndAlso CType(item, LineObject).Right = 0) Then
                    docket.AppendLine(item.Name & " hidden")
                End If
            Next
            For Each row In dataSource
                For Each field As PropertyInfo In row.GetType.GetProperties
                    docket.AppendLine(field.Name & ": " & Convert.ToString(field.GetValue(row, Nothing)))
                Next
            Next
            For Each formula In DataDefinition.FormulaFields
                docket.AppendLine("{@" & formula.Name & "}")
                docket.AppendLine(formula.Evaluate())
            Next
            Dim printer As String = If(PrintOptions.PrinterName = "", "default", PrintOptions.PrinterName)
            For Each c In Path.GetInvalidFileNameChars
                printer = printer.Replace(c, "_"c)
            Next
            Directory.CreateDirectory("printers")
            For copy = 1 To nCopies
                File.AppendAllText(Path.Combine("printers", printer & ".txt"), docket.ToString)
            Next
        End Sub

        ''' <summary>
        ''' Ends the report's print job: the engine frees what the job held; here, its rows.
        ''' </summary>
        Public Sub Dispose() Implements IDisposable.Dispose
            dataSource = New Object() {}
        End Sub
    End Class

    Public Class ReportDefinition
        Public ReadOnly Property ReportObjects As New ReportObjects
    End Class

    Public Class ReportObjects
        Inherits KeyedCollection(Of String, ReportObject)

        Protected Overrides Function GetKeyForItem(item As ReportObject) As String
            Return item.Name
        End Function
    End Class

    Public MustInherit Class ReportObject
        Public Property Name As String
    End Class

    Public Class TextObject
        Inherits ReportObject
        Public Property Font As Font

        Public Sub ApplyFont(newFont As Font)
            Font = newFont
        End Sub
    End Class

    Public Class FieldObject
        Inherits ReportObject
        Public Property Width As Integer
    End Class

    Public Class LineObject
        Inherits ReportObject
        Public Property Right As Integer
    End Class

    Public Class DataDefinition
        Public ReadOnly Property FormulaFields As New Collection(Of FormulaFieldDefinition)
    End Class

    Public Class FormulaFieldDefinition
        Public Property Name As String
        Public Property Text As String = ""

        ''' <summary>
        ''' Evaluates a string formula: quoted literals ('' inside one is a quote) and chr(n),
        ''' joined by +.
        ''' </summary>
        Public Function Evaluate() As String
            Dim result As New StringBuilder
            Dim i As Integer = 0
            While i < Text.Length
                Dim c As Char = Text(i)
                If c = "'"c Or c = """"c Then
                    i += 1
                    While i < Text.Length
                        If Text(i) = c Then
                            If i + 1 < Text.Length AndAlso Text(i + 1) = c Then
                                result.Append(c)
                                i += 1
                            Else
                                Exit While
                            End If
                        Else
                            result.Append(Text(i))
                        End If
                        i += 1
                    End While
                    i += 1
                ElseIf String.Compare(Text, i, "chr(", 0, 4, True) = 0 Then
                    Dim close As Integer = Text.IndexOf(")"c, i)
                    result.Append(ChrW(CInt(Text.Substring(i + 4, close - i - 4))))
                    i = close + 1
                ElseIf c = "+"c Or Char.IsWhiteSpace(c) Then
                    i += 1
                Else
                    Throw New FormatException("Formula " & Name & ": unexpected '" & c & "' at " & i)
                End If
            End While
            Return result.ToString
        End Function
    End Class

    Public Class PrintOptions
        Public Property PrinterName As String = ""
    End Class
End Namespace
