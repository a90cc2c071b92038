' STAND-IN for the suite's data access layer and its SQL Server database (the host program's
' part, which cannot be had): the same calls over a SQLite file through Mono.Data.Sqlite. One
' connection a file; a file with no tables yet gets the schema from schema.sql (src/, copied
' beside the program). Values go in as parameters @p0, @p1, ... in the order given.
Imports System.IO
Imports Mono.Data.Sqlite

Namespace SytaVan

  Public Class CLD__BASE
    Private Shared ReadOnly dicDb As New Dictionary(Of String, CLD__BASE)
    Private ReadOnly dbConn As SqliteConnection
    Private dbTrans As SqliteTransaction

    Public Shared Function Apri(ByVal strFile As String) As CLD__BASE
      strFile = Path.GetFullPath(strFile)
      SyncLock dicDb
        If Not dicDb.ContainsKey(strFile) Then dicDb(strFile) = New CLD__BASE(strFile)
        Return dicDb(strFile)
      End SyncLock
    End Function

    Private Sub New(ByVal strFile As String)
      dbConn = New SqliteConnection("Data Source=" & strFile & ";Version=3")
      dbConn.Open()
      If CInt(ExecuteScalar("SELECT COUNT(*) FROM sqlite_master WHERE type = 'table'")) = 0 Then
        Execute(File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "schema.sql")))
      End If
    End Sub

    Private Function Comando(ByVal strSQL As String, ByVal oParams() As Object) As SqliteCommand
      Dim dbCmd As SqliteCommand = dbConn.CreateCommand()
      dbCmd.CommandText = strSQL
      dbCmd.Transaction = dbTrans
      For i As Integer = 0 To oParams.Length - 1
        Dim oVal As Object = If(oParams(i), DBNull.Value)
        If TypeOf oVal Is Decimal Then oVal = CDbl(oVal)
        dbCmd.Parameters.AddWithValue("@p" & i, oVal)
      Next
      Return dbCmd
    End Function

    Public Function OpenQuery(ByVal strSQL As String, ByVal ParamArray oParams() As Object) As DataTable
      Dim dttRet As New DataTable
      Using da As New SqliteDataAdapter(Comando(strSQL, oParams))
        da.Fill(dttRet)
      End Using
      Return dttRet
    End Function

    Public Function Execute(ByVal strSQL As String, ByVal ParamArray oParams() As Object) As Integer
      Using dbCmd As SqliteCommand = Comando(strSQL, oParams)
        Return dbCmd.ExecuteNonQuery()
      End Using
    End Function

    Public Function ExecuteScalar(ByVal strSQL As String, ByVal ParamArray oParams() As Object) As Object
      Using dbCmd As SqliteCommand = Comando(strSQL, oParams)
        Return dbCmd.ExecuteScalar()
      End Using
    End Function

    Public Sub BeginTrans()
      dbTrans = dbConn.BeginTransaction()
    End Sub

    Public Sub CommitTrans()
      dbTrans.Commit()
      dbTrans = Nothing
    End Sub

    Public Sub RollbackTrans()
      If dbTrans IsNot Nothing Then dbTrans.Rollback()
      dbTrans = Nothing
    End Sub
  End Class

  ''' <summary>STAND-IN for the suite's entity base: Init, remote events and data access.</summary>
  Public Class CLE__BASE
    Public oApp As CLE__APP
    Public oScript As Object
    Public oCleComm As Object
    Public strNomeTabella As String = ""
    Protected oDb As CLD__BASE
    Public Event RemoteEvent(ByVal sender As Object, ByRef e As NTSEventArgs)

    Public Overridable Function Init(ByRef App As CLE__APP, ByRef oScriptEngine As Object, ByRef oCleLbmenu As Object, ByVal strTabella As String, ByVal bRemoting As Boolean, ByVal strRemoteServer As String, ByVal strRemotePort As String) As Boolean
      oApp = App
      oScript = oScriptEngine
      oCleComm = oCleLbmenu
      strNomeTabella = strTabella
      Try
        oDb = CLD__BASE.Apri(App.DbFile)
        Return True
      Catch ex As Exception
        ThrowRemoteEvent(New NTSEventArgs("", ex.Message))
        Return False
      End Try
    End Function

    Public Overridable Function InitExt() As Boolean
      Return True
    End Function

    Public Overridable Sub ThrowRemoteEvent(ByVal e As NTSEventArgs)
      RaiseEvent RemoteEvent(Me, e)
    End Sub

    Public Function OpenQuery(ByVal strSQL As String, ByVal ParamArray oParams() As Object) As DataTable
      Return oDb.OpenQuery(strSQL, oParams)
    End Function

    Public Function Execute(ByVal strSQL As String, ByVal ParamArray oParams() As Object) As Integer
      Return oDb.Execute(strSQL, oParams)
    End Function

    Public Function ExecuteScalar(ByVal strSQL As String, ByVal ParamArray oParams() As Object) As Object
      Return oDb.ExecuteScalar(strSQL, oParams)
    End Function

    Public Sub BeginTrans()
      oDb.BeginTrans()
    End Sub

    Public Sub CommitTrans()
      oDb.CommitTrans()
    End Sub

    Public Sub RollbackTrans()
      oDb.RollbackTrans()
    End Sub
  End Class

End Namespace
