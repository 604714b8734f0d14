' Wraps the inherited SqlBase helper GetDataSet for callers that hold raw SQL text. ReadData and
' WriteData both send that text, with strPublicConnectionString, to GetDataSet and return the
' DataSet it produces. Any exception is caught and rethrown, so error handling stays with the
' caller. The employee methods take their arguments and return a newly created DataSet.
Imports System.Data.SqlClient
Imports System.Data.SqlDbType
Public Class GetData

    Inherits SqlBase
    ''' <summary>
    ''' Runs the SQL exactly as given, so the caller must pass a complete statement.
    ''' </summary>
    Public Function ReadData(ByVal SQL As String) As DataSet
        'Reads data.
        Dim ds As New DataSet
        Dim PID As Integer = 0
        Try
            ds = GetDataSet(SQL, strPublicConnectionString)
        Catch ex As Exception
            'Not handling this here.
            Throw ex
        End Try

        ' This is the DataSet from GetDataSet, which replaces the one created at the start.
        Return ds
    End Function
    ''' <summary>
    ''' Makes the same GetDataSet call as ReadData, with the same connection string.
    ''' </summary>
    Public Function WriteData(ByVal SQL As String) As DataSet
        'Reads data.
        Dim ds As New DataSet
        Dim PID As Integer = 0
        Try
            ds = GetDataSet(SQL, strPublicConnectionString)
        Catch ex As Exception
            'Not handling this here.
            Throw ex
        End Try

        Return ds
    End Function
    ''' <summary>
    ''' Returns the DataSet created at its start; none of its parameters are read.
    ''' </summary>
    Public Function Save_Employee_Info(ByVal Employee_Formatted_ID As String, _
                                   ByVal Attorneys_First_Name As String, _
                                   ByVal Attorneys_Middle_Initial As String, _
                                   ByVal Attorneys_Last_Name As String, _
                                   ByVal Attorneys_Salutation As String, _
                                   ByVal Attorneys_Title As String, _
                                   ByVal Attorneys_Zip_Code As String, _
                                   ByVal Attorneys_Password As String, _
                                   ByVal Attorneys_Telephone_Number As String, _
                                   ByVal Attorneys_Administrator_YN As String, _
                                   ByVal Attorneys_Assistant_NRR_Full_Name As String, _
                                   ByVal Attorneys_Mailing_List_Send_Articles As String, _
                                   ByVal LawFirm_ID As String) As DataSet

        Dim ds As New DataSet
        Dim PID As Integer = 0

        Try

        Catch ex As Exception

            'Not handling this here.
            Throw ex

        End Try

        Return ds

    End Function

    ''' <summary>
    ''' Returns the DataSet created at its start; LawFirm_ID is not read.
    ''' </summary>
    Public Function Get_Employee_ID_For_Insert(ByVal LawFirm_ID As String) As DataSet

        Dim ds As New DataSet
        Dim insertID As Integer = 0
        Try


        Catch ex As Exception
            Throw ex
        End Try

        Return ds

    End Function
End Class
