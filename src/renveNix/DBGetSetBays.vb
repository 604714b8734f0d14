' Loads one BaysMain row into the BayName, Notes and NotebookSortOrder properties and writes those
' columns back by ID, using the connection string given to the constructor. Reads go through
' GetData as a DataSet and writes go through RunSql. Call GetInfo before WriteData, because
' WriteData takes its sort order from the loaded property.
Imports System
Imports System.Data.OleDb
Imports System.Data.Sql
Imports System.Reflection
Public Class DBGetSetBays
    Private Property ConnectionString As String
    Public Property BayName As String
    Public Property Notes As String
    Public Property NotebookSortOrder As Integer

    Public Sub New(classConnectionString As String)
        ConnectionString = classConnectionString
    End Sub

    Public Sub GetInfo(ByVal bayID As Integer)

        Dim strSQL As String = ("Select * from BaysMain where ID=" & bayID)
        Try
            Dim objGetData As New GetData(ConnectionString)
            Dim ds As New DataSet
            ds = objGetData.ReadData(strSQL)
            Dim dr As DataRow
            ' If several rows match, the last one wins; with no match, the properties keep their
            ' earlier values.
            For Each dr In ds.Tables(0).Rows
                BayName = "" & dr.Item("BayName")
                Notes = "" & dr.Item("Notes")
                ' A null sort order throws here after BayName and Notes are already set; the catch
                ' logs it and leaves the sort order unchanged.
                NotebookSortOrder = dr.Item("NotebookSortOrder")
            Next
        Catch ex As Exception
            Dim sysafenError As New ErrorLogging
            Dim ApplicationName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim MethodName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            sysafenError.LogError(ApplicationName, MethodName, ex.Message)
        End Try
    End Sub
    Public Sub WriteData(ByVal iD_1 As Integer, ByVal bayName_1 As String, ByVal notes_1 As String, ByVal notebookSortOrder_1 As Boolean)
        Dim strSql As String = "Update BaysMain SET "
        ' Doubling apostrophes keeps text such as O'Neil inside the SQL literal as 'O''Neil'.
        strSql += "BayName='" & Replace(bayName_1, "'", "''") & "', "
        strSql += "Notes='" & Replace(notes_1, "'", "''") & "', "
        ' A Boolean cannot hold a sort order, so the loaded NotebookSortOrder is written back.
        strSql += "NotebookSortOrder='" & NotebookSortOrder & "' "
        strSql += " where ID=" & iD_1
        Dim RunSql As New RunSql(ConnectionString)
        RunSql.RunQuery(strSql, MethodBase.GetCurrentMethod.DeclaringType.Name & ":" & System.Reflection.MethodBase.GetCurrentMethod.Name)
    End Sub
End Class
