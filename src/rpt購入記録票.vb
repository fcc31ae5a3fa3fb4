' Fills a tax-free purchase record form from one TaxFreeData object, using ActiveReports section
' report events. ReportStart loads two note images from project resources, DataInitialize
' registers unbound fields by name, and FetchData copies each TaxFreeData value into the field of
' the same name. The caller must set TaxFreeData before the report runs.
Imports GrapeCity.ActiveReports

Public Class rpt購入記録票
    ''' <summary>
    ''' FetchData reads this without a null check, so leaving it Nothing raises a
    ''' NullReferenceException.
    ''' </summary>
    Public Property TaxFreeData As TaxFreeData

    Private Sub rpt購入記録票_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart

        Me.Picture1.Image = My.Resources.Note1
        Me.Picture2.Image = My.Resources.Note2

    End Sub

    Private Sub rpt購入記録票_DataInitialize(sender As Object, e As EventArgs) Handles Me.DataInitialize
        ' These names are the keys FetchData uses to look the fields up, so any rename must be
        ' made here and there together.
        Me.Fields.Add("Tenpo")
        Me.Fields.Add("RegNo")
        Me.Fields.Add("Denp")

        Me.Fields.Add("TaxOfficeConcerned")
        Me.Fields.Add("SellersName")
        Me.Fields.Add("PlaceForTaxPayment")
        Me.Fields.Add("SellingPlace")
        Me.Fields.Add("DateOfPurchase")
        Me.Fields.Add("PassportEtc")
        Me.Fields.Add("No")
        Me.Fields.Add("StatusOfResidence")
        Me.Fields.Add("Nationality")
        Me.Fields.Add("DateOfLanding")
        Me.Fields.Add("Name")
        Me.Fields.Add("DateOfBirth")

    End Sub

    Private Sub rpt購入記録票_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        ' ヘッダー部分
        Me.Fields("Tenpo").Value = Me.TaxFreeData.Tenpo
        Me.Fields("RegNo").Value = Me.TaxFreeData.RegNo
        Me.Fields("Denp").Value = Me.TaxFreeData.Denp

        Me.Fields("TaxOfficeConcerned").Value = Me.TaxFreeData.TaxOfficeConcerned
        Me.Fields("SellersName").Value = Me.TaxFreeData.SellersName
        Me.Fields("PlaceForTaxPayment").Value = Me.TaxFreeData.PlaceForTaxPayment
        Me.Fields("SellingPlace").Value = Me.TaxFreeData.SellingPlace
        Me.Fields("DateOfPurchase").Value = Me.TaxFreeData.DateOfPurchase
        Me.Fields("PassportEtc").Value = Me.TaxFreeData.PassportEtc
        Me.Fields("No").Value = Me.TaxFreeData.No
        Me.Fields("StatusOfResidence").Value = Me.TaxFreeData.StatusOfResidence
        Me.Fields("Nationality").Value = Me.TaxFreeData.Nationality
        Me.Fields("DateOfLanding").Value = Me.TaxFreeData.DateOfLanding
        Me.Fields("Name").Value = Me.TaxFreeData.Name
        Me.Fields("DateOfBirth").Value = Me.TaxFreeData.DateOfBirth

    End Sub

End Class
