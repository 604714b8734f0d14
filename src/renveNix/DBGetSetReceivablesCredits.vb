Option Explicit On
Imports System.Windows.Forms
Imports Microsoft.VisualBasic
Imports System
Imports System.Data.OleDb

''' <summary>
''' Holds one ReceivablesCredits row. GetInfoByID loads it into the properties, and WriteData
''' inserts or updates a row from explicit arguments rather than from those properties.
''' </summary>
Public Class DBGetSetReceivablesCredits
    Dim ConnectionString As String
    Public Property ReceivablesMainID As Integer
    Public Property DateTimeStamp As Date
    Public Property CreditType As Integer
    Public Property CreditAmount As Double
    Public Property QuickBooksSynchronized As Boolean

    Public Sub New(ByVal classConnectionString As String)
        ConnectionString = classConnectionString
    End Sub
    Public Sub GetInfoByID(receivablesMainID As Integer)

        ' The argument is matched against the ID column, not against the ReceivablesMainID column
        ' its name suggests.
        Dim sqlString As String = "Select * from ReceivablesCredits where ID=" & receivablesMainID

        Try
            Dim thisData As New GetData(Me.ConnectionString)
            Dim dsData As New DataSet

            dsData = thisData.ReadData(sqlString)

            For Each oneRow As DataRow In dsData.Tables(0).Rows
                ' Me. is needed because the parameter of the same name would otherwise shadow the
                ' property.
                Me.ReceivablesMainID = CInt(Val("" & oneRow("ReceivablesMainID")))
                ' A null DateTimeStamp leaves the property at its previous value, which on a fresh
                ' object is Date's default.
                If IsDBNull(oneRow("DateTimeStamp")) = False Then
                    DateTimeStamp = CDate(oneRow("DateTimeStamp"))
                End If

                CreditType = CInt(Val("" & oneRow("CreditType")))
                ' Val maps a null or non-numeric amount to 0.
                CreditAmount = Val("" & oneRow("CreditAmount"))
                If IsDBNull(oneRow("QuickBooksSynchronized")) = False Then
                    QuickBooksSynchronized = CBool(oneRow("QuickBooksSynchronized"))
                End If

            Next

        Catch ex As Exception
            Dim thisError As New ErrorLogging
            Dim assemblyName = Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim methodName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name

            thisError.LogError(assemblyName, methodName, ex.Message)
            ' After logging, Throw rethrows the same exception with its stack trace intact, so
            ' callers must handle load failures themselves.
            Throw
        End Try
    End Sub

    Public Sub WriteData(insert As Boolean, dbID As Integer, receivablesMainID As Integer, dateTimeStamp As Date, creditType As Integer, creditAmount As Double, quickBooksSynchronized As Boolean)

        Dim sqlString As String = String.Empty


        ' On insert dbID is ignored and no ID column is written; on update dbID selects the row.
        If insert = True Then
            sqlString = "Insert into ReceivablesCredits ("
            sqlString &= "ReceivablesMainID, "
            sqlString &= "DateTimeStamp, "
            sqlString &= "CreditType, "
            sqlString &= "CreditAmount, "
            sqlString &= "QuickBooksSynchronized "
            sqlString &= ") Values ( "
            sqlString &= receivablesMainID & ","
            sqlString &= "'" & Convert.ToString(dateTimeStamp) & "',"
            sqlString &= creditType & ","
            ' The Double is concatenated using current-culture formatting, so a culture with a
            ' comma decimal separator would put a comma into the VALUES list.
            sqlString &= creditAmount & ","
            ' Insert always writes False regardless of the quickBooksSynchronized argument, so
            ' every new credit starts unsynchronized.
            sqlString &= "False"
            sqlString &= ")"
        Else
            sqlString = "Update ReceivablesCredits SET "
            sqlString &= "ReceivablesMainID=" & receivablesMainID & ", "
            sqlString &= "DateTimeStamp='" & dateTimeStamp & "', "
            sqlString &= "CreditType=" & creditType & ", "
            sqlString &= "CreditAmount=" & creditAmount & ", "
            ' The Boolean concatenates as the text True or False.
            sqlString &= "QuickBooksSynchronized=" & quickBooksSynchronized & " "

            sqlString &= "where ID=" & dbID
        End If


        Dim ds As New RunSql(Me.ConnectionString)
        ds.RunQuery(sqlString, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.Name & ":" & System.Reflection.MethodBase.GetCurrentMethod.Name)

    End Sub

End Class
