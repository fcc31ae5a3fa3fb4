Imports System.IO
Imports System.Xml
Imports Oracle.DataAccess.Client

''' <summary>
''' 共通ＤＢクラス: the settings file, the shared connection, the database clock and the error log of a
''' screen. The settings file and the error log are in mstrPATH.
''' </summary>
Public Class mclsCommDB

    Public Const C_設定ファイル As String = "Setting.xml"
    Public Const C_エラーログ As String = "Error.log"

    Public mcnnMate As New OracleConnection
    Public mstrPATH As String
    Public Xml初期設定 As New clsXml初期設定

    'データベースの日付(yyyymmdd)・時刻(hhmmss)
    Public mintSYSDATE As Integer
    Public mintSYSDATE_Time As Integer

    ''' <summary>
    ''' 設定ファイルの内容
    ''' </summary>
    Public Class clsXml初期設定
        Public Xml会社 As String
        Public Xml店舗 As String
        Public XmlUserId As String
        Public XmlPassword As String
        Public XmlDataSource As String
    End Class

    ''' <summary>
    ''' 共通開始: reads the settings file. False when it is missing or unreadable.
    ''' </summary>
    Public Function pfc共通開始(ByVal objForm As Object) As Boolean
        Try
            Dim doc As New XmlDocument
            doc.Load(Path.Combine(mstrPATH, C_設定ファイル))
            With Xml初期設定
                .Xml会社 = doc.SelectSingleNode("/初期設定/会社").InnerText
                .Xml店舗 = doc.SelectSingleNode("/初期設定/店舗").InnerText
                .XmlUserId = doc.SelectSingleNode("/初期設定/UserId").InnerText
                .XmlPassword = doc.SelectSingleNode("/初期設定/Password").InnerText
                .XmlDataSource = doc.SelectSingleNode("/初期設定/DataSource").InnerText
            End With
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' ＤＢ接続: opens mcnnMate with the settings' user, password and data source. False when it can't.
    ''' </summary>
    Public Function pfcDBOpen() As Boolean
        Try
            With Xml初期設定
                mcnnMate.ConnectionString = String.Format("User Id={0};Password={1};Data Source={2}", .XmlUserId, .XmlPassword, .XmlDataSource)
            End With
            mcnnMate.Open()
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' システム日付取得: sets mintSYSDATE and mintSYSDATE_Time from the database's clock.
    ''' </summary>
    Public Function pfcGetSysdate() As Boolean
        Dim dr As OracleDataReader = Nothing
        Try
            dr = New OracleCommand("SELECT CURRENT_TIMESTAMP FROM DUAL") With {.Connection = mcnnMate}.ExecuteReader
            dr.Read()
            Dim sysdate As Date = dr.GetDateTime(0)
            mintSYSDATE = CInt(sysdate.ToString("yyyyMMdd"))
            mintSYSDATE_Time = CInt(sysdate.ToString("HHmmss"))
            Return True
        Catch ex As Exception
            Return False
        Finally
            If dr IsNot Nothing Then dr.Close()
        End Try
    End Function

    ''' <summary>
    ''' エラーログ出力: appends a timestamped line with the program id and the message to the error log.
    ''' </summary>
    Public Sub psbログ出力ERR(ByVal strPGMID As String, ByVal strMsg As String, ByVal ex As Exception)
        Dim line As String = String.Format("{0:yyyy/MM/dd HH:mm:ss} {1} {2}", Now, strPGMID, strMsg)
        If ex IsNot Nothing Then line &= " " & ex.Message
        File.AppendAllText(Path.Combine(mstrPATH, C_エラーログ), line & vbCrLf)
    End Sub

    ''' <summary>
    ''' 共通終了: forgets the settings, so that the next common start reads them afresh.
    ''' </summary>
    Public Sub psb共通終了()
        Xml初期設定 = New clsXml初期設定
    End Sub

End Class
