''' <summary>
''' Holds one tax-free record as mutable auto-properties with no logic: three integer keys, Tenpo,
''' RegNo and Denp, then header and body text fields. Dates are plain strings, so nothing here
''' parses or checks their format.
''' </summary>
Public Class TaxFreeData
    Public Property Tenpo As Integer
    Public Property RegNo As Integer
    Public Property Denp As Integer
    ' ヘッダー
    Public Property TaxOfficeConcerned As String
    Public Property SellersName As String
    Public Property PlaceForTaxPayment As String
    Public Property SellingPlace As String
    Public Property DateOfPurchase As String
    ' ボディ
    Public Property PassportEtc As String
    Public Property No As String
    Public Property StatusOfResidence As String
    Public Property Nationality As String
    Public Property DateOfLanding As String
    Public Property Name As String
    Public Property DateOfBirth As String
End Class
