' Stand-in for the commercial report engine's document and printing (not served here): the
' printer writes the pages as text to standard output instead of printing them.
Imports System.Globalization

Public Class SectionDocument
    Public ReadOnly Property Pages As New List(Of Page)
    Public ReadOnly Property Printer As New Printer
End Class

Public Class Page
    ' The texts of the page's labels and text boxes with their positions.
    Public ReadOnly Property Items As New List(Of PageItem)
End Class

Public Class PageItem
    Public ReadOnly Property Top As Single
    Public ReadOnly Property Left As Single
    Public ReadOnly Property Text As String

    Public Sub New(sngTop As Single, sngLeft As Single, strText As String)
        Top = sngTop
        Left = sngLeft
        Text = strText
    End Sub
End Class

Public Class Printer
    Public Property PrinterName As String = ""

    ' The printer name, then per page its number and a line "top left text" per item (inches),
    ' top to bottom, then left to right.
    Friend Sub Print(pages As List(Of Page))
        Console.WriteLine("Printer: " & PrinterName)
        For i = 0 To pages.Count - 1
            Console.WriteLine("Page " & (i + 1))
            For Each item In pages(i).Items.OrderBy(Function(x) Math.Round(x.Top, 2)).ThenBy(Function(x) x.Left)
                Console.WriteLine(String.Format(CultureInfo.InvariantCulture, "{0:0.00} {1:0.00} {2}", item.Top, item.Left, item.Text))
            Next
        Next
    End Sub
End Class

Public Module PrintExtension
    Public Sub Print(document As SectionDocument, showPrintDialog As Boolean, showProgressDialog As Boolean, usePrintingThread As Boolean)
        document.Printer.Print(document.Pages)
    End Sub
End Module

Namespace Document.Section
    Public Enum PageOrientation
        Portrait
    End Enum
End Namespace
