' Collects a foreign shopper's passport details for one sales slip, identified by the date, store,
' register, slip date and slip number given to the constructor, and prints two tax-exemption
' reports for that slip. Load starts the shared DB layer, opens or reuses the connection, and
' reads store settings from the name master: the passport entry mode, tax office, place for tax
' payment, seller and selling place. Passport fields come from a scanned machine-readable string
' or are typed by hand, and F11 switches between the two. Hidden text boxes mirror into the labels
' shown over them. F12 checks the number, stamps the nationality onto the slip's detail rows,
' pairs the detail rows into report lines and prints both reports as one document.
Option Strict On
Imports clsCommDB
Imports mPosMrdParser
Imports Oracle.DataAccess.Client

Public Class mFrm免税印刷
    ''' <summary>
    ''' Set to True only when Load opened the connection itself, so FormClosed closes only a
    ''' connection this form opened and leaves one passed in through CommDB open.
    ''' </summary>
    Private blnDBOpen As Boolean = False
    '関数キー指定配列
    Private Fkey(24) As Boolean

    ' Ｆキー状態定数(FKey(n)をTrue（状態）にすると表示～)
    Private Const C_F終了 As Integer = 1
    ''' <summary>
    ''' Each value equals its function key number, because KeyDown turns F1 into 1 and F12 into 12.
    ''' The same value indexes the panel's per-key arrays.
    ''' </summary>
    Private Const C_F中止 As Integer = 3
    Private Const C_F表示 As Integer = 5
    Private Const C_F即印字 As Integer = 6
    Private Const C_FＰＤＦ As Integer = 7
    Private Const C_FＣＳＶ As Integer = 8
    Private Const C_F切替 As Integer = 11
    Private Const C_F印刷 As Integer = 12

    ''' <summary>
    ''' The five slip key values are kept in properties and bound into both the detail query and the
    ''' detail update.
    ''' </summary>
    Public Sub New(
             ByVal sdate As Integer,
             ByVal tenpo As Integer,
             ByVal regno As Integer,
             ByVal ddate As Integer,
             ByVal denp As Integer)

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        Me.SDate = sdate
        Me.Tenpo = tenpo
        Me.RegNo = regno
        Me.DDate = ddate
        Me.Denp = denp

        ' Each label is placed exactly over its text box, so SetInputMode can swap which of the
        ' two is visible without moving anything on screen.
        lblNo.Location = txtNo.Location
        lblPassportEtc.Location = txtPassportEtc.Location
        lblNationality.Location = txtNationality.Location
        lblName.Location = txtName.Location
        lblDateOfBirth.Location = txtDateOfBirth.Location

    End Sub

    ''' <summary>
    '''  終了処理（フォームクローズ時）
    ''' </summary>
    Private Sub mFrm免税印刷_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' The shared end routine always runs, but the connection is closed only when Load opened
        ' it.
        Call gobjCommDB.psb共通終了()
        If (blnDBOpen = True) Then
            gobjCommDB.mcnnMate.Close()
        End If
    End Sub

    ''' <summary>
    ''' Must be set before the form loads, because Load calls gobjCommDB directly. It fills both the
    ''' shared connection and the shared DB object.
    ''' </summary>
    Public WriteOnly Property CommDB() As mclsCommDB
        Set(ByVal value As mclsCommDB)
            gcnnMate = value.mcnnMate
            gobjCommDB = value
        End Set
    End Property
    ''' <summary>
    ''' The title goes into a shared global that Shown copies into lblTITLE.
    ''' </summary>
    Public WriteOnly Property strTitle() As String
        Set(ByVal value As String)
            gstrTitle = value
        End Set
    End Property
    Public WriteOnly Property intBara() As Integer
        Set(ByVal value As Integer)
            gintBara = value
        End Set
    End Property
    Public WriteOnly Property intSyohnTenpoLock() As Integer
        Set(ByVal value As Integer)
            gintSyohnTenpoLock = value
        End Set
    End Property
    Public WriteOnly Property intSyoriTenpo() As Integer
        Set(ByVal value As Integer)
            gintSyoriTenpo = value
        End Set
    End Property

    ''' <summary>
    ''' Runs in this order: common start, connection, server date, company and store, name-master
    ''' settings, then blank fields in scan mode. A failure in either of the first two steps closes
    ''' the form before anything else runs.
    ''' </summary>
    Private Sub mFrm免税印刷_Load(sender As Object, e As EventArgs) Handles Me.Load
        gstrVER = "Ver " & ProductVersion

        ' The name-master reader is created once and reused for every lookup below.
        If objSname Is Nothing Then
            objSname = New clsSNAME.mclsSNAME
        End If

        gstrAPL_PATH = Application.StartupPath
        gobjCommDB.mstrPATH = gstrAPL_PATH                             '//パス設定

        ' Exit Sub after Close keeps the later steps from running against a DB layer that did not
        ' start.
        If Not gobjCommDB.pfc共通開始(Nothing) Then
            MsgBox("プログラム開始できませんでした。強制終了いたします。")
            Me.Close()
            Exit Sub
        End If

        'データベースが開いているかチェック
        If gcnnMate.State = ConnectionState.Closed Then
            '閉じている場合は、開く
            If Not gobjCommDB.pfcDBOpen() Then
                '//DBに接続できない場合は終了
                MsgBox("データベースに接続できませんでした。強制終了いたします。")
                Me.Close()
                Exit Sub
            End If
            ' Records that this form owns the connection it just opened.
            blnDBOpen = True
        Else
            '開いている場合は、クラスをインスタンスしたものに接続情報を設定
            gobjCommDB.mcnnMate = gcnnMate
        End If

        ' Whichever branch ran, the name reader and the global connection now both use the
        ' connection held by gobjCommDB.
        objSname.mobjcommDB = gobjCommDB
        gcnnMate = gobjCommDB.mcnnMate
        objSname.mcnnMate = gobjCommDB.mcnnMate

        ' Fills mintSYSDATE and mintSYSDATE_Time from the server, and the next two lines read
        ' them.
        gobjCommDB.pfcGetSysdate()

        'システム日付・時刻の設定メイン日付とサブ日付(time型)
        gintSTART_Date = gobjCommDB.mintSYSDATE
        gintSTART_Time = gobjCommDB.mintSYSDATE_Time

        '会社・店舗を初期化
        gintIni会社 = CInt(gobjCommDB.Xml初期設定.Xml会社)
        gintIni店舗 = CInt(gobjCommDB.Xml初期設定.Xml店舗)

        ' Each lookup sets the key on the first record and calls fncその他名_get. When the call
        ' returns False, the setting keeps the empty value assigned just before it.
        With objSname
            ' ソースモード
            .mudtSNAME(0).mintKAISYA = gintIni会社
            ' The main key stays 49 for every lookup below. Only the sub key changes.
            .mudtSNAME(0).mintMAIN = 49
            .mudtSNAME(0).mlngSUB = 3
            ' When sub 3 is found with VALUE1 = 2, passport data must be scanned twice and
            ' compared. Otherwise one scan is parsed directly. The two Enter handlers are stored
            ' in delegate fields, so the mode is fixed for the life of the form.
            If .fncその他名_get() AndAlso .mudtSNAME(0).mdecVALUE1 = 2 Then
                txtPassportData2.Visible = True
                ' In double-entry mode the first Enter only clears the message and moves focus to
                ' the second box. Parsing waits until the second entry has been made.
                PassPortDataKeyDownAction = (
                        Sub(_sender As Object, _e As KeyEventArgs)
                            SelectNextControl(ActiveControl, Not _e.Shift, True, True, True)
                            CntFP.mcntFPstrMsg = ""
                            CntFP.cntsubFP_Disp(C_F表示)
                            CntFP.Refresh()
                        End Sub
                    )
                PassPortData2KeyDownAction = (
                        Sub(_sender As Object, _e As KeyEventArgs)
                            '入力されたパスポートデータが2つ一致するかチェック
                            If txtPassportData.Text <> txtPassportData2.Text Then
                                ' On a mismatch both boxes are cleared and focus returns to the
                                ' first one, so the operator has to scan twice again.
                                CntFP.mcntFPstrMsg = "パスポートデータが一致しません。"
                                txtPassportData.Clear()
                                txtPassportData2.Clear()
                                txtPassportData.Focus()
                            Else
                                ' Parsing starts only after the two entries match. A parse failure
                                ' also clears both boxes.
                                If ParsePassportData(txtPassportData.Text) Then
                                    CntFP.mcntFPstrMsg = ""
                                    SelectNextControl(ActiveControl, Not _e.Shift, True, True, True)
                                Else
                                    CntFP.mcntFPstrMsg = "パスポートデータの解析に失敗しました。"
                                    txtPassportData.Clear()
                                    txtPassportData2.Clear()
                                    txtPassportData.Focus()
                                End If
                            End If
                            ' The panel is redrawn in every branch, so an error message appears or
                            ' a stale one disappears.
                            CntFP.cntsubFP_Disp(C_F表示)
                            CntFP.Refresh()
                        End Sub
                    )
            Else
                ' Single-entry mode parses on Enter. A failure clears only the first box and
                ' leaves focus in it for a rescan.
                PassPortDataKeyDownAction = (
                        Sub(_sender As Object, _e As KeyEventArgs)
                            If ParsePassportData(txtPassportData.Text) Then
                                CntFP.mcntFPstrMsg = ""
                                SelectNextControl(ActiveControl, Not _e.Shift, True, True, True)
                            Else
                                CntFP.mcntFPstrMsg = "パスポートデータの解析に失敗しました。"
                                txtPassportData.Clear()
                            End If
                            CntFP.cntsubFP_Disp(C_F表示)
                            CntFP.Refresh()
                        End Sub
                    )
                ' A no-op handler keeps the field set, so the Invoke in KeyDown never runs on
                ' Nothing.
                PassPortData2KeyDownAction = (
                        Sub(_sender As Object, _e As KeyEventArgs)
                            '空のイベントハンドラ
                        End Sub
                    )
            End If

            ' 税関
            .mudtSNAME(0).mlngSUB = 4
            ' Each setting is reset to empty before its lookup, so a missing row gives empty text
            ' rather than Nothing when CreateTaxFreeData joins the settings.
            taxOfficeConcerned = String.Empty
            If .fncその他名_get() Then
                taxOfficeConcerned = .mudtSNAME(0).mstrNM2
            End If

            ' 納税地
            .mudtSNAME(0).mlngSUB = 5
            placeForTaxPayment = String.Empty
            If .fncその他名_get() Then
                placeForTaxPayment = .mudtSNAME(0).mstrNM2
            End If

            ' 納税地その2
            .mudtSNAME(0).mlngSUB = 6
            ' The second part is appended directly to the first in CreateTaxFreeData, with no
            ' separator.
            placeForTaxPayment2 = String.Empty
            If .fncその他名_get() Then
                placeForTaxPayment2 = .mudtSNAME(0).mstrNM2
            End If

            ' 販売事業者名
            .mudtSNAME(0).mlngSUB = 7
            sellersName = String.Empty
            If .fncその他名_get() Then
                sellersName = .mudtSNAME(0).mstrNM2
            End If

            ' 販売場所
            .mudtSNAME(0).mlngSUB = 8
            sellingPlace = String.Empty
            If .fncその他名_get() Then
                sellingPlace = .mudtSNAME(0).mstrNM2
            End If

            ' 販売場所その2
            .mudtSNAME(0).mlngSUB = 9
            sellingPlace2 = String.Empty
            If .fncその他名_get() Then
                sellingPlace2 = .mudtSNAME(0).mstrNM2
            End If
        End With

        ' The form opens with blank fields and the scanned-entry boxes enabled.
        ClearText()
        SetInputMode(False)
    End Sub

    Private Sub ClearText()
        ' Returns every input to blank, shows the purchase date again from DDate and checks the
        ' first residence-status button.
        txtPassportData.Text = String.Empty
        txtPassportData2.Text = String.Empty
        ' DDate is a yyyymmdd integer formatted with a digit mask, so 12345678 becomes
        ' "1234/56/78".
        lblDateOfPurchase.Text = DDate.ToString("0000/00/00")
        txtNo.Text = String.Empty
        lblNo.Text = String.Empty
        txtPassportEtc.Text = String.Empty
        lblPassportEtc.Text = String.Empty
        txtNationality.Text = String.Empty
        lblNationality.Text = String.Empty
        txtName.Text = String.Empty
        lblName.Text = String.Empty
        txtDateOfBirth.Text = String.Empty
        lblDateOfBirth.Text = String.Empty
        txtDateOfLanding.Text = String.Empty
        RadioButton1.Checked = True
    End Sub

    ''' <summary>
    ''' Manual mode shows the editable text boxes and disables the scan boxes. Scan mode hides the
    ''' text boxes and shows the labels that mirror them. txtPassportData.Enabled therefore also
    ''' works as the current-mode flag that F11 reads. The date of landing box is not touched and
    ''' stays editable in both modes.
    ''' </summary>
    Private Sub SetInputMode(ByVal isManual As Boolean)
        txtNo.Visible = isManual
        txtPassportEtc.Visible = isManual
        txtNationality.Visible = isManual
        txtName.Visible = isManual
        txtDateOfBirth.Visible = isManual

        txtPassportData.Enabled = Not isManual
        txtPassportData2.Enabled = Not isManual
        lblNo.Visible = Not isManual
        lblPassportEtc.Visible = Not isManual
        lblNationality.Visible = Not isManual
        lblName.Visible = Not isManual
        lblDateOfBirth.Visible = Not isManual
    End Sub

    '
    ' 画面初期処理
    '
    Private Sub mfrm_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Shown runs after Load, so the title set through strTitle before the form opens is
        ' already in place.
        lblTITLE.Text = gstrTitle
        Text = " "
        lblVer.Text = gstrVER

        ' The panel is initialised first so that the per-key settings below are not overwritten.
        CntFP.mcntFP_Init() 'キーパネルの初期化

        'メニュー　コマンドボタン設定
        With Me.CntFP
            .mcntFPintF_FUNC(0) = True
            .mcntFPintF_FUNC(C_F終了) = True
            .mcntFPstrL_NAME(C_F終了) = "F1"
            .mcntFPstrB_NAME(C_F終了) = "終了"
            .mcntFPcolBColor(C_F終了) = Color.LightCoral
            .mcntFPcolFColor(C_F終了) = Color.Black
            .mcntFPintF_FUNC(C_F中止) = True
            .mcntFPstrL_NAME(C_F中止) = "F3"
            .mcntFPstrB_NAME(C_F中止) = "中止"
            .mcntFPcolBColor(C_F中止) = Color.LightPink
            .mcntFPcolFColor(C_F中止) = Color.Red

            ' F5 to F8 get captions and colours, but their function flag is False and the key
            ' handler below has no case for them. C_F表示 is also passed to cntsubFP_Disp to redraw
            ' status messages.
            .mcntFPintF_FUNC(C_F表示) = False
            .mcntFPstrL_NAME(C_F表示) = "F5"
            .mcntFPstrB_NAME(C_F表示) = "表示"
            .mcntFPcolBColor(C_F表示) = Color.LightGray
            .mcntFPcolFColor(C_F表示) = Color.Black
            .mcntFPintF_FUNC(C_F即印字) = False
            .mcntFPstrL_NAME(C_F即印字) = "F6"
            .mcntFPstrB_NAME(C_F即印字) = "即印字"
            .mcntFPcolBColor(C_F即印字) = Color.LightGray
            .mcntFPcolFColor(C_F即印字) = Color.Black
            .mcntFPintF_FUNC(C_FＰＤＦ) = False
            .mcntFPstrL_NAME(C_FＰＤＦ) = "F7"
            .mcntFPstrB_NAME(C_FＰＤＦ) = "ＰＤＦ"
            .mcntFPcolBColor(C_FＰＤＦ) = Color.LightGray
            .mcntFPcolFColor(C_FＰＤＦ) = Color.Black
            .mcntFPintF_FUNC(C_FＣＳＶ) = False
            .mcntFPstrL_NAME(C_FＣＳＶ) = "F8"
            .mcntFPstrB_NAME(C_FＣＳＶ) = "ＣＳＶ"
            .mcntFPcolBColor(C_FＣＳＶ) = Color.LightGray
            .mcntFPcolFColor(C_FＣＳＶ) = Color.Black

            .mcntFPintF_FUNC(C_F切替) = True
            .mcntFPstrL_NAME(C_F切替) = "F11"
            .mcntFPstrB_NAME(C_F切替) = "切替"
            .mcntFPcolBColor(C_F切替) = Color.LightGray
            .mcntFPcolFColor(C_F切替) = Color.Black
            .mcntFPintF_FUNC(C_F印刷) = True
            .mcntFPstrL_NAME(C_F印刷) = "F12"
            .mcntFPstrB_NAME(C_F印刷) = "印刷"
            .mcntFPcolBColor(C_F印刷) = Color.WhiteSmoke
            .mcntFPcolFColor(C_F印刷) = Color.DarkGreen

        End With

        ' Draws the panel once all key settings are in place.
        CntFP.cntsubFP_Disp(C_F終了) 'ファンクションキーの表示
    End Sub

    '   ファンクションキー設定
    Private Sub mfrm_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' F1 to F24 are turned into 1 to 24 and handed to the panel. For example, F11 becomes 11,
        ' which is C_F切替, handled in CntFP_cntFkey_Down.
        If e.KeyCode >= Keys.F1 And e.KeyCode <= Keys.F24 Then
            Call CntFP.cntFkey_Down_Chk(e.KeyCode - Keys.F1 + 1)
        ElseIf e.KeyCode = Keys.Enter Then
            If ActiveControl Is txtPassportData Then
                ' Enter in either scan box runs the handler chosen at Load. Anywhere else, Enter
                ' moves forward and Shift+Enter moves backward.
                PassPortDataKeyDownAction.Invoke(sender, e)
            ElseIf ActiveControl Is txtPassportData2 Then
                PassPortData2KeyDownAction.Invoke(sender, e)
            Else
                SelectNextControl(ActiveControl, Not e.Shift, True, True, True)
            End If
        ElseIf e.KeyCode = Keys.Up OrElse e.KeyCode = Keys.Down Then
            ' Down moves to the next control and Up to the previous one, wrapping around at the
            ' ends.
            SelectNextControl(ActiveControl, e.KeyCode = Keys.Down, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' MrdFactory builds a reader for the raw string. Only when the data is valid are the text
    ''' boxes filled, and TextChanged copies them into the labels. Invalid data leaves every field
    ''' as it was and returns False.
    ''' </summary>
    Private Function ParsePassportData(ByVal [data] As String) As Boolean
        Dim factory As MrdFactory = New MrdFactory()
        Dim mrd As IMachineReadableData = factory.Create([data])
        If mrd.IsValid Then
            txtNo.Text = mrd.Number
            txtPassportEtc.Text = mrd.Type
            txtNationality.Text = mrd.Nationality
            txtName.Text = mrd.Fullname
            Dim dob As DateTime
            ' The machine-readable birth date has a two-digit year, taken as the latest such year
            ' up to this one: in 2026 "850412" becomes 1985/04/12 and "050412" 2005/04/12. A value
            ' that does not parse leaves the birth date blank, but the parse still counts as successful.
            Dim culture As Globalization.CultureInfo = CType(Globalization.CultureInfo.InvariantCulture.Clone(), Globalization.CultureInfo)
            ' InvariantCulture is read-only, so the clone is what allows its calendar's
            ' TwoDigitYearMax to be changed.
            culture.Calendar.TwoDigitYearMax = DateTime.Today.Year
            If DateTime.TryParseExact(mrd.DateOfBirth, "yyMMdd", culture, Globalization.DateTimeStyles.None, dob) Then
                txtDateOfBirth.Text = dob.ToString("yyyy/MM/dd")
            Else
                txtDateOfBirth.Text = String.Empty
            End If
        End If
        Return mrd.IsValid
    End Function

    ''' <summary>
    ''' These five values are the slip key, set by the constructor and bound into both SQL
    ''' statements.
    ''' </summary>
    Public Property SDate As Integer
    Public Property Tenpo As Integer
    Public Property RegNo As Integer
    Public Property DDate As Integer
    Public Property Denp As Integer
    ''' <summary>
    ''' Optional. When blank, the report document keeps its default printer.
    ''' </summary>
    Public Property PrinterName As String

    Private objSname As clsSNAME.mclsSNAME

    ' 納税地等
    Private taxOfficeConcerned As String
    Private placeForTaxPayment As String
    Private placeForTaxPayment2 As String
    Private sellersName As String
    Private sellingPlace As String
    Private sellingPlace2 As String

    'パスポートデータで Enter
    Private PassPortDataKeyDownAction As Action(Of Object, KeyEventArgs)

    'パスポートデータ２で Enter
    Private PassPortData2KeyDownAction As Action(Of Object, KeyEventArgs)


    ''' <summary>
    ''' ファンクションキー
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub CntFP_cntFkey_Down(ByVal e As Integer) Handles CntFP.cntFkey_Down
        ' e is the function key number. F1 closes the form, F3 resets it, F11 switches the input
        ' mode and F12 prints.
        Select Case e
            Case C_F終了
                Me.Close()
            ' Returns the form to blank scan mode and clears any message.
            Case C_F中止
                ClearText()
                SetInputMode(False)
                CntFP.mcntFPstrMsg = ""
                CntFP.cntsubFP_Disp(C_F表示)
                CntFP.Refresh()

                txtPassportData.Focus()
            Case C_F切替
                ' Enabled is True in scan mode, so passing it switches to manual mode, and the
                ' reverse also holds. Trace: scan mode gives Enabled True, SetInputMode(True) sets
                ' Enabled to False, and focus goes to txtNo.
                SetInputMode(txtPassportData.Enabled)
                If txtPassportData.Enabled Then
                    txtPassportData.Focus()
                Else
                    txtNo.Focus()
                End If
            Case C_F印刷
                ' The form closes after any run that passes the number check and the slip update,
                ' including a run with nothing printed.
                If PrintReport() Then
                    Me.Close()
                End If
        End Select
    End Sub

    Private Sub txtPassportData_Enter(sender As Object, e As EventArgs) Handles txtPassportData.Enter, txtPassportData2.Enter
        ' The whole text is selected on entry, so a new scan replaces the old data instead of
        ' appending to it.
        Dim tx As TextBox = TryCast(sender, TextBox)
        tx.SelectAll()
    End Sub

    Private Sub txtBox_TextChanged(sender As Object, e As EventArgs) Handles txtNo.TextChanged, txtPassportEtc.TextChanged, txtNationality.TextChanged, txtName.TextChanged, txtDateOfBirth.TextChanged
        ' Keeps each label equal to its text box. Scan mode therefore shows parsed values, and
        ' edits made in manual mode still show after switching back.
        Dim tb As TextBox = TryCast(sender, TextBox)
        Select Case True
            Case tb Is txtNo
                lblNo.Text = txtNo.Text
            Case tb Is txtPassportEtc
                lblPassportEtc.Text = txtPassportEtc.Text
            Case tb Is txtNationality
                lblNationality.Text = txtNationality.Text
            Case tb Is txtName
                lblName.Text = txtName.Text
            Case tb Is txtDateOfBirth
                lblDateOfBirth.Text = txtDateOfBirth.Text
        End Select
    End Sub

    ''' <summary>
    ''' Returns False only when the number is blank or the slip update fails. Any other run returns
    ''' True. The steps are: check the number, build the header, read the details, update the slip,
    ''' render both reports, merge them and print.
    ''' </summary>
    Private Function PrintReport() As Boolean

        ' The number is the only field this code requires.
        If String.IsNullOrWhiteSpace(txtNo.Text) Then
            CntFP.mcntFPstrMsg = "番号を入力して下さい。"
            CntFP.cntsubFP_Disp(C_F表示)
            CntFP.Refresh()
            Return False
        End If

        CntFP.mcntFPstrMsg = "印刷中・・・"
        CntFP.cntsubFP_Disp(C_F表示)
        CntFP.Refresh()
        ' The header is built from the current fields before any database work, so later steps all
        ' use the same values.
        Dim data As TaxFreeData = CreateTaxFreeData()
        Dim details As IList(Of TaxFreeDetail) = GetDetails()

        ' A failed detail query also ends up here, because GetDetails returns an empty list when
        ' the read fails.
        If details.Count = 0 Then
            CntFP.mcntFPstrMsg = "印刷する伝票はありません。処理を中止します。"
            CntFP.cntsubFP_Disp(C_F表示)
            CntFP.Refresh()
        Else
            'URTZMのMEN_STATE,MEN_STATE_CDの設定
            If Not UpdateUrtzmState(data.Nationality) Then
                CntFP.mcntFPstrMsg = "伝票の更新に失敗しました。処理を中止します。"
                CntFP.cntsubFP_Disp(C_F表示)
                CntFP.Refresh()
                Return False
            End If

            Dim rpt1 As New rpt購入記録票
            ' Both reports get the same header object and the same detail list.
            rpt1.TaxFreeData = data
            rpt1.DataSource = details
            rpt1.Run(False)

            Dim rpt2 As New rpt購入誓約書
            rpt2.TaxFreeData = data
            rpt2.DataSource = details
            rpt2.Run(False)

            ' The second report's pages are appended to the first, so both print as one job.
            rpt1.Document.Pages.AddRange(rpt2.Document.Pages)

            If Not String.IsNullOrWhiteSpace(PrinterName) Then
                rpt1.Document.Printer.PrinterName = PrinterName
            End If

            GrapeCity.ActiveReports.PrintExtension.Print(rpt1.Document, False, False, False)

            CntFP.mcntFPstrMsg = "印刷処理完了"
            CntFP.cntsubFP_Disp(C_F表示)
            CntFP.Refresh()
        End If

        Return True

    End Function

    ''' <summary>
    ''' Combines the store settings read at Load with the values now on screen. The purchase date
    ''' comes from DDate, not from user input.
    ''' </summary>
    Private Function CreateTaxFreeData() As TaxFreeData
        Dim data As New TaxFreeData
        data.Tenpo = Tenpo
        data.RegNo = RegNo
        data.Denp = Denp
        data.TaxOfficeConcerned = taxOfficeConcerned
        data.SellersName = sellersName
        ' The two parts are joined with no separator: "A" and "B" give "AB".
        data.PlaceForTaxPayment = String.Format("{0}{1}", placeForTaxPayment, placeForTaxPayment2)
        data.SellingPlace = String.Format("{0}{1}", sellingPlace, sellingPlace2)
        data.DateOfPurchase = DDate.ToString("0000/00/00")
        data.PassportEtc = txtPassportEtc.Text
        data.No = txtNo.Text
        ' Every control in the group is cast to RadioButton, so the group may hold only radio
        ' buttons. The first checked button wins, and RadioButton6 gives an empty status.
        For Each ctrl As RadioButton In grpStatusOfResidence.Controls
            If ctrl.Checked Then
                If ctrl Is RadioButton6 Then
                    data.StatusOfResidence = String.Empty
                Else
                    data.StatusOfResidence = ctrl.Text
                End If
                Exit For
            End If
        Next
        data.Nationality = txtNationality.Text
        ' The date of landing is passed on exactly as typed, with no format check.
        data.DateOfLanding = txtDateOfLanding.Text
        data.Name = txtName.Text
        data.DateOfBirth = txtDateOfBirth.Text

        Return data
    End Function

    ''' <summary>
    ''' Reads the slip's detail lines and pairs them up. Lines with MENKUBN 1 fill the general side
    ''' of each item and lines with MENKUBN 2 fill the consumables side. The header totals are
    ''' carried on every item.
    ''' </summary>
    Private Function GetDetails() As IList(Of TaxFreeDetail)
        Dim details As New List(Of TaxFreeDetail)

        '印刷する明細取得
        Dim builder As New System.Text.StringBuilder()
        builder.Append("SELECT ")
        builder.Append("    B.GYO, ")
        builder.Append("    B.MENKUBN, ")
        ' A JAN of 0 takes the name from the department master. Otherwise the name comes from the
        ' product master. The left joins keep a line even when no master row matches, giving a
        ' null name.
        builder.Append("    DECODE(B.JAN, 0, D.NM, C.NM) AS NM, ")
        builder.Append("    B.KOSU, ")
        builder.Append("    B.URKIN, ")
        builder.Append("    B.URKEI, ")
        builder.Append("    A.DATA5 AS IPPANTAX, ")
        builder.Append("    A.DATA7 AS SYOMOUTAX, ")
        builder.Append("    A.DATA10 AS IPPANURKEI, ")
        builder.Append("    A.DATA11 AS SYOMOUURKEI ")
        builder.Append("FROM ")
        builder.Append("    URTZT A, ")
        builder.Append("    URTZM B ")
        builder.Append("    LEFT JOIN SYOHN C ON (C.KAISYA=B.KAISYA AND C.TENPO=B.TENPO AND C.CD=B.JAN) ")
        builder.Append("    LEFT JOIN BUMON D ON (D.KAISYA=B.KAISYA AND D.CD=B.BUMON) ")
        builder.Append("WHERE ")
        builder.Append("    A.KAISYA=:kaisya AND ")
        builder.Append("    A.S_DATE=:sdate AND ")
        builder.Append("    A.TENPO=:tenpo AND ")
        builder.Append("    A.REGNO=:regno AND ")
        builder.Append("    A.DDATE=:ddate AND ")
        builder.Append("    A.DENP=:denp AND ")
        ' Only header rows with DKUBN 82 and DELDATE 0 qualify. Detail rows must match the
        ' header's full key, including KUBN and KYAKU, and have BGYO 0 and DELDATE 0.
        builder.Append("    A.DKUBN=82 AND ")
        builder.Append("    A.DELDATE=0 AND ")
        builder.Append("    B.KAISYA=A.KAISYA AND ")
        builder.Append("    B.S_DATE=A.S_DATE AND ")
        builder.Append("    B.TENPO=A.TENPO AND ")
        builder.Append("    B.REGNO=A.REGNO AND ")
        builder.Append("    B.KUBN=A.KUBN AND ")
        builder.Append("    B.KYAKU=A.KYAKU AND ")
        builder.Append("    B.DDATE=A.DDATE AND ")
        builder.Append("    B.DENP=A.DENP AND ")
        builder.Append("    B.BGYO=0 AND ")
        builder.Append("    B.DELDATE=0 ")
        builder.Append("ORDER BY ")
        builder.Append("    B.MENKUBN, ")
        builder.Append("    B.GYO ")

        Dim command As New OracleCommand(builder.ToString)
        ' Parameters are bound by name rather than by position, which matches each value to its
        ' placeholder whatever order the parameters are added in.
        command.BindByName = True
        command.Parameters.Add(New OracleParameter("kaisya", gintIni会社))
        command.Parameters.Add(New OracleParameter("sdate", SDate))
        command.Parameters.Add(New OracleParameter("tenpo", Tenpo))
        command.Parameters.Add(New OracleParameter("regno", RegNo))
        command.Parameters.Add(New OracleParameter("ddate", DDate))
        command.Parameters.Add(New OracleParameter("denp", Denp))

        Dim dt As New DataTable
        ' When the read fails the table stays empty and an empty list is returned.
        If DataTableRead(command, dt) Then
            '一般と税務を手動でマージしていく
            Dim ippanRows = dt.Select("MENKUBN = 1")
            Dim syomouRows = dt.Select("MENKUBN = 2")
            Dim ippanRowsLen = ippanRows.Length
            Dim syomouRowsLen = syomouRows.Length
            ' The item count is the larger of the two groups. For example, 3 general rows and 1
            ' consumables row give 3 items: item 0 holds both sides, and items 1 and 2 hold only
            ' the general side, with the consumables fields left at their defaults.
            Dim rowsLen As Integer = If(ippanRowsLen <= syomouRowsLen, syomouRowsLen, ippanRowsLen)

            For idx = 0 To rowsLen - 1
                Dim item As New TaxFreeDetail
                If idx < ippanRowsLen Then
                    item.IppanName = DBCast(Of String)(ippanRows(idx).Item("NM"))
                    item.IppanUrkin = DBCast(Of Decimal)(ippanRows(idx).Item("URKIN"))
                    item.IppanUrkei = DBCast(Of Decimal)(ippanRows(idx).Item("URKEI"))
                    item.IppanKosu = DBCast(Of Decimal)(ippanRows(idx).Item("KOSU"))
                    item.TotalIppanUrkei = DBCast(Of Decimal)(ippanRows(idx).Item("IPPANURKEI"))
                    item.TotalSyomouUrkei = DBCast(Of Decimal)(ippanRows(idx).Item("SYOMOUURKEI"))
                    item.TotalIppanTaxFreeAmount = DBCast(Of Decimal)(ippanRows(idx).Item("IPPANTAX"))
                    item.TotalSyomouTaxFreeAmount = DBCast(Of Decimal)(ippanRows(idx).Item("SYOMOUTAX"))
                End If
                If idx < syomouRowsLen Then
                    item.SyomouName = DBCast(Of String)(syomouRows(idx).Item("NM"))
                    item.SyomouKosu = DBCast(Of Decimal)(syomouRows(idx).Item("KOSU"))
                    item.SyomouUrkin = DBCast(Of Decimal)(syomouRows(idx).Item("URKIN"))
                    item.SyomouUrkei = DBCast(Of Decimal)(syomouRows(idx).Item("URKEI"))
                    ' When both sides exist, the totals are taken from the consumables row,
                    ' overwriting those just read from the general row.
                    item.TotalIppanUrkei = DBCast(Of Decimal)(syomouRows(idx).Item("IPPANURKEI"))
                    item.TotalSyomouUrkei = DBCast(Of Decimal)(syomouRows(idx).Item("SYOMOUURKEI"))
                    item.TotalIppanTaxFreeAmount = DBCast(Of Decimal)(syomouRows(idx).Item("IPPANTAX"))
                    item.TotalSyomouTaxFreeAmount = DBCast(Of Decimal)(syomouRows(idx).Item("SYOMOUTAX"))
                End If

                details.Add(item)
            Next
        End If

        Return details
    End Function

    ''' <summary>
    ''' A DBNull becomes Nothing, which for Decimal is 0 and for String is Nothing. Any other value
    ''' is converted to T.
    ''' </summary>
    Private Function DBCast(Of T)(ByVal item As Object) As T
        If Convert.IsDBNull(item) Then
            Return Nothing
        End If

        Return CType(item, T)
    End Function

    ''' <summary>
    ''' Clears the table, runs the query on the shared connection and loads every row. On any
    ''' exception it logs the SQL text and each parameter name and value, then returns False. The
    ''' reader is closed in both cases.
    ''' </summary>
    Private Function DataTableRead(ByVal command As OracleCommand, ByVal dt As DataTable) As Boolean

        Dim dr As OracleDataReader = Nothing

        Try
            dt.Clear()
            command.Connection = gcnnMate
            dr = command.ExecuteReader

            dt.Load(dr, LoadOption.OverwriteChanges)

            Return True

        Catch ex As Exception
            Dim message As New System.Text.StringBuilder
            message.Append(command.CommandText)
            For Each item As OracleParameter In command.Parameters
                message.AppendFormat("{0}={1}", item.ParameterName, item.Value)
            Next
            gobjCommDB.psbログ出力ERR(gstrPGMID, message.ToString, Nothing)
            Return False

        Finally
            If Not (dr Is Nothing) AndAlso Not dr.IsClosed Then
                dr.Close()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Sets MEN_STATE to the nationality text and MEN_STATE_CD to the SUB of the SNAME row with
    ''' main key 57 whose NM equals that text. When no row matches, MEN_STATE_CD is 0. If the
    ''' subquery finds more than one row, Oracle raises an error, and the method logs it and returns
    ''' False.
    ''' </summary>
    Private Function UpdateUrtzmState(ByVal nationality As String) As Boolean
        'URTZMのMEN_STATE,MEN_STATE_CDカラムを更新
        '更新対象URTZTに在る内容だけを更新する

        '更新するSQL
        Dim builder As New System.Text.StringBuilder()
        builder.Append("UPDATE ")
        builder.Append("    URTZM ")
        builder.Append("SET ")
        builder.Append("    MEN_STATE=:state, ")
        builder.Append("    MEN_STATE_CD= ")
        builder.Append("        NVL( ")
        builder.Append("            (SELECT ")
        builder.Append("                SUB ")
        builder.Append("            FROM ")
        builder.Append("                SNAME ")
        builder.Append("            WHERE ")
        builder.Append("                KAISYA=:kaisya AND ")
        builder.Append("                MAIN=57 AND ")
        builder.Append("                NM=:state ")
        builder.Append("            ), ")
        builder.Append("        0) ")
        builder.Append("WHERE ")
        builder.Append("    KAISYA=:kaisya AND ")
        builder.Append("    S_DATE=:sdate AND ")
        builder.Append("    TENPO=:tenpo AND ")
        builder.Append("    REGNO=:regno AND ")
        builder.Append("    DDATE=:ddate AND ")
        builder.Append("    DENP=:denp AND ")
        ' Limits the update to this slip's rows that have a MENKUBN above 0.
        builder.Append("    MENKUBN > 0 ")    '防止ねんのため０より大きい場合

        Dim command As New OracleCommand(builder.ToString)
        ' :state and :kaisya each appear twice in the statement, and binding by name lets a single
        ' parameter supply both places.
        command.BindByName = True
        command.Parameters.Add(New OracleParameter("state", nationality))
        command.Parameters.Add(New OracleParameter("kaisya", gintIni会社))
        command.Parameters.Add(New OracleParameter("sdate", SDate))
        command.Parameters.Add(New OracleParameter("tenpo", Tenpo))
        command.Parameters.Add(New OracleParameter("regno", RegNo))
        command.Parameters.Add(New OracleParameter("ddate", DDate))
        command.Parameters.Add(New OracleParameter("denp", Denp))

        Try
            command.Connection = gcnnMate
            ' The number of affected rows is not checked, so an update that changes no rows still
            ' returns True.
            command.ExecuteNonQuery()
            Return True

        Catch ex As Exception
            Dim message As New System.Text.StringBuilder
            message.Append(command.CommandText)
            message.Append(" Parameters:")
            For Each item As OracleParameter In command.Parameters
                message.AppendFormat("{0}={1},", item.ParameterName, item.Value)
            Next
            gobjCommDB.psbログ出力ERR(gstrPGMID, message.ToString, Nothing)
            Return False

        End Try

    End Function

End Class
