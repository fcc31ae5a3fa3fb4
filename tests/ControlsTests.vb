
''' <summary>
''' Drives the custom controls directly, with no screen behind them: the function-key panel raising
''' its key event, and the text box's date check, character-mode filter and byte limit. Keys go
''' through the protected OnKeyPress by way of a small derived box. A key counts as accepted when
''' the control leaves Handled false.
''' </summary>
Public Class ControlsTests

    ' キー打鍵を試すための派生（OnKeyPress は Protected）
    Private Class tstBox
        Inherits NnsTextBox.NnsTextBox
        Public Function fncPress(ByVal ch As Char) As Boolean
            Dim e As New KeyPressEventArgs(ch)
            OnKeyPress(e)
            Return Not e.Handled
        End Function
    End Class

    <Fact>
    Public Sub Panel_RaisesOnlyForActiveKeyOfActivePanel()
        Dim pnl As New cntFkeyPanel86.cntFkeyPanel86
        Dim lst As New List(Of Integer)
        AddHandler pnl.cntFkey_Down, Sub(n) lst.Add(n)
        pnl.mcntFP_Init()
        ' Entry 0 works as a panel-wide switch. With it and key 12 both set, key 12 raises the
        ' event and key 5, never enabled, does not. Once entry 0 is cleared, key 12 raises nothing
        ' either.
        pnl.mcntFPintF_FUNC(0) = True
        pnl.mcntFPintF_FUNC(12) = True
        pnl.cntFkey_Down_Chk(12)
        pnl.cntFkey_Down_Chk(5)
        Assert.Equal({12}, lst.ToArray)
        pnl.mcntFPintF_FUNC(0) = False
        pnl.cntFkey_Down_Chk(12)
        Assert.Equal({12}, lst.ToArray)
    End Sub

    <Fact>
    Public Sub Date_FormattedOnLeaving_WrongDateRefused_EmptyPasses()
        Using frm As New Form
            Dim txt As New NnsTextBox.NnsTextBox With {
                .NnsMode = NnsTextBox.NnsTextBox.USE_MODE.MODE_TERMINAL_DATE,
                .NnsFormat = "0000/00/00", .NnsExitCheck = True, .NnsMsg = "入力の日付が正しくありません"}
            frm.Controls.Add(txt)
            frm.Show()
            frm.ActiveControl = txt
            ' Leaving the box through ValidateChildren applies NnsFormat, so the eight digits
            ' become 2015/01/01. fncDateChk alone accepts the leap day as it stands. It refuses
            ' 2015-02-30 without reformatting it and lets an empty box pass.
            txt.Text = "20150101"
            Assert.True(frm.ValidateChildren())
            Assert.Equal("2015/01/01", txt.Text)
            txt.Text = "2016/02/29"
            Assert.True(txt.fncDateChk())
            Assert.Equal("2016/02/29", txt.Text)
            txt.Text = "20150230"
            Assert.False(txt.fncDateChk())
            Assert.Equal("20150230", txt.Text)
            txt.Text = ""
            Assert.True(txt.fncDateChk())
        End Using
    End Sub

    <Fact>
    Public Sub EnNum_RefusesFullWidth()
        Dim txt As New tstBox With {.NnsCharMode = NnsTextBox.NnsTextBox.CHAR_MODE.EN_NUM}
        ' Assigning Text is filtered as well: the full-width letters are refused and the earlier
        ' text stays.
        txt.Text = "ABC<12"
        txt.Text = "ＡＢ"
        Assert.Equal("ABC<12", txt.Text)
        Assert.True(txt.fncPress("D"c))
        Assert.False(txt.fncPress("あ"c))
    End Sub

    <Fact>
    Public Sub LimitByte_FullWidthCountsTwo()
        Dim txt As New tstBox With {.NnsMaxByte = 3}
        ' A half-width character counts one byte and a full-width one two, so aあ already fills the
        ' limit of 3 and any added character is refused. With both characters selected, a typed b
        ' replaces them and fits in one byte.
        txt.Text = "aあ"
        txt.Text = "aあb"
        Assert.Equal("aあ", txt.Text)
        txt.SelectionStart = 2
        Assert.False(txt.fncPress("b"c))
        txt.SelectionStart = 0
        txt.SelectionLength = 2
        Assert.True(txt.fncPress("b"c))
    End Sub
End Class
