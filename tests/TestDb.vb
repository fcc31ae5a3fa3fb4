Imports System.IO
Imports Oracle.DataAccess.Client

<Assembly: Xunit.CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The test database that stubs/Oracle.DataAccess/startdb.sh starts, and a folder with a settings file for it.
''' </summary>
Public Module TestDb

    Public Const C_会社 As Integer = 901

    ''' <summary>
    ''' A new folder holding a settings file for the test database, with the given password.
    ''' </summary>
    Public Function NewSettingsFolder(Optional ByVal password As String = "mate") As String
        Dim folder As String = Path.Combine(Path.GetTempPath(), "frm-test-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        WriteSettings(folder, password)
        Return folder
    End Function

    Public Sub WriteSettings(ByVal folder As String, Optional ByVal password As String = "mate")
        File.WriteAllText(Path.Combine(folder, clsCommDB.mclsCommDB.C_設定ファイル),
            "<?xml version=""1.0"" encoding=""utf-8""?><初期設定><会社>" & C_会社 & "</会社><店舗>7</店舗>" &
            "<UserId>mate</UserId><Password>" & password & "</Password><DataSource>127.0.0.1:55210/mate</DataSource></初期設定>")
    End Sub

    ''' <summary>
    ''' A common DB object whose settings are read and whose connection is open.
    ''' </summary>
    Public Function OpenCommDB() As clsCommDB.mclsCommDB
        Dim commDB As New clsCommDB.mclsCommDB With {.mstrPATH = NewSettingsFolder()}
        Assert.True(commDB.pfc共通開始(Nothing))
        Assert.True(commDB.pfcDBOpen())
        Return commDB
    End Function

    Public Sub Execute(ByVal commDB As clsCommDB.mclsCommDB, ByVal sql As String)
        Call New OracleCommand(sql) With {.Connection = commDB.mcnnMate}.ExecuteNonQuery()
    End Sub

End Module
