''' <summary>
''' Holds two parallel groups, Ippan and Syomou, each with a name and nullable Decimal Kosu, Urkin
''' and Urkei, plus four nullable totals. Nothing links the totals to the other values, and an unset
''' number stays Nothing, not zero.
''' </summary>
Public Class TaxFreeDetail
    Public Property IppanName As String
    Public Property IppanKosu As Nullable(Of Decimal)
    Public Property IppanUrkin As Nullable(Of Decimal)
    Public Property IppanUrkei As Nullable(Of Decimal)
    Public Property SyomouName As String
    Public Property SyomouKosu As Nullable(Of Decimal)
    Public Property SyomouUrkin As Nullable(Of Decimal)
    Public Property SyomouUrkei As Nullable(Of Decimal)
    Public Property TotalIppanUrkei As Nullable(Of Decimal)
    Public Property TotalSyomouUrkei As Nullable(Of Decimal)
    Public Property TotalIppanTaxFreeAmount As Nullable(Of Decimal)
    Public Property TotalSyomouTaxFreeAmount As Nullable(Of Decimal)
End Class
