' Reads, updates, inserts and renumbers rows of the BaysMain table through OLE DB, using the
' shared PublicConnectionString. GetInfoByID loads one bay's name and notes into private fields.
' WriteData and WriteDataTest build UPDATE or INSERT text with single quotes doubled, and
' WriteDataTest also returns the new row's ID. UpdateSortOrder rewrites NotebookSortOrder so that
' it follows alphabetical BayName order. Each failure caught here is logged with the assembly and
' method names rather than rethrown.
Imports System.Data
Imports System.Data.OleDb
Public Class DBGetSet
    Private BayName As String
    Private Notes As String

    Sub New()


    End Sub

    ''' <summary>
    ''' Each returned row overwrites BayName and Notes, so the last row wins. If no row matches or
    ''' the read throws, the fields keep their earlier values.
    ''' </summary>
    Public Sub GetInfoByID(ByVal bayID As Integer)
        Dim mySQL As String = "Select * from BaysMain where ID=" & bayID


        Try
            Dim myGetData As New renveNix.GetData(PublicConnectionString)


            Dim myds As New DataSet
            myds = myGetData.ReadData(mySQL)
            Dim dr As DataRow
            For Each dr In myds.Tables(0).Rows
                BayName = "" + dr("BayName")
                Notes = "" + dr("Notes")
            Next
        Catch ex As Exception
            Dim myLogging As New renveNix.ErrorLogging
            Dim assemblyName As String = Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim mymethod As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            myLogging.LogError(assemblyName, mymethod, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Text values have each ' doubled so they can sit inside single-quoted SQL literals; for
    ''' example O'Neil becomes 'O''Neil'.
    ''' </summary>
    Public Sub WriteData(ByVal ID As Integer, ByVal BayName As String, ByVal Notes As String)
        Dim myRunSQl As New renveNix.RunSql(PublicConnectionString)
        Dim mySQL As String = "Update BaysMain SET "
        mySQL += "BayName='" + Replace(BayName, "'", "''") + "', "
        mySQL += "Notes='" + Replace(Notes, "'", "''") + "' "
        mySQL += " where ID=" + Convert.ToString(ID)

        ' The second argument tags the query as "DBGetSet:WriteData".
        myRunSQl.RunQuery(mySQL, System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.Name + ":" + System.Reflection.MethodBase.GetCurrentMethod().Name)
    End Sub


    ''' <summary>
    ''' When editRecord is True, this updates the row and returns 0. Otherwise it inserts a new row
    ''' and returns that row's identity, or 0 if the insert or the lookup failed.
    ''' </summary>
    Public Function WriteDataTest(ByVal editRecord As Boolean, ByVal id As Integer, ByVal bayName As String, ByVal notes As String) As Integer
        Dim newid As Integer = 0

        Dim mySQL As String = String.Empty


        If editRecord = True Then


            mySQL = "Update BaysMain SET "
            mySQL += "BayName='" + Replace(bayName, "'", "''") + "', "
            mySQL += "Notes='" + Replace(notes, "'", "''") + "' "
            mySQL += "where ID=" & id

            Dim myRunSQl As New renveNix.RunSql(PublicConnectionString)
            myRunSQl.RunQuery(mySQL, System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.Name + ":" + System.Reflection.MethodBase.GetCurrentMethod().Name)

        Else


            mySQL = "INSERT INTO BaysMain ("
            mySQL += "BayName,"
            mySQL += "Notes"
            mySQL += ")VALUES("
            mySQL += "'" + Replace(bayName, "'", "''") + "',"
            mySQL += "'" + Replace(notes, "'", "''") + "'"
            mySQL += ")"

            Dim insertSQL As String = mySQL
            Dim newTable As New DataTable

            'Now get the ID of the new record
            mySQL = " SELECT @@IDENTITY as NewID;"
            ' This overrides the assignment above. @@IDENTITY reports the last identity made on
            ' the current connection, so this query must run on the same open connection as the
            ' INSERT.
            mySQL = "SELECT @@IDENTITY AS NewID"


            Try
                ' A local connection is used instead of RunSql, so that the INSERT and the
                ' identity SELECT share one session.
                Dim jdbConnection As New System.Data.OleDb.OleDbConnection()
                Dim jdbCommand As New System.Data.OleDb.OleDbCommand()
                jdbConnection = New System.Data.OleDb.OleDbConnection(PublicConnectionString)
                jdbConnection.Open()


                jdbCommand = New System.Data.OleDb.OleDbCommand(insertSQL, jdbConnection)
                jdbCommand.ExecuteNonQuery()
                jdbCommand = New System.Data.OleDb.OleDbCommand(mySQL, jdbConnection)
                Dim jdbAdapter As New System.Data.OleDb.OleDbDataAdapter(jdbCommand)
                jdbAdapter.Fill(newTable)
                jdbConnection.Close()

            Catch ex As Exception
                Dim myLogging As New renveNix.ErrorLogging
                Dim assemblyName As String = Reflection.Assembly.GetExecutingAssembly().GetName().Name
                Dim mymethod As String = System.Reflection.MethodBase.GetCurrentMethod().Name
                myLogging.LogError(assemblyName, mymethod, ex.Message)
            End Try


            Dim dr As DataRow
            For Each dr In newTable.Rows
                newid = Convert.ToInt32(dr("NewID"))

            Next

        End If

        Return newid

    End Function


    ''' <summary>
    ''' Bays are numbered 0, 1, 2… by name. For example, names C, A, B get A=0, B=1, C=2.
    ''' </summary>
    Public Sub UpdateSortOrder()
        Dim myRunSQl As New renveNix.RunSql(PublicConnectionString)
        Dim sortorder As Integer = 0
        Dim mySQL As String = "select ID, BayName from BaysMain order by BayName"

        Dim updateSql As String = ""

        Try
            Dim myGetData As New renveNix.GetData(PublicConnectionString)
            Dim myds As New DataSet
            myds = myGetData.ReadData(mySQL)
            Dim dr As DataRow
            For Each dr In myds.Tables(0).Rows
                updateSql = "Update BaysMain SET " & "NotebookSortOrder =" & sortorder & " where ID=" & dr("ID")
                ' Each row is updated by its own query. If an exception reaches the Catch part-way
                ' through, earlier rows keep their new numbers and later rows keep their old ones.
                myRunSQl.RunQuery(updateSql, System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.Name + ":" + System.Reflection.MethodBase.GetCurrentMethod().Name)
                sortorder = sortorder + 1

            Next


        Catch ex As Exception
            Dim myLogging As New renveNix.ErrorLogging
            Dim assemblyName As String = Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim mymethod As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            myLogging.LogError(assemblyName, mymethod, ex.Message)

        End Try

    End Sub


End Class
