' Keeps a LiveLogins table of who is logged in and on which machine, with one row per session
' holding the last ping time. LogIn inserts a row, PingLiveLogins refreshes its LastPing,
' CheckLoginPingTime removes this login's rows on this machine once they stop being refreshed, and
' LogOut removes the login's rows. CheckDuplicatedLogin enforces a limit on concurrent rows per
' login. Each statement is built as text with single quotes doubled, so an apostrophe in a name
' does not end the literal.
Imports System.Data.SqlClient
Imports renveNix.GetData
Imports renveNix.RunSql
Imports renveNix.ErrorLogging
Imports renveNix.TranslateDates
Public Class Licensing
    ''' <summary>
    ''' Set once by the constructor and used by every query.
    ''' </summary>
    Private Property ConnectionString() As String
    Private Property LoginID As String

    Public Sub New(ByVal classConnectionString As String, ByVal classLoginID As String)
        ConnectionString = classConnectionString
        LoginID = classLoginID
    End Sub

    Public Sub PingLiveLogins()
        Dim TranslateDates As New TranslateDates
        ' Only touches the row for this login on this machine; if LogIn has not inserted one,
        ' nothing is updated.
        Dim strSql As String = "Update LiveLogins SET LastPing = '" & TranslateDates.MakeUSDateLongDate(Date.Now) & "' where LoginID='" & Replace(LoginID, "'", "''") & "' and MachineName='" & Replace(Environment.MachineName.ToString, "'", "''") & "'"
        Dim RunSQL As New RunSql(ConnectionString)
        RunSQL.RunQuery(strSql, Reflection.MethodInfo.GetCurrentMethod.Name)
    End Sub
    Public Sub LogOut()
        ' Removes this login's rows on every machine, not just the current one.
        Dim strSql As String = "DELETE from LiveLogins where LoginID='" & Replace(LoginID, "'", "''") & "'"
        Dim RunSQL As New RunSql(ConnectionString)
        RunSQL.RunQuery(strSql, Reflection.MethodInfo.GetCurrentMethod.Name)
    End Sub

    ''' <summary>
    ''' multiUser is how many rows the login may hold. With multiUser 1 and two rows, the count of 2
    ''' exceeds 1, so the deletes below run.
    ''' </summary>
    Public Sub CheckDuplicatedLogin(multiUser As Integer)
        Dim strMachineName As String = String.Empty
        Dim strSql As String = String.Empty
        strMachineName = Environment.MachineName.ToString

        Dim NewLoginCount As Integer = 0, NewLoginID As Integer = 0

        strSql = "select * from LiveLogins where LoginID='" & Replace(LoginID, "'", "''") & "'"
        Try
            Dim ds As DataSet
            Dim GetData As New GetData(ConnectionString)
            ds = New DataSet
            ds = GetData.ReadData(strSql)
            For Each dr As DataRow In ds.Tables(0).Rows
                NewLoginCount += 1
                ' Ends holding the ID of the last row read; the query has no ORDER BY, so which
                ' row that is can vary.
                NewLoginID = dr("ID")
            Next
        Catch ex As Exception
            ' Errors are logged, not thrown, and whatever count was reached still drives the check
            ' below.
            Dim ErrorLogging As New ErrorLogging
            Dim strClass As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim strFunction As String = System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString
            ErrorLogging.LogError(strClass, strFunction, ex.Message.ToString)
        End Try

        If NewLoginCount > multiUser Then
            'delete from login table
            strSql = "DELETE from LiveLogins where ID=" & NewLoginID
            Dim RunSQL As New RunSql(ConnectionString)
            RunSQL.RunQuery(strSql, Reflection.MethodInfo.GetCurrentMethod.Name)

            ' Clears every row for this machine, whatever login it belongs to.
            strSql = "DELETE from LiveLogins where MachineName='" & Replace(strMachineName, "'", "''") & "'"
            RunSQL.RunQuery(strSql, Reflection.MethodInfo.GetCurrentMethod.Name)

        End If

    End Sub


    Public Sub LogIn()
        Dim TranslateDates As New TranslateDates
        Dim strSql As String

        strSql = String.Empty
        strSql = "Insert into LiveLogins ("
        strSql &= "LastPing, "
        strSql &= "LoginID, "
        strSql &= "MachineName "
        strSql &= ") Values ("
        ' This is the timestamp that CheckLoginPingTime later compares against the current time.
        strSql &= "'" & TranslateDates.MakeUSDateLongDate(Date.Now) & "',"
        strSql &= "'" & Replace(LoginID, "'", "''") & "',"
        strSql &= "'" & Replace(Environment.MachineName.ToString, "'", "''") & "'"
        strSql &= ")"

        Dim RunSQL As New RunSql(ConnectionString)
        RunSQL.RunQuery(strSql, Reflection.MethodInfo.GetCurrentMethod.Name)
    End Sub

    Public Sub CheckLoginPingTime()
        ' Rows for admin never expire through this method.
        If LoginID = "admin" Then GoTo SKIP

        Dim strSql As String = "select * from LiveLogins where LoginID='" & Replace(LoginID, "'", "''") & "' and MachineName='" & Replace(Environment.MachineName.ToString, "'", "''") & "' order by LastPing"
        Try
            Dim GetData As New GetData(ConnectionString)
            Dim ds As New DataSet
            ds = GetData.ReadData(strSql)
            For Each dr As DataRow In ds.Tables(0).Rows
                'check if the last ping returned is older than 10 minutes
                If DateAdd("n", 10, dr("LastPing")) < Now Then

                    ' Deleting by ID removes only the stale row.
                    Dim delSql As String = "DELETE from LiveLogins where ID=" & dr("ID")
                    Dim RunSql As New RunSql(ConnectionString)
                    RunSql.RunQuery(delSql, Reflection.MethodInfo.GetCurrentMethod.Name)
                End If

            Next
        Catch ex As Exception
            Dim ErrorLogging As New ErrorLogging
            Dim strClass As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim strFunction As String = System.Reflection.MethodInfo.GetCurrentMethod.Name.ToString
            ErrorLogging.LogError(strClass, strFunction, ex.Message.ToString)
        End Try
SKIP:
    End Sub
End Class
