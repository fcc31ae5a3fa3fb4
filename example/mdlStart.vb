Imports System.Windows.Forms

''' <summary>
''' The point-of-sale program's part, and no more: opens the tax-free printing screen for the slip given on the
''' command line. Usage: Start.exe SDate Tenpo RegNo DDate Denp [PrinterName]
''' </summary>
Module mdlStart

    Sub Main(ByVal args() As String)
        Dim frm As New Frm免税印刷.mFrm免税印刷(CInt(args(0)), CInt(args(1)), CInt(args(2)), CInt(args(3)), CInt(args(4)))
        frm.CommDB = New clsCommDB.mclsCommDB
        frm.strTitle = "免税印刷"
        If args.Length > 5 Then
            frm.PrinterName = args(5)
        End If
        Application.Run(frm)
    End Sub

End Module
