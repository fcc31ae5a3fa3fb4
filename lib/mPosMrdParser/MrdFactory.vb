Imports System.Text.RegularExpressions

''' <summary>
''' パスポートの機械読取領域(ICAO 9303 TD3: 44文字×2行 = 88文字)を解析する
''' </summary>
Public Class MrdFactory

    ''' <summary>
    ''' Until Create fills it, IsValid stays False and each string stays empty.
    ''' </summary>
    Private Class clsMrdData
        Implements IMachineReadableData
        Public Property IsValid As Boolean Implements IMachineReadableData.IsValid
        Public Property Number As String = "" Implements IMachineReadableData.Number
        Public Property Type As String = "" Implements IMachineReadableData.Type
        Public Property Nationality As String = "" Implements IMachineReadableData.Nationality
        Public Property Fullname As String = "" Implements IMachineReadableData.Fullname
        Public Property DateOfBirth As String = "" Implements IMachineReadableData.DateOfBirth
    End Class

    ''' <summary>
    ''' 88文字のMRZを解析する。形式またはチェックディジットが誤りなら IsValid = False
    ''' </summary>
    Public Function Create(ByVal strText As String) As IMachineReadableData
        Dim objData As New clsMrdData()
        ' \z, unlike $, also rejects a trailing newline. Lowercase letters, spaces or any length
        ' other than 88 give the empty invalid result.
        If strText Is Nothing OrElse Not Regex.IsMatch(strText, "^[A-Z0-9<]{88}\z") Then Return objData
        Dim strLine1 As String = strText.Substring(0, 44)
        Dim strLine2 As String = strText.Substring(44, 44)

        '旅券番号・生年月日・有効期限・複合のチェックディジット
        If Not (fncCheck(strLine2.Substring(0, 9), strLine2(9)) AndAlso
                fncCheck(strLine2.Substring(13, 6), strLine2(19)) AndAlso
                fncCheck(strLine2.Substring(21, 6), strLine2(27)) AndAlso
                fncCheck(strLine2.Substring(0, 10) & strLine2.Substring(13, 7) & strLine2.Substring(21, 22), strLine2(43))) Then
            ' If any of the four check digits fails, no field is filled. The composite digit at
            ' position 43 covers the number with its digit, the birth date with its digit, and
            ' positions 21 to 42.
            Return objData
        End If

        ' Filler is removed, so "P<" becomes "P".
        objData.Type = strLine1.Substring(0, 2).Replace("<", "")
        objData.Number = strLine2.Substring(0, 9).Replace("<", "")
        ' Kept as written, including any '<' filler.
        objData.Nationality = strLine2.Substring(10, 3)
        '姓<<名<ミドル<<< → "姓 名 ミドル"
        objData.Fullname = Regex.Replace(strLine1.Substring(5), "<+", " ").Trim()
        objData.DateOfBirth = strLine2.Substring(13, 6)
        objData.IsValid = True
        Return objData
    End Function

    ''' <summary>
    ''' チェックディジット(重み 7,3,1 の繰り返し、数字はそのまま、A-Z は 10-35、'&lt;' は 0)
    ''' </summary>
    Private Function fncCheck(ByVal strValue As String, ByVal chrDigit As Char) As Boolean
        Dim intWeight() As Integer = {7, 3, 1}
        Dim intSum As Integer = 0
        For intIdx As Integer = 0 To strValue.Length - 1
            Dim chrC As Char = strValue(intIdx)
            ' Letters start at 10 because AscW("A") is 65 and 65 - 55 = 10.
            Dim intVal As Integer = If(chrC = "<"c, 0, If(chrC <= "9"c, AscW(chrC) - 48, AscW(chrC) - 55))
            intSum += intVal * intWeight(intIdx Mod 3)
        Next
        ' Example: "AB1" gives 10×7 + 11×3 + 1×1 = 104, so the check digit must be '4'.
        Return ChrW(48 + intSum Mod 10) = chrDigit
    End Function

End Class
