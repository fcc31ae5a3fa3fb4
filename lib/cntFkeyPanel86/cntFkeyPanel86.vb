Imports System.Drawing
Imports System.Windows.Forms

''' <summary>
''' ファンクションキーパネル。上段にメッセージ行、下段に F1～F12 のボタンを並べる。
''' 配列の添字はキー番号（1～24）、添字 0 はパネル全体の有効/無効。
''' </summary>
Public Class cntFkeyPanel86
    Inherits UserControl

    Public mcntFPintF_FUNC(24) As Boolean   'キー有効
    Public mcntFPstrL_NAME(24) As String    'キー名 ("F1")
    Public mcntFPstrB_NAME(24) As String    '表示名 ("終了")
    Public mcntFPcolBColor(24) As Color     '背景色
    Public mcntFPcolFColor(24) As Color     '文字色
    Public mcntFPstrMsg As String = ""      'メッセージ行

    Public Event cntFkey_Down(ByVal e As Integer)

    Private Const C_KEYS As Integer = 12
    Private mlblMsg As New Label
    ' The buttons are labels: a label takes no focus, so a click leaves the focus in the input box,
    ' just as a function key does.
    Private mlblKey(C_KEYS) As Label

    Public Sub New()
        SuspendLayout()
        mlblMsg.BorderStyle = BorderStyle.Fixed3D
        mlblMsg.BackColor = Color.White
        mlblMsg.TextAlign = ContentAlignment.MiddleLeft
        Controls.Add(mlblMsg)
        For intKey As Integer = 1 To C_KEYS
            mlblKey(intKey) = New Label
            mlblKey(intKey).BorderStyle = BorderStyle.Fixed3D
            mlblKey(intKey).TextAlign = ContentAlignment.MiddleCenter
            mlblKey(intKey).Tag = intKey
            AddHandler mlblKey(intKey).Click, AddressOf lblKey_Click
            Controls.Add(mlblKey(intKey))
        Next
        mcntFP_Init()
        ResumeLayout()
    End Sub

    ''' <summary>全キーを無効・空白にし、メッセージを消す。</summary>
    Public Sub mcntFP_Init()
        For intKey As Integer = 0 To 24
            mcntFPintF_FUNC(intKey) = False
            mcntFPstrL_NAME(intKey) = ""
            mcntFPstrB_NAME(intKey) = ""
            mcntFPcolBColor(intKey) = SystemColors.Control
            mcntFPcolFColor(intKey) = SystemColors.ControlText
        Next
        mcntFPstrMsg = ""
    End Sub

    ''' <summary>
    ''' F1～F12 とメッセージを配列の内容で表示し直す。無効なキーは空白。
    ''' The key number the form passes does not change what is shown: every key is redrawn.
    ''' </summary>
    Public Sub cntsubFP_Disp(ByVal intKey As Integer)
        For intNo As Integer = 1 To C_KEYS
            If fncActive(intNo) Then
                mlblKey(intNo).Text = mcntFPstrL_NAME(intNo) & vbCrLf & mcntFPstrB_NAME(intNo)
                mlblKey(intNo).BackColor = mcntFPcolBColor(intNo)
                mlblKey(intNo).ForeColor = mcntFPcolFColor(intNo)
            Else
                mlblKey(intNo).Text = ""
                mlblKey(intNo).BackColor = SystemColors.Control
                mlblKey(intNo).ForeColor = SystemColors.ControlText
            End If
        Next
        mlblMsg.Text = mcntFPstrMsg
    End Sub

    ''' <summary>キー intKey とパネルが有効なら cntFkey_Down(intKey) を発生させる。</summary>
    Public Sub cntFkey_Down_Chk(ByVal intKey As Integer)
        If fncActive(intKey) Then
            RaiseEvent cntFkey_Down(intKey)
        End If
    End Sub

    Private Function fncActive(ByVal intKey As Integer) As Boolean
        Return intKey >= 1 AndAlso intKey <= 24 AndAlso mcntFPintF_FUNC(0) AndAlso mcntFPintF_FUNC(intKey)
    End Function

    Private Sub lblKey_Click(sender As Object, e As EventArgs)
        cntFkey_Down_Chk(CInt(CType(sender, Label).Tag))
    End Sub

    ' メッセージ行は高さの 4 割、残りにキーを 12 等分で並べる。Laid out in OnLayout, which runs after the
    ' form's scaling, so the keys are not scaled twice.
    Protected Overrides Sub OnLayout(e As LayoutEventArgs)
        MyBase.OnLayout(e)
        Dim intMsgH As Integer = Height * 4 \ 10
        Dim intW As Integer = Width \ C_KEYS
        mlblMsg.SetBounds(0, 0, Width, intMsgH - 2)
        For intKey As Integer = 1 To C_KEYS
            mlblKey(intKey).SetBounds((intKey - 1) * intW, intMsgH, intW - 2, Height - intMsgH)
        Next
    End Sub
End Class
