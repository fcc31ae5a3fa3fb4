Imports System.ComponentModel
Imports System.Globalization
Imports System.Text
Imports System.Windows.Forms

''' <summary>
''' 入力チェック付きテキストボックス。
''' EN_NUM は半角文字のみ、LIMIT_BYTE は NnsMaxByte バイトまで（全角は 2 バイト）、
''' MODE_TERMINAL_DATE は日付（yyyymmdd / yyyy/mm/dd）を抜ける時に NnsFormat で表示する。
''' </summary>
Public Class NnsTextBox
    Inherits TextBox

    ''' <summary>
    ''' EN_NUM accepts a text only when its byte count equals its character count, so every
    ''' character must take one byte.
    ''' </summary>
    Public Enum CHAR_MODE
        NONE
        EN_NUM
    End Enum

    Public Enum USE_MODE
        ''' <summary>
        ''' LIMIT_BYTE is the only mode that caps the byte count at NnsMaxByte; MODE_TERMINAL_DATE
        ''' instead checks the date when the box is left.
        ''' </summary>
        LIMIT_BYTE
        MODE_TERMINAL_DATE
    End Enum

    Public Property NnsCharMode As CHAR_MODE = CHAR_MODE.NONE
    Public Property NnsMode As USE_MODE = USE_MODE.LIMIT_BYTE
    Public Property NnsMaxByte As Integer = 32767
    Public Property NnsFormat As String = ""
    Public Property NnsMsg As String = ""
    Public Property NnsExitCheck As Boolean
    Public Property NnsSelAll As Boolean
    ' 以下は使っていないモード用で、値を持つだけ
    Public Property NnsNextFocus As Boolean
    Public Property NnsDefault As String = ""
    Public Property NnsDecimal As Integer
    Public Property NnsErrValue As Boolean
    Public Property NnsMaxValue As Decimal
    Public Property NnsMinValue As Decimal
    Public Property NnsOnlyChar As String = ""
    Public Property Nnsﾏｲﾅｽ As Boolean

    ''' <summary>
    ''' Shared by every box. It is Nothing where Shift_JIS is unavailable, and fncByte then counts
    ''' bytes itself.
    ''' </summary>
    Private Shared mencSJIS As Encoding = fncSJIS()
    ''' <summary>
    ''' Restore point for OnTextChanged; only text that passes fncOK is stored here.
    ''' </summary>
    Private mstrOld As String = ""      '最後に受け付けた内容
    Private mblnBack As Boolean         '戻し中
    Private mblnEntered As Boolean      '入ってから抜けるまで

    Private Shared Function fncSJIS() As Encoding
        Try
            Return Encoding.GetEncoding("Shift_JIS")
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>Shift_JIS のバイト数。無い環境では U+00FF 超（半角カナ U+FF61～U+FF9F を除く）を 2 と数える。</summary>
    Private Shared Function fncByte(ByVal strText As String) As Integer
        If mencSJIS IsNot Nothing Then
            Return mencSJIS.GetByteCount(strText)
        End If
        Dim intLen As Integer = 0
        For Each ch As Char In strText
            ' Example: "ｱA漢" counts 1 + 1 + 2 = 4, because half-width katakana stays at one byte.
            intLen += If(AscW(ch) > &HFF AndAlso Not (ch >= ChrW(&HFF61) AndAlso ch <= ChrW(&HFF9F)), 2, 1)
        Next
        Return intLen
    End Function

    ''' <summary>strText がこのボックスの入力規則に合うか。</summary>
    Private Function fncOK(ByVal strText As String) As Boolean
        Dim intByte As Integer = fncByte(strText)
        ' Example: "12A" gives 3 bytes for 3 characters and passes; a full-width "１" gives 2 bytes
        ' for 1 character and fails.
        If NnsCharMode = CHAR_MODE.EN_NUM AndAlso intByte <> strText.Length Then
            Return False
        End If
        If NnsMode = USE_MODE.LIMIT_BYTE AndAlso intByte > NnsMaxByte Then
            Return False
        End If
        Return True
    End Function

    ' 打鍵: 入力後の内容が規則に合わなければ受け付けない。
    Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
        If Not Char.IsControl(e.KeyChar) Then
            ' Builds the text as it would be after the key replaces the selection: "abc" with "b"
            ' selected and "x" typed gives "axc".
            Dim strNew As String = Text.Remove(SelectionStart, SelectionLength).Insert(SelectionStart, e.KeyChar)
            If Not fncOK(strNew) Then
                e.Handled = True
                Return
            End If
        End If
        ' Control characters such as Backspace skip the check here; any result they produce still
        ' goes through OnTextChanged.
        MyBase.OnKeyPress(e)
    End Sub

    ' 貼り付け・代入: 規則に合わない内容は元に戻し、TextChanged も出さない。
    Protected Overrides Sub OnTextChanged(e As EventArgs)
        ' Assigning mstrOld below raises TextChanged again, and this flag makes that nested call
        ' return at once.
        If mblnBack Then Return
        If Not fncOK(Text) Then
            mblnBack = True
            Text = mstrOld
            ' After a restore the caret is put at the end of the restored text.
            SelectionStart = Text.Length
            mblnBack = False
            Return
        End If
        ' Only accepted text updates the restore point and reaches TextChanged handlers.
        mstrOld = Text
        MyBase.OnTextChanged(e)
    End Sub

    Protected Overrides Sub OnEnter(e As EventArgs)
        MyBase.OnEnter(e)
        ' Set here and cleared only when validation passes, so OnValidating checks only a box the
        ' user has been in.
        mblnEntered = True
        If NnsSelAll Then SelectAll()
    End Sub

    ' 抜ける時の日付チェック。正しくなければ NnsMsg を出してフォーカスを留める。Only a box that was entered is
    ' checked: Mono validates every box when the form closes, and a box never entered is not being left.
    Protected Overrides Sub OnValidating(e As CancelEventArgs)
        If mblnEntered AndAlso NnsMode = USE_MODE.MODE_TERMINAL_DATE AndAlso NnsExitCheck AndAlso Not fncDateChk() Then
            MsgBox(NnsMsg)
            e.Cancel = True
            Return
        End If
        ' On a cancelled check the flag stays set, so the next attempt to leave is checked again.
        mblnEntered = False
        MyBase.OnValidating(e)
    End Sub

    ''' <summary>
    ''' 日付チェック: 空は可。yyyymmdd か yyyy/mm/dd の実在する日付なら NnsFormat で表示し直して True、
    ''' それ以外は内容を変えずに False。
    ''' </summary>
    Public Function fncDateChk() As Boolean
        If Text = "" Then Return True
        Dim dtm As DateTime
        ' Both formats need two-digit month and day, so "2015/1/1" fails, and an impossible date
        ' such as 20150230 fails too.
        If Not DateTime.TryParseExact(Text, {"yyyyMMdd", "yyyy/MM/dd"}, CultureInfo.InvariantCulture, DateTimeStyles.None, dtm) Then
            Return False
        End If
        ' NnsFormat "0000/00/00" turns 20150101 into 2015/01/01.
        Text = (dtm.Year * 10000 + dtm.Month * 100 + dtm.Day).ToString(NnsFormat)
        Return True
    End Function
End Class
