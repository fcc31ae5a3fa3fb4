<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class rpt購入記録票
    Inherits GrapeCity.ActiveReports.SectionReport

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(rpt購入記録票))
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.Label = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtShopNo = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtPosNo = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label18 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label19 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtRcNo = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.TextBox12 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox13 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox14 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox15 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox16 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox17 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox18 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox19 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.GroupHeader1 = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.Label13 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label5 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label10 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Shape12 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Picture1 = New GrapeCity.ActiveReports.SectionReportModel.Picture()
        Me.Shape3 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape2 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape1 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Label3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.TextBox1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Shape4 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Line = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.TextBox3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.TextBox = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label6 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.TextBox4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line4 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.TextBox2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Shape11 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape9 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape8 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape5 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Label7 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label8 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.TextBox5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line6 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line8 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line5 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Shape10 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.TextBox9 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Shape6 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.TextBox11 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox8 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label12 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label11 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label9 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.TextBox6 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line9 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line11 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line7 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line10 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.TextBox10 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Shape7 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.TextBox7 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Picture2 = New GrapeCity.ActiveReports.SectionReportModel.Picture()
        Me.GroupFooter1 = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        Me.GroupHeader2 = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.Label14 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label15 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line12 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line13 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.CrossSectionLine1 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.CrossSectionLine2 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.GroupFooter2 = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        Me.Line16 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line15 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.TextBox20 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox21 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line14 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label16 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label17 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label20 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label21 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.TextBox22 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox23 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox24 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label22 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label23 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.TextBox25 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Shape13 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.CrossSectionLine3 = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        CType(Me.Label, System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtShopNo, System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtPosNo, System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.Label18, System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.Label19, System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtRcNo, System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.TextBox12, System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.TextBox13, System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.TextBox14, System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.TextBox15, System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.TextBox16, System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.TextBox17, System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.TextBox18, System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.TextBox19, System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.TextBox3, System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.TextBox, System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.TextBox4, System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.TextBox2, System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.TextBox5, System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.TextBox9, System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.TextBox11, System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.TextBox8, System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.TextBox6, System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.TextBox10, System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.TextBox7, System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.Picture2, System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.Label14, System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.Label15, System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.TextBox20, System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.TextBox21, System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.Label16, System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.Label17, System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.Label20, System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.Label21, System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.TextBox22, System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.TextBox23, System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.TextBox24, System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.Label22, System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.Label23, System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.TextBox25, System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me,System.ComponentModel.ISupportInitialize).BeginInit
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label, Me.Label1, Me.txtShopNo, Me.txtPosNo, Me.Label18, Me.Label19, Me.txtRcNo})
        Me.PageHeader.Height = 0.5416666!
        Me.PageHeader.Name = "PageHeader"
        '
        'Label
        '
        Me.Label.ClassName = "Heading3"
        Me.Label.Height = 0.25!
        Me.Label.HyperLink = Nothing
        Me.Label.Left = 0!
        Me.Label.Name = "Label"
        Me.Label.Style = "font-size: 14pt; font-weight: bold; text-align: left; ddo-char-set: 1"
        Me.Label.Text = "輸 出 免 税 物 品 購 入 記 録 票"
        Me.Label.Top = 0!
        Me.Label.Width = 3.312599!
        '
        'Label1
        '
        Me.Label1.Height = 0.125!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 0.0625!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "font-size: 9pt; ddo-char-set: 128"
        Me.Label1.Text = "Record of Purchase of Consumption Tax-Exempt for Export"
        Me.Label1.Top = 0.25!
        Me.Label1.Width = 3.781201!
        '
        'txtShopNo
        '
        Me.txtShopNo.DataField = "Tenpo"
        Me.txtShopNo.Height = 0.15625!
        Me.txtShopNo.Left = 6.204823!
        Me.txtShopNo.Name = "txtShopNo"
        Me.txtShopNo.OutputFormat = resources.GetString("txtShopNo.OutputFormat")
        Me.txtShopNo.Style = "text-align: right"
        Me.txtShopNo.Text = "00000"
        Me.txtShopNo.Top = 0!
        Me.txtShopNo.Width = 0.447835!
        '
        'txtPosNo
        '
        Me.txtPosNo.DataField = "RegNo"
        Me.txtPosNo.Height = 0.15625!
        Me.txtPosNo.Left = 6.746407!
        Me.txtPosNo.Name = "txtPosNo"
        Me.txtPosNo.OutputFormat = resources.GetString("txtPosNo.OutputFormat")
        Me.txtPosNo.Style = "text-align: right"
        Me.txtPosNo.Text = "0000"
        Me.txtPosNo.Top = 0!
        Me.txtPosNo.Width = 0.3645668!
        '
        'Label18
        '
        Me.Label18.Height = 0.15625!
        Me.Label18.HyperLink = Nothing
        Me.Label18.Left = 6.652657!
        Me.Label18.Name = "Label18"
        Me.Label18.Style = "text-align: right"
        Me.Label18.Text = "-"
        Me.Label18.Top = 0!
        Me.Label18.Width = 0.09375!
        '
        'Label19
        '
        Me.Label19.Height = 0.15625!
        Me.Label19.HyperLink = Nothing
        Me.Label19.Left = 7.110975!
        Me.Label19.Name = "Label19"
        Me.Label19.Style = "text-align: right"
        Me.Label19.Text = "-"
        Me.Label19.Top = 0!
        Me.Label19.Width = 0.09375!
        '
        'txtRcNo
        '
        Me.txtRcNo.DataField = "Denp"
        Me.txtRcNo.Height = 0.15625!
        Me.txtRcNo.Left = 7.204725!
        Me.txtRcNo.Name = "txtRcNo"
        Me.txtRcNo.OutputFormat = resources.GetString("txtRcNo.OutputFormat")
        Me.txtRcNo.Style = "text-align: right"
        Me.txtRcNo.Text = "00000000"
        Me.txtRcNo.Top = 0!
        Me.txtRcNo.Width = 0.6251969!
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0!
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.TextBox12, Me.TextBox13, Me.TextBox14, Me.TextBox15, Me.TextBox16, Me.TextBox17, Me.TextBox18, Me.TextBox19})
        Me.Detail.Height = 0.3125492!
        Me.Detail.KeepTogether = true
        Me.Detail.Name = "Detail"
        '
        'TextBox12
        '
        Me.TextBox12.DataField = "IppanName"
        Me.TextBox12.Height = 0.15625!
        Me.TextBox12.Left = 0.03937008!
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.OutputFormat = resources.GetString("TextBox12.OutputFormat")
        Me.TextBox12.Style = "text-align: left"
        Me.TextBox12.Text = "123456789112345678921234567893123456789412345678951234567896"
        Me.TextBox12.Top = 0!
        Me.TextBox12.Width = 3.812599!
        '
        'TextBox13
        '
        Me.TextBox13.DataField = "SyomouName"
        Me.TextBox13.Height = 0.15625!
        Me.TextBox13.Left = 4.015749!
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.OutputFormat = resources.GetString("TextBox13.OutputFormat")
        Me.TextBox13.Style = "text-align: left"
        Me.TextBox13.Text = "123456789112345678921234567893123456789412345678951234567896"
        Me.TextBox13.Top = 0!
        Me.TextBox13.Width = 3.812599!
        '
        'TextBox14
        '
        Me.TextBox14.DataField = "IppanKosu"
        Me.TextBox14.Height = 0.15625!
        Me.TextBox14.Left = 1.196063!
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.OutputFormat = resources.GetString("TextBox14.OutputFormat")
        Me.TextBox14.Style = "text-align: right"
        Me.TextBox14.Text = "123456789"
        Me.TextBox14.Top = 0.1562992!
        Me.TextBox14.Width = 0.6771654!
        '
        'TextBox15
        '
        Me.TextBox15.DataField = "IppanUrkin"
        Me.TextBox15.Height = 0.15625!
        Me.TextBox15.Left = 1.873229!
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.OutputFormat = resources.GetString("TextBox15.OutputFormat")
        Me.TextBox15.Style = "text-align: right"
        Me.TextBox15.Text = "123456789"
        Me.TextBox15.Top = 0.1562992!
        Me.TextBox15.Width = 0.9893703!
        '
        'TextBox16
        '
        Me.TextBox16.DataField = "IppanUrkei"
        Me.TextBox16.Height = 0.15625!
        Me.TextBox16.Left = 2.862599!
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.OutputFormat = resources.GetString("TextBox16.OutputFormat")
        Me.TextBox16.Style = "text-align: right"
        Me.TextBox16.Text = "123456789"
        Me.TextBox16.Top = 0.1562992!
        Me.TextBox16.Width = 0.9893703!
        '
        'TextBox17
        '
        Me.TextBox17.DataField = "SyomouKosu"
        Me.TextBox17.Height = 0.15625!
        Me.TextBox17.Left = 5.172441!
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.OutputFormat = resources.GetString("TextBox17.OutputFormat")
        Me.TextBox17.Style = "text-align: right"
        Me.TextBox17.Text = "123456789"
        Me.TextBox17.Top = 0.1562992!
        Me.TextBox17.Width = 0.6771654!
        '
        'TextBox18
        '
        Me.TextBox18.DataField = "SyomouUrkin"
        Me.TextBox18.Height = 0.15625!
        Me.TextBox18.Left = 5.849607!
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.OutputFormat = resources.GetString("TextBox18.OutputFormat")
        Me.TextBox18.Style = "text-align: right"
        Me.TextBox18.Text = "123456789"
        Me.TextBox18.Top = 0.1562992!
        Me.TextBox18.Width = 0.9893703!
        '
        'TextBox19
        '
        Me.TextBox19.DataField = "SyomouUrkei"
        Me.TextBox19.Height = 0.15625!
        Me.TextBox19.Left = 6.838978!
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.OutputFormat = resources.GetString("TextBox19.OutputFormat")
        Me.TextBox19.Style = "text-align: right"
        Me.TextBox19.Text = "123456789"
        Me.TextBox19.Top = 0.1562992!
        Me.TextBox19.Width = 0.9893703!
        '
        'PageFooter
        '
        Me.PageFooter.Height = 0!
        Me.PageFooter.Name = "PageFooter"
        '
        'GroupHeader1
        '
        Me.GroupHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label13, Me.Label5, Me.Label10, Me.Shape12, Me.Picture1, Me.Shape3, Me.Shape2, Me.Shape1, Me.Shape, Me.Label3, Me.Label4, Me.Label2, Me.Line2, Me.TextBox1, Me.Shape4, Me.Line, Me.TextBox3, Me.Line1, Me.Line3, Me.TextBox, Me.Label6, Me.TextBox4, Me.Line4, Me.TextBox2, Me.Shape11, Me.Shape9, Me.Shape8, Me.Shape5, Me.Label7, Me.Label8, Me.TextBox5, Me.Line6, Me.Line8, Me.Line5, Me.Shape10, Me.TextBox9, Me.Shape6, Me.TextBox11, Me.TextBox8, Me.Label12, Me.Label11, Me.Label9, Me.TextBox6, Me.Line9, Me.Line11, Me.Line7, Me.Line10, Me.TextBox10, Me.Shape7, Me.TextBox7, Me.Picture2})
        Me.GroupHeader1.Height = 3.839813!
        Me.GroupHeader1.Name = "GroupHeader1"
        '
        'Label13
        '
        Me.Label13.Height = 0.15625!
        Me.Label13.HyperLink = Nothing
        Me.Label13.Left = 4!
        Me.Label13.Name = "Label13"
        Me.Label13.Style = ""
        Me.Label13.Text = "生年月日/Date of Birth of Purchaser"
        Me.Label13.Top = 2.396112!
        Me.Label13.Width = 3.8125!
        '
        'Label5
        '
        Me.Label5.Height = 0.15625!
        Me.Label5.HyperLink = Nothing
        Me.Label5.Left = 0.03125!
        Me.Label5.Name = "Label5"
        Me.Label5.Style = ""
        Me.Label5.Text = "販売場所在地/Selling Place"
        Me.Label5.Top = 1.21875!
        Me.Label5.Width = 3.8125!
        '
        'Label10
        '
        Me.Label10.Height = 0.15625!
        Me.Label10.HyperLink = Nothing
        Me.Label10.Left = 5.96875!
        Me.Label10.Name = "Label10"
        Me.Label10.Style = ""
        Me.Label10.Text = "国籍/Nationality"
        Me.Label10.Top = 0.625!
        Me.Label10.Width = 1.843701!
        '
        'Shape12
        '
        Me.Shape12.Height = 0.8125496!
        Me.Shape12.Left = 0!
        Me.Shape12.Name = "Shape12"
        Me.Shape12.RoundingRadius = 9.999999!
        Me.Shape12.Top = 2.944095!
        Me.Shape12.Width = 7.84375!
        '
        'Picture1
        '
        Me.Picture1.Height = 0.7606299!
        Me.Picture1.ImageData = Nothing
        Me.Picture1.Left = 0.03110236!
        Me.Picture1.Name = "Picture1"
        Me.Picture1.SizeMode = GrapeCity.ActiveReports.SectionReportModel.SizeModes.Zoom
        Me.Picture1.Top = 2.975591!
        Me.Picture1.Width = 3.874803!
        '
        'Shape3
        '
        Me.Shape3.Height = 0.53125!
        Me.Shape3.Left = 0!
        Me.Shape3.Name = "Shape3"
        Me.Shape3.RoundingRadius = 9.999999!
        Me.Shape3.Top = 1.1875!
        Me.Shape3.Width = 3.875!
        '
        'Shape2
        '
        Me.Shape2.Height = 0.53125!
        Me.Shape2.Left = 0!
        Me.Shape2.Name = "Shape2"
        Me.Shape2.RoundingRadius = 9.999999!
        Me.Shape2.Top = 0.59375!
        Me.Shape2.Width = 3.875!
        '
        'Shape1
        '
        Me.Shape1.Height = 0.53125!
        Me.Shape1.Left = 1.96875!
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RoundingRadius = 9.999999!
        Me.Shape1.Top = 0!
        Me.Shape1.Width = 1.90625!
        '
        'Shape
        '
        Me.Shape.Height = 0.53125!
        Me.Shape.Left = 0!
        Me.Shape.Name = "Shape"
        Me.Shape.RoundingRadius = 9.999999!
        Me.Shape.Top = 0!
        Me.Shape.Width = 1.90625!
        '
        'Label3
        '
        Me.Label3.Height = 0.15625!
        Me.Label3.HyperLink = Nothing
        Me.Label3.Left = 2.0!
        Me.Label3.Name = "Label3"
        Me.Label3.Style = ""
        Me.Label3.Text = "販売者氏名･名称/Seller's Name"
        Me.Label3.Top = 0.03125!
        Me.Label3.Width = 1.84375!
        '
        'Label4
        '
        Me.Label4.Height = 0.15625!
        Me.Label4.HyperLink = Nothing
        Me.Label4.Left = 0.03125!
        Me.Label4.Name = "Label4"
        Me.Label4.Style = ""
        Me.Label4.Text = "納税地/Place for Tax Payment"
        Me.Label4.Top = 0.625!
        Me.Label4.Width = 3.8125!
        '
        'Label2
        '
        Me.Label2.Height = 0.15625!
        Me.Label2.HyperLink = Nothing
        Me.Label2.Left = 0.03125!
        Me.Label2.Name = "Label2"
        Me.Label2.Style = ""
        Me.Label2.Text = "所轄税務署/Tax office concerned"
        Me.Label2.Top = 0.03125!
        Me.Label2.Width = 1.84375!
        '
        'Line2
        '
        Me.Line2.Height = 0!
        Me.Line2.Left = 0!
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 0.78125!
        Me.Line2.Width = 3.875!
        Me.Line2.X1 = 3.875!
        Me.Line2.X2 = 0!
        Me.Line2.Y1 = 0.78125!
        Me.Line2.Y2 = 0.78125!
        '
        'TextBox1
        '
        Me.TextBox1.DataField = "SellersName"
        Me.TextBox1.Height = 0.28125!
        Me.TextBox1.Left = 2.0!
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Style = "vertical-align: middle"
        Me.TextBox1.Text = Nothing
        Me.TextBox1.Top = 0.21875!
        Me.TextBox1.Width = 1.84375!
        '
        'Shape4
        '
        Me.Shape4.Height = 0.53125!
        Me.Shape4.Left = 0!
        Me.Shape4.Name = "Shape4"
        Me.Shape4.RoundingRadius = 9.999999!
        Me.Shape4.Top = 1.78125!
        Me.Shape4.Width = 3.875!
        '
        'Line
        '
        Me.Line.Height = 0!
        Me.Line.Left = 0!
        Me.Line.LineWeight = 1.0!
        Me.Line.Name = "Line"
        Me.Line.Top = 0.1875!
        Me.Line.Width = 1.90625!
        Me.Line.X1 = 1.90625!
        Me.Line.X2 = 0!
        Me.Line.Y1 = 0.1875!
        Me.Line.Y2 = 0.1875!
        '
        'TextBox3
        '
        Me.TextBox3.DataField = "SellingPlace"
        Me.TextBox3.Height = 0.28125!
        Me.TextBox3.Left = 0.03125!
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Style = "vertical-align: middle"
        Me.TextBox3.Text = Nothing
        Me.TextBox3.Top = 1.40625!
        Me.TextBox3.Width = 3.8125!
        '
        'Line1
        '
        Me.Line1.Height = 0!
        Me.Line1.Left = 1.96875!
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0.1875!
        Me.Line1.Width = 1.90625!
        Me.Line1.X1 = 3.875!
        Me.Line1.X2 = 1.96875!
        Me.Line1.Y1 = 0.1875!
        Me.Line1.Y2 = 0.1875!
        '
        'Line3
        '
        Me.Line3.Height = 0!
        Me.Line3.Left = 0!
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 1.375!
        Me.Line3.Width = 3.875!
        Me.Line3.X1 = 3.875!
        Me.Line3.X2 = 0!
        Me.Line3.Y1 = 1.375!
        Me.Line3.Y2 = 1.375!
        '
        'TextBox
        '
        Me.TextBox.DataField = "TaxOfficeConcerned"
        Me.TextBox.Height = 0.28125!
        Me.TextBox.Left = 0.03125!
        Me.TextBox.Name = "TextBox"
        Me.TextBox.Style = "vertical-align: middle"
        Me.TextBox.Text = Nothing
        Me.TextBox.Top = 0.21875!
        Me.TextBox.Width = 1.84375!
        '
        'Label6
        '
        Me.Label6.Height = 0.15625!
        Me.Label6.HyperLink = Nothing
        Me.Label6.Left = 0.03125!
        Me.Label6.Name = "Label6"
        Me.Label6.Style = ""
        Me.Label6.Text = "購入年月日/Date of Purchase"
        Me.Label6.Top = 1.8125!
        Me.Label6.Width = 3.8125!
        '
        'TextBox4
        '
        Me.TextBox4.DataField = "DateOfPurchase"
        Me.TextBox4.Height = 0.28125!
        Me.TextBox4.Left = 0.03125!
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Style = "vertical-align: middle"
        Me.TextBox4.Text = Nothing
        Me.TextBox4.Top = 2.0!
        Me.TextBox4.Width = 3.8125!
        '
        'Line4
        '
        Me.Line4.Height = 0!
        Me.Line4.Left = 0!
        Me.Line4.LineWeight = 1.0!
        Me.Line4.Name = "Line4"
        Me.Line4.Top = 1.96875!
        Me.Line4.Width = 3.875!
        Me.Line4.X1 = 3.875!
        Me.Line4.X2 = 0!
        Me.Line4.Y1 = 1.96875!
        Me.Line4.Y2 = 1.96875!
        '
        'TextBox2
        '
        Me.TextBox2.DataField = "PlaceForTaxPayment"
        Me.TextBox2.Height = 0.28125!
        Me.TextBox2.Left = 0.03125!
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Style = "vertical-align: middle"
        Me.TextBox2.Text = Nothing
        Me.TextBox2.Top = 0.8125!
        Me.TextBox2.Width = 3.8125!
        '
        'Shape11
        '
        Me.Shape11.Height = 0.53125!
        Me.Shape11.Left = 3.96875!
        Me.Shape11.Name = "Shape11"
        Me.Shape11.RoundingRadius = 9.999999!
        Me.Shape11.Top = 2.364862!
        Me.Shape11.Width = 3.875!
        '
        'Shape9
        '
        Me.Shape9.Height = 0.53125!
        Me.Shape9.Left = 3.96875!
        Me.Shape9.Name = "Shape9"
        Me.Shape9.RoundingRadius = 9.999999!
        Me.Shape9.Top = 1.187501!
        Me.Shape9.Width = 1.90625!
        '
        'Shape8
        '
        Me.Shape8.Height = 0.53125!
        Me.Shape8.Left = 5.9375!
        Me.Shape8.Name = "Shape8"
        Me.Shape8.RoundingRadius = 9.999999!
        Me.Shape8.Top = 0.59375!
        Me.Shape8.Width = 1.90625!
        '
        'Shape5
        '
        Me.Shape5.Height = 0.53125!
        Me.Shape5.Left = 3.96875!
        Me.Shape5.Name = "Shape5"
        Me.Shape5.RoundingRadius = 9.999999!
        Me.Shape5.Top = 0!
        Me.Shape5.Width = 1.90625!
        '
        'Label7
        '
        Me.Label7.Height = 0.15625!
        Me.Label7.HyperLink = Nothing
        Me.Label7.Left = 4.0!
        Me.Label7.Name = "Label7"
        Me.Label7.Style = ""
        Me.Label7.Text = "旅券等の種類/Passport etc."
        Me.Label7.Top = 0.03125!
        Me.Label7.Width = 1.84375!
        '
        'Label8
        '
        Me.Label8.Height = 0.15625!
        Me.Label8.HyperLink = Nothing
        Me.Label8.Left = 5.96875!
        Me.Label8.Name = "Label8"
        Me.Label8.Style = ""
        Me.Label8.Text = "番号/No."
        Me.Label8.Top = 0.03125!
        Me.Label8.Width = 1.84375!
        '
        'TextBox5
        '
        Me.TextBox5.DataField = "PassportEtc"
        Me.TextBox5.Height = 0.28125!
        Me.TextBox5.Left = 4.0!
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Style = "vertical-align: middle"
        Me.TextBox5.Text = Nothing
        Me.TextBox5.Top = 0.21875!
        Me.TextBox5.Width = 1.84375!
        '
        'Line6
        '
        Me.Line6.Height = 0!
        Me.Line6.Left = 5.9375!
        Me.Line6.LineWeight = 1.0!
        Me.Line6.Name = "Line6"
        Me.Line6.Top = 0.1875!
        Me.Line6.Width = 1.90625!
        Me.Line6.X1 = 7.84375!
        Me.Line6.X2 = 5.9375!
        Me.Line6.Y1 = 0.1875!
        Me.Line6.Y2 = 0.1875!
        '
        'Line8
        '
        Me.Line8.Height = 0!
        Me.Line8.Left = 5.9375!
        Me.Line8.LineWeight = 1.0!
        Me.Line8.Name = "Line8"
        Me.Line8.Top = 0.78125!
        Me.Line8.Width = 1.90625!
        Me.Line8.X1 = 7.84375!
        Me.Line8.X2 = 5.9375!
        Me.Line8.Y1 = 0.78125!
        Me.Line8.Y2 = 0.78125!
        '
        'Line5
        '
        Me.Line5.Height = 0!
        Me.Line5.Left = 3.96875!
        Me.Line5.LineWeight = 1.0!
        Me.Line5.Name = "Line5"
        Me.Line5.Top = 0.1875!
        Me.Line5.Width = 1.90625!
        Me.Line5.X1 = 5.875!
        Me.Line5.X2 = 3.96875!
        Me.Line5.Y1 = 0.1875!
        Me.Line5.Y2 = 0.1875!
        '
        'Shape10
        '
        Me.Shape10.Height = 0.53125!
        Me.Shape10.Left = 3.96875!
        Me.Shape10.Name = "Shape10"
        Me.Shape10.RoundingRadius = 9.999999!
        Me.Shape10.Top = 1.771112!
        Me.Shape10.Width = 3.875!
        '
        'TextBox9
        '
        Me.TextBox9.DataField = "DateOfLanding"
        Me.TextBox9.Height = 0.28125!
        Me.TextBox9.Left = 4.0!
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Style = "vertical-align: middle"
        Me.TextBox9.Text = Nothing
        Me.TextBox9.Top = 1.406251!
        Me.TextBox9.Width = 1.84375!
        '
        'Shape6
        '
        Me.Shape6.Height = 0.53125!
        Me.Shape6.Left = 5.9375!
        Me.Shape6.Name = "Shape6"
        Me.Shape6.RoundingRadius = 9.999999!
        Me.Shape6.Top = 0!
        Me.Shape6.Width = 1.90625!
        '
        'TextBox11
        '
        Me.TextBox11.DataField = "DateOfBirth"
        Me.TextBox11.Height = 0.28125!
        Me.TextBox11.Left = 4.0!
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Style = "vertical-align: middle"
        Me.TextBox11.Text = Nothing
        Me.TextBox11.Top = 2.583612!
        Me.TextBox11.Width = 3.8125!
        '
        'TextBox8
        '
        Me.TextBox8.DataField = "Nationality"
        Me.TextBox8.Height = 0.28125!
        Me.TextBox8.Left = 5.96875!
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Style = "vertical-align: middle"
        Me.TextBox8.Text = Nothing
        Me.TextBox8.Top = 0.8125!
        Me.TextBox8.Width = 1.84375!
        '
        'Label12
        '
        Me.Label12.Height = 0.15625!
        Me.Label12.HyperLink = Nothing
        Me.Label12.Left = 4.0!
        Me.Label12.Name = "Label12"
        Me.Label12.Style = ""
        Me.Label12.Text = "購入者氏名（活字体）/Name in Full(in block ｌetters)"
        Me.Label12.Top = 1.802362!
        Me.Label12.Width = 3.8125!
        '
        'Label11
        '
        Me.Label11.Height = 0.15625!
        Me.Label11.HyperLink = Nothing
        Me.Label11.Left = 4.0!
        Me.Label11.Name = "Label11"
        Me.Label11.Style = ""
        Me.Label11.Text = "上陸年月日/Date of Landing"
        Me.Label11.Top = 1.218751!
        Me.Label11.Width = 1.84375!
        '
        'Label9
        '
        Me.Label9.Height = 0.15625!
        Me.Label9.HyperLink = Nothing
        Me.Label9.Left = 4.0!
        Me.Label9.Name = "Label9"
        Me.Label9.Style = ""
        Me.Label9.Text = "在留資格/Status of Residence"
        Me.Label9.Top = 0.625!
        Me.Label9.Width = 1.84375!
        '
        'TextBox6
        '
        Me.TextBox6.DataField = "No"
        Me.TextBox6.Height = 0.28125!
        Me.TextBox6.Left = 5.96875!
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Style = "vertical-align: middle"
        Me.TextBox6.Text = Nothing
        Me.TextBox6.Top = 0.21875!
        Me.TextBox6.Width = 1.84375!
        '
        'Line9
        '
        Me.Line9.Height = 0!
        Me.Line9.Left = 3.96875!
        Me.Line9.LineWeight = 1.0!
        Me.Line9.Name = "Line9"
        Me.Line9.Top = 1.375001!
        Me.Line9.Width = 1.90625!
        Me.Line9.X1 = 5.875!
        Me.Line9.X2 = 3.96875!
        Me.Line9.Y1 = 1.375001!
        Me.Line9.Y2 = 1.375001!
        '
        'Line11
        '
        Me.Line11.Height = 0!
        Me.Line11.Left = 3.96875!
        Me.Line11.LineWeight = 1.0!
        Me.Line11.Name = "Line11"
        Me.Line11.Top = 2.552362!
        Me.Line11.Width = 3.875!
        Me.Line11.X1 = 7.84375!
        Me.Line11.X2 = 3.96875!
        Me.Line11.Y1 = 2.552362!
        Me.Line11.Y2 = 2.552362!
        '
        'Line7
        '
        Me.Line7.Height = 0!
        Me.Line7.Left = 3.96875!
        Me.Line7.LineWeight = 1.0!
        Me.Line7.Name = "Line7"
        Me.Line7.Top = 0.78125!
        Me.Line7.Width = 1.90625!
        Me.Line7.X1 = 5.875!
        Me.Line7.X2 = 3.96875!
        Me.Line7.Y1 = 0.78125!
        Me.Line7.Y2 = 0.78125!
        '
        'Line10
        '
        Me.Line10.Height = 0!
        Me.Line10.Left = 3.96875!
        Me.Line10.LineWeight = 1.0!
        Me.Line10.Name = "Line10"
        Me.Line10.Top = 1.958612!
        Me.Line10.Width = 3.875!
        Me.Line10.X1 = 7.84375!
        Me.Line10.X2 = 3.96875!
        Me.Line10.Y1 = 1.958612!
        Me.Line10.Y2 = 1.958612!
        '
        'TextBox10
        '
        Me.TextBox10.DataField = "Name"
        Me.TextBox10.Height = 0.28125!
        Me.TextBox10.Left = 4.0!
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Style = "vertical-align: middle"
        Me.TextBox10.Text = Nothing
        Me.TextBox10.Top = 1.989862!
        Me.TextBox10.Width = 3.8125!
        '
        'Shape7
        '
        Me.Shape7.Height = 0.53125!
        Me.Shape7.Left = 3.96875!
        Me.Shape7.Name = "Shape7"
        Me.Shape7.RoundingRadius = 9.999999!
        Me.Shape7.Top = 0.59375!
        Me.Shape7.Width = 1.90625!
        '
        'TextBox7
        '
        Me.TextBox7.DataField = "StatusOfResidence"
        Me.TextBox7.Height = 0.28125!
        Me.TextBox7.Left = 4.0!
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Style = "vertical-align: middle"
        Me.TextBox7.Text = Nothing
        Me.TextBox7.Top = 0.8125!
        Me.TextBox7.Width = 1.84375!
        '
        'Picture2
        '
        Me.Picture2.Height = 0.7606299!
        Me.Picture2.ImageData = Nothing
        Me.Picture2.Left = 3.937796!
        Me.Picture2.Name = "Picture2"
        Me.Picture2.SizeMode = GrapeCity.ActiveReports.SectionReportModel.SizeModes.Zoom
        Me.Picture2.Top = 2.975591!
        Me.Picture2.Width = 3.874804!
        '
        'GroupFooter1
        '
        Me.GroupFooter1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Shape13, Me.TextBox24, Me.Label22, Me.Label23, Me.TextBox25})
        Me.GroupFooter1.Height = 0.4480315!
        Me.GroupFooter1.KeepTogether = true
        Me.GroupFooter1.Name = "GroupFooter1"
        '
        'GroupHeader2
        '
        Me.GroupHeader2.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label14, Me.Label15, Me.Line12, Me.Line13, Me.CrossSectionLine1, Me.CrossSectionLine2, Me.CrossSectionLine3})
        Me.GroupHeader2.Height = 0.2258421!
        Me.GroupHeader2.Name = "GroupHeader2"
        Me.GroupHeader2.RepeatStyle = GrapeCity.ActiveReports.SectionReportModel.RepeatStyle.OnPageIncludeNoDetail
        '
        'Label14
        '
        Me.Label14.Height = 0.15625!
        Me.Label14.HyperLink = Nothing
        Me.Label14.Left = 0!
        Me.Label14.Name = "Label14"
        Me.Label14.Style = ""
        Me.Label14.Text = "一般物品（消耗品を除く）/Commodities except consumables"
        Me.Label14.Top = 0.02047244!
        Me.Label14.Width = 3.666929!
        '
        'Label15
        '
        Me.Label15.Height = 0.15625!
        Me.Label15.HyperLink = Nothing
        Me.Label15.Left = 3.968898!
        Me.Label15.Name = "Label15"
        Me.Label15.Style = ""
        Me.Label15.Text = "消耗品/Consumable Commodities"
        Me.Label15.Top = 0.02047244!
        Me.Label15.Width = 3.666929!
        '
        'Line12
        '
        Me.Line12.Height = 0.000180468!
        Me.Line12.Left = 0!
        Me.Line12.LineWeight = 1.0!
        Me.Line12.Name = "Line12"
        Me.Line12.Top = 0!
        Me.Line12.Width = 7.843701!
        Me.Line12.X1 = 0!
        Me.Line12.X2 = 7.843701!
        Me.Line12.Y1 = 0.000180468!
        Me.Line12.Y2 = 0!
        '
        'Line13
        '
        Me.Line13.Height = 0!
        Me.Line13.Left = 0!
        Me.Line13.LineWeight = 1.0!
        Me.Line13.Name = "Line13"
        Me.Line13.Top = 0.2188977!
        Me.Line13.Width = 7.843701!
        Me.Line13.X1 = 0!
        Me.Line13.X2 = 7.843701!
        Me.Line13.Y1 = 0.2188977!
        Me.Line13.Y2 = 0.2188977!
        '
        'CrossSectionLine1
        '
        Me.CrossSectionLine1.Bottom = 0.3543307!
        Me.CrossSectionLine1.Left = 7.834646!
        Me.CrossSectionLine1.LineWeight = 1.0!
        Me.CrossSectionLine1.Name = "CrossSectionLine1"
        Me.CrossSectionLine1.Top = 0!
        '
        'CrossSectionLine2
        '
        Me.CrossSectionLine2.Bottom = 0.3543307!
        Me.CrossSectionLine2.Left = 0!
        Me.CrossSectionLine2.LineWeight = 1.0!
        Me.CrossSectionLine2.Name = "CrossSectionLine2"
        Me.CrossSectionLine2.Top = 4.921854E-05!
        '
        'GroupFooter2
        '
        Me.GroupFooter2.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Line16, Me.Line15, Me.TextBox20, Me.TextBox21, Me.Line14, Me.Label16, Me.Label17, Me.Label20, Me.Label21, Me.TextBox22, Me.TextBox23})
        Me.GroupFooter2.Height = 0.3646162!
        Me.GroupFooter2.KeepTogether = True
        Me.GroupFooter2.Name = "GroupFooter2"
        '
        'Line16
        '
        Me.Line16.Height = 0!
        Me.Line16.Left = 4.640945!
        Me.Line16.LineWeight = 1.0!
        Me.Line16.Name = "Line16"
        Me.Line16.Top = 0!
        Me.Line16.Width = 3.187403!
        Me.Line16.X1 = 4.640945!
        Me.Line16.X2 = 7.828348!
        Me.Line16.Y1 = 0!
        Me.Line16.Y2 = 0!
        '
        'Line15
        '
        Me.Line15.Height = 0!
        Me.Line15.Left = 0.6645674!
        Me.Line15.LineWeight = 1.0!
        Me.Line15.Name = "Line15"
        Me.Line15.Top = 0!
        Me.Line15.Width = 3.187402!
        Me.Line15.X1 = 0.6645674!
        Me.Line15.X2 = 3.851969!
        Me.Line15.Y1 = 0!
        Me.Line15.Y2 = 0!
        '
        'TextBox20
        '
        Me.TextBox20.DataField = "TotalIppanUrkei"
        Me.TextBox20.Height = 0.15625!
        Me.TextBox20.Left = 2.862599!
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.OutputFormat = resources.GetString("TextBox20.OutputFormat")
        Me.TextBox20.Style = "text-align: right"
        Me.TextBox20.Text = "123456789"
        Me.TextBox20.Top = 0.02086614!
        Me.TextBox20.Width = 0.9893703!
        '
        'TextBox21
        '
        Me.TextBox21.DataField = "TotalSyomouUrkei"
        Me.TextBox21.Height = 0.15625!
        Me.TextBox21.Left = 6.838978!
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.OutputFormat = resources.GetString("TextBox21.OutputFormat")
        Me.TextBox21.Style = "text-align: right"
        Me.TextBox21.Text = "123456789"
        Me.TextBox21.Top = 0.02086614!
        Me.TextBox21.Width = 0.9893703!
        '
        'Line14
        '
        Me.Line14.Height = 0!
        Me.Line14.Left = 0!
        Me.Line14.LineWeight = 1.0!
        Me.Line14.Name = "Line14"
        Me.Line14.Top = 0.3543307!
        Me.Line14.Width = 7.843701!
        Me.Line14.X1 = 0!
        Me.Line14.X2 = 7.843701!
        Me.Line14.Y1 = 0.3543307!
        Me.Line14.Y2 = 0.3543307!
        '
        'Label16
        '
        Me.Label16.Height = 0.15625!
        Me.Label16.HyperLink = Nothing
        Me.Label16.Left = 0.6645674!
        Me.Label16.Name = "Label16"
        Me.Label16.Style = ""
        Me.Label16.Text = "合計価額/Total amount"
        Me.Label16.Top = 0.02086614!
        Me.Label16.Width = 1.385827!
        '
        'Label17
        '
        Me.Label17.Height = 0.15625!
        Me.Label17.HyperLink = Nothing
        Me.Label17.Left = 4.640945!
        Me.Label17.Name = "Label17"
        Me.Label17.Style = ""
        Me.Label17.Text = "合計価額/Total amount"
        Me.Label17.Top = 0.02086615!
        Me.Label17.Width = 1.385827!
        '
        'Label20
        '
        Me.Label20.Height = 0.15625!
        Me.Label20.HyperLink = Nothing
        Me.Label20.Left = 0.6645674!
        Me.Label20.Name = "Label20"
        Me.Label20.Style = ""
        Me.Label20.Text = "免税額/Tax-free amount"
        Me.Label20.Top = 0.1771161!
        Me.Label20.Width = 1.456693!
        '
        'Label21
        '
        Me.Label21.Height = 0.15625!
        Me.Label21.HyperLink = Nothing
        Me.Label21.Left = 4.640945!
        Me.Label21.Name = "Label21"
        Me.Label21.Style = ""
        Me.Label21.Text = "免税額/Tax-free amount"
        Me.Label21.Top = 0.1771162!
        Me.Label21.Width = 1.456693!
        '
        'TextBox22
        '
        Me.TextBox22.DataField = "TotalIppanTaxFreeAmount"
        Me.TextBox22.Height = 0.15625!
        Me.TextBox22.Left = 2.862599!
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.OutputFormat = resources.GetString("TextBox22.OutputFormat")
        Me.TextBox22.Style = "text-align: right"
        Me.TextBox22.Text = "123456789"
        Me.TextBox22.Top = 0.1771161!
        Me.TextBox22.Width = 0.9893701!
        '
        'TextBox23
        '
        Me.TextBox23.DataField = "TotalSyomouTaxFreeAmount"
        Me.TextBox23.Height = 0.15625!
        Me.TextBox23.Left = 6.838978!
        Me.TextBox23.Name = "TextBox23"
        Me.TextBox23.OutputFormat = resources.GetString("TextBox23.OutputFormat")
        Me.TextBox23.Style = "text-align: right"
        Me.TextBox23.Text = "123456789"
        Me.TextBox23.Top = 0.1771161!
        Me.TextBox23.Width = 0.9893701!
        '
        'TextBox24
        '
        Me.TextBox24.DataField = "=TotalIppanUrkei + TotalSyomouUrkei"
        Me.TextBox24.Height = 0.15625!
        Me.TextBox24.Left = 6.838978!
        Me.TextBox24.Name = "TextBox24"
        Me.TextBox24.OutputFormat = resources.GetString("TextBox24.OutputFormat")
        Me.TextBox24.Style = "text-align: right"
        Me.TextBox24.Text = "123456789"
        Me.TextBox24.Top = 0.07874016!
        Me.TextBox24.Width = 0.9893701!
        '
        'Label22
        '
        Me.Label22.Height = 0.15625!
        Me.Label22.HyperLink = Nothing
        Me.Label22.Left = 4.640945!
        Me.Label22.Name = "Label22"
        Me.Label22.Style = ""
        Me.Label22.Text = "合計価額/Total amount"
        Me.Label22.Top = 0.07874018!
        Me.Label22.Width = 1.385827!
        '
        'Label23
        '
        Me.Label23.Height = 0.15625!
        Me.Label23.HyperLink = Nothing
        Me.Label23.Left = 4.640945!
        Me.Label23.Name = "Label23"
        Me.Label23.Style = ""
        Me.Label23.Text = "免税額/Tax-free amount"
        Me.Label23.Top = 0.2349902!
        Me.Label23.Width = 1.456693!
        '
        'TextBox25
        '
        Me.TextBox25.DataField = "=TotalIppanTaxFreeAmount + TotalSyomouTaxFreeAmount"
        Me.TextBox25.Height = 0.15625!
        Me.TextBox25.Left = 6.838978!
        Me.TextBox25.Name = "TextBox25"
        Me.TextBox25.OutputFormat = resources.GetString("TextBox25.OutputFormat")
        Me.TextBox25.Style = "text-align: right"
        Me.TextBox25.Text = "123456789"
        Me.TextBox25.Top = 0.2349901!
        Me.TextBox25.Width = 0.9893701!
        '
        'Shape13
        '
        Me.Shape13.Height = 0.3937008!
        Me.Shape13.Left = 3.959646!
        Me.Shape13.Name = "Shape13"
        Me.Shape13.RoundingRadius = 9.999999!
        Me.Shape13.Top = 0.03937008!
        Me.Shape13.Width = 3.875!
        '
        'CrossSectionLine3
        '
        Me.CrossSectionLine3.Bottom = 0.3543307!
        Me.CrossSectionLine3.Left = 3.959842!
        Me.CrossSectionLine3.LineWeight = 1.0!
        Me.CrossSectionLine3.Name = "CrossSectionLine3"
        Me.CrossSectionLine3.Top = 0!
        '
        'rpt購入記録票
        '
        Me.MasterReport = false
        Me.PageSettings.DefaultPaperSize = false
        Me.PageSettings.Margins.Bottom = 0.3937008!
        Me.PageSettings.Margins.Left = 0.2007874!
        Me.PageSettings.Margins.Right = 0.2007874!
        Me.PageSettings.Margins.Top = 0.3937008!
        Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Portrait
        Me.PageSettings.PaperHeight = 11.69291!
        Me.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.A4
        Me.PageSettings.PaperWidth = 8.267716!
        Me.PrintWidth = 7.87008!
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.GroupHeader1)
        Me.Sections.Add(Me.GroupHeader2)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.GroupFooter2)
        Me.Sections.Add(Me.GroupFooter1)
        Me.Sections.Add(Me.PageFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-style: normal; text-decoration: none; font-weight: normal; color: Black; font-fa"& _ 
            "mily: ""ＭＳ ゴシック""; ddo-char-set: 186; font-size: 9pt", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 14pt; font-weight: bold", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.Label,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Label1,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtShopNo,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtPosNo,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Label18,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Label19,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.txtRcNo,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.TextBox12,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.TextBox13,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.TextBox14,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.TextBox15,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.TextBox16,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.TextBox17,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.TextBox18,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.TextBox19,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Label13,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Label5,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Label10,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Picture1,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Label3,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Label4,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Label2,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.TextBox1,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.TextBox3,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.TextBox,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Label6,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.TextBox4,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.TextBox2,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Label7,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Label8,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.TextBox5,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.TextBox9,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.TextBox11,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.TextBox8,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Label12,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Label11,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Label9,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.TextBox6,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.TextBox10,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.TextBox7,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Picture2,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Label14,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Label15,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.TextBox20,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.TextBox21,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Label16,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Label17,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Label20,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Label21,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.TextBox22,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.TextBox23,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.TextBox24,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Label22,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Label23,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.TextBox25,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me,System.ComponentModel.ISupportInitialize).EndInit

    End Sub
    Private WithEvents Label As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txtShopNo As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtPosNo As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Label18 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label19 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txtRcNo As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents GroupHeader1 As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Private WithEvents GroupFooter1 As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    Private WithEvents GroupHeader2 As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Private WithEvents GroupFooter2 As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    Private WithEvents Shape3 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents Shape2 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents Shape1 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents Shape As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents Label3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label4 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents TextBox1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Shape4 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents Line As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents TextBox3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents TextBox As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Label6 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents TextBox4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Line4 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents TextBox2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Label5 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Shape11 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents Shape9 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents Shape8 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents Shape5 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents Label7 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label8 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents TextBox5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Line6 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line8 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line5 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Shape10 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents TextBox9 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Shape6 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents TextBox11 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox8 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Label12 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label11 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label9 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents TextBox6 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Line9 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line11 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line7 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Label13 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Line10 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents TextBox10 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Shape7 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents TextBox7 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Label10 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Shape12 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents Picture1 As GrapeCity.ActiveReports.SectionReportModel.Picture
    Private WithEvents Picture2 As GrapeCity.ActiveReports.SectionReportModel.Picture
    Private WithEvents TextBox12 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Label14 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label15 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Line12 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line13 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents TextBox13 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox14 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox15 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox16 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox17 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox18 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox19 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox20 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox21 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Line14 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line15 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line16 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents CrossSectionLine1 As GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine
    Private WithEvents CrossSectionLine2 As GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine
    Private WithEvents Label16 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label17 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label20 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label21 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents TextBox22 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox23 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox24 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Label22 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label23 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents TextBox25 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Shape13 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents CrossSectionLine3 As GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine
End Class
