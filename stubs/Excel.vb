' Stand-in for Microsoft Excel's automation server "Excel.Application", which cannot be had here:
' CreateObject("Excel.Application") makes this class by its full name, with only the members that
' PointExtract calls. ClosedXML writes the real .xlsx.
Imports ClosedXML.Excel

Namespace Global.Excel
    Public Class Application
        Public ReadOnly Property Workbooks As New Workbooks(Me)

        ' True, as in Excel, until the caller turns it off.
        Public Property DisplayAlerts As Boolean = True

        Public Sub Quit()
        End Sub
    End Class

    Public Class Workbooks
        Private ReadOnly excel As Application

        Public Sub New(excel As Application)
            Me.excel = excel
        End Sub

        Public Function Add() As Workbook
            Return New Workbook(excel)
        End Function
    End Class

    Public Class Workbook
        Private ReadOnly excel As Application
        Private ReadOnly book As New XLWorkbook()

        Public Sub New(excel As Application)
            Me.excel = excel
            book.AddWorksheet("Foglio1")
        End Sub

        Public Function Worksheets(index As Integer) As Worksheet
            Return New Worksheet(book.Worksheet(index))
        End Function

        ' With alerts on, Excel asks before it replaces a file; the hidden application's question
        ' goes unanswered, which counts as No, and SaveAs fails.
        Public Sub SaveAs(path As String)
            If excel.DisplayAlerts AndAlso IO.File.Exists(path) Then Throw New IO.IOException("Not replaced: " & path)
            book.SaveAs(path)
        End Sub
    End Class

    Public Class Worksheet
        Private ReadOnly sheet As IXLWorksheet

        Public Sub New(sheet As IXLWorksheet)
            Me.sheet = sheet
        End Sub

        Public Function Range(address As String) As Range
            Return New Range(sheet.Cell(address))
        End Function
    End Class

    Public Class Range
        Private ReadOnly cell As IXLCell

        Public Sub New(cell As IXLCell)
            Me.cell = cell
        End Sub

        ' The text goes in as it is, with no guess of a number or a date.
        Public WriteOnly Property Value As String
            Set(text As String)
                cell.SetValue(text)
            End Set
        End Property
    End Class
End Namespace
