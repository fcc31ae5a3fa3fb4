Imports Oracle.DataAccess.Client

''' <summary>
''' 共通変数: what the screen shares with the packages it calls.
''' </summary>
Public Module mdlGlobal

    'プログラムＩＤ
    Public Const gstrPGMID As String = "Frm免税印刷"

    Public gobjCommDB As clsCommDB.mclsCommDB
    Public gcnnMate As OracleConnection

    Public gstrTitle As String
    Public gstrVER As String
    Public gstrAPL_PATH As String

    Public gintBara As Integer
    Public gintSyohnTenpoLock As Integer
    Public gintSyoriTenpo As Integer

    '開始日付(yyyymmdd)・時刻(hhmmss)
    Public gintSTART_Date As Integer
    Public gintSTART_Time As Integer

    '設定ファイルの会社・店舗
    Public gintIni会社 As Integer
    Public gintIni店舗 As Integer

End Module
