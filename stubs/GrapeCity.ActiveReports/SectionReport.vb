' Stand-in for the commercial report engine's SectionReport (not served here): it runs a report over
' its DataSource and lays the sections out into pages of plain texts. No rendering, no styles.
Imports System.ComponentModel
Imports GrapeCity.ActiveReports.SectionReportModel

Public Class SectionReport
    Inherits Component
    Implements ISupportInitialize

    Public Class FetchEventArgs
        Inherits EventArgs
        ' True stops the run before the fetched record.
        Public Property EOF As Boolean
    End Class

    Public Event ReportStart As EventHandler
    Public Event DataInitialize As EventHandler
    Public Event FetchData(sender As Object, eArgs As FetchEventArgs)

    ' An IEnumerable of records; a TextBox reads a record's public property named by its DataField.
    Public Property DataSource As Object
    Public Property MasterReport As Boolean
    Public Property PrintWidth As Single
    Public ReadOnly Property PageSettings As New PageSettings
    Public ReadOnly Property Sections As New List(Of Section)
    Public ReadOnly Property StyleSheet As New List(Of DDCssLib.StyleSheetRule)
    Public ReadOnly Property Fields As New FieldCollection
    Public ReadOnly Property Document As New SectionDocument

    Private mobjRecord As Object
    Private mpgPage As Page
    Private msngY As Single

    Public Sub BeginInit() Implements ISupportInitialize.BeginInit
    End Sub

    Public Sub EndInit() Implements ISupportInitialize.EndInit
    End Sub

    ' Page header on each page, group headers before the first record, a detail per record,
    ' group footers after the last (with its values), page footer on each page.
    Public Sub Run(Optional syncDocument As Boolean = False)
        Document.Pages.Clear()
        mpgPage = Nothing
        mobjRecord = Nothing
        RaiseEvent ReportStart(Me, EventArgs.Empty)
        RaiseEvent DataInitialize(Me, EventArgs.Empty)
        Dim records As New List(Of Object)
        If DataSource IsNot Nothing Then
            For Each r In DirectCast(DataSource, IEnumerable)
                records.Add(r)
            Next
        End If
        For Each r In records
            mobjRecord = r
            Dim e As New FetchEventArgs
            RaiseEvent FetchData(Me, e)
            If e.EOF Then Exit For
            If mpgPage Is Nothing Then
                StartPage()
                PlaceAll(GetType(GroupHeader))
            End If
            PlaceAll(GetType(Detail))
        Next
        If mpgPage Is Nothing Then
            StartPage()
            PlaceAll(GetType(GroupHeader))
        End If
        PlaceAll(GetType(GroupFooter))
        EndPage()
    End Sub

    Private Function PrintableHeight() As Single
        Return PageSettings.PaperHeight - PageSettings.Margins.Top - PageSettings.Margins.Bottom
    End Function

    Private Function FooterHeight() As Single
        Return Sections.OfType(Of PageFooter).Sum(Function(s) s.Height)
    End Function

    Private Sub StartPage()
        mpgPage = New Page
        Document.Pages.Add(mpgPage)
        msngY = 0
        For Each s In Sections.OfType(Of PageHeader)
            Put(s, msngY)
            msngY += s.Height
        Next
    End Sub

    Private Sub EndPage()
        Dim sngTop = PrintableHeight() - FooterHeight()
        For Each s In Sections.OfType(Of PageFooter)
            Put(s, sngTop)
            sngTop += s.Height
        Next
    End Sub

    Private Sub PlaceAll(kind As Type)
        For Each s In Sections
            If Not kind.IsInstanceOfType(s) Then Continue For
            ' A section that does not fit below the current position moves whole to a new page,
            ' and KeepTogether is never read. ActiveReports can split a section across pages
            ' unless its KeepTogether is set.
            If msngY + s.Height > PrintableHeight() - FooterHeight() Then
                EndPage()
                StartPage()
            End If
            Put(s, msngY)
            msngY += s.Height
        Next
    End Sub

    ' Keeps the texts of the section's labels and text boxes on the page, at their positions.
    Private Sub Put(s As Section, sngTop As Single)
        For Each c In s.Controls
            If TypeOf c Is Label Then
                mpgPage.Items.Add(New PageItem(sngTop + c.Top, c.Left, DirectCast(c, Label).Text))
            ElseIf TypeOf c Is TextBox Then
                Dim t = DirectCast(c, TextBox)
                If Not String.IsNullOrEmpty(t.DataField) Then t.Text = FormatValue(FieldValue(t.DataField), t.OutputFormat)
                mpgPage.Items.Add(New PageItem(sngTop + c.Top, c.Left, t.Text))
            End If
        Next
    End Sub

    ' A field set in FetchData, a public property of the record, or "=A + B" adding such values.
    Private Function FieldValue(strField As String) As Object
        ' Only "+" between terms is understood here, and a term that yields Nothing is skipped.
        ' ActiveReports evaluates general expressions after "=".
        If strField.StartsWith("=") Then
            Dim objSum As Object = Nothing
            For Each strTerm In strField.Substring(1).Split("+"c)
                Dim objValue = FieldValue(strTerm.Trim())
                If objValue IsNot Nothing Then objSum = If(objSum Is Nothing, 0D, CDec(objSum)) + CDec(objValue)
            Next
            Return objSum
        End If
        If Fields.Contains(strField) Then Return Fields(strField).Value
        If mobjRecord Is Nothing Then Return Nothing
        Dim prop = mobjRecord.GetType().GetProperty(strField)
        If prop Is Nothing Then Return Nothing
        Return prop.GetValue(mobjRecord, Nothing)
    End Function

    Private Shared Function FormatValue(objValue As Object, strFormat As String) As String
        If objValue Is Nothing Then Return ""
        If TypeOf objValue Is IFormattable Then Return DirectCast(objValue, IFormattable).ToString(strFormat, Nothing)
        Return objValue.ToString()
    End Function
End Class

Public Class FieldCollection
    Private ReadOnly mdicFields As New Dictionary(Of String, Field)

    Public Sub Add(strName As String)
        mdicFields(strName) = New Field
    End Sub

    Default Public ReadOnly Property Item(strName As String) As Field
        Get
            Return mdicFields(strName)
        End Get
    End Property

    Friend Function Contains(strName As String) As Boolean
        Return mdicFields.ContainsKey(strName)
    End Function
End Class

Public Class Field
    Public Property Value As Object
End Class

Public Class PageSettings
    Public Property DefaultPaperSize As Boolean
    Public ReadOnly Property Margins As New Margins
    Public Property Orientation As Global.GrapeCity.ActiveReports.Document.Section.PageOrientation
    Public Property PaperHeight As Single
    Public Property PaperKind As System.Drawing.Printing.PaperKind
    Public Property PaperWidth As Single
End Class

Public Class Margins
    Public Property Bottom As Single
    Public Property Left As Single
    Public Property Right As Single
    Public Property Top As Single
End Class
