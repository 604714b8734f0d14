' Loads one GiftCertsMain row, chosen by ID, into public fields through GetData.ReadData. Any read
' or conversion exception is logged through ErrorLogging rather than passed to the caller.
Imports System.Reflection

''' <summary>
''' Database handler for the GiftCerts Main table
''' </summary>
Public Class DBGetSetGiftCerts
    Private ConnectionString As String
    Public ItemCode As String
    Public GiftCertName As String
    Public Category As String
    Public ExpirationAmount As Integer
    Public ExpirationType As String
    Public ServiceItemCode As String
    Public Comments As String
    Public Price As Double
    Public DollarAmount As Double

    Public Sub New(ByVal classConnectionString As String)
        'Sets the private variable of the connection string to the public connection string
        ConnectionString = classConnectionString
    End Sub
    ''' <summary>
    ''' With no matching row the fields keep their earlier values; if several rows match, the last
    ''' one's values remain.
    ''' </summary>
    Public Sub GetInfoByID(ByVal dbID As Integer)
        Dim sqlStr As String = "Select * from GiftCertsMain where ID=" & dbID
        Try
            Dim sysafenData As GetData = New GetData(ConnectionString)
            Dim myDS As DataSet = New DataSet
            myDS = sysafenData.ReadData(sqlStr)
            'Always assumes only one row - will just load the final one.
            For Each thisRow As DataRow In myDS.Tables(0).Rows
                ItemCode = "" & thisRow("ItemCode")
                GiftCertName = "" & thisRow("GiftCertName")
                Category = "" & thisRow("Category")
                ' Val gives 0 for a null, or for text with no leading digits, and its Double is
                ' rounded into the Integer field.
                ExpirationAmount = Val("" & thisRow("ExpirationAmount"))
                ExpirationType = Val("" & thisRow("ExpirationType"))
                ServiceItemCode = "" & thisRow("ServiceItemCode")

                Comments = "" & thisRow("Comments")
                ' Val always reads a point as the decimal separator whatever the current culture,
                ' so stored text of 25.50 gives 25.5.
                Price = Val("" & thisRow("Price"))
                DollarAmount = Val("" & thisRow("DollarAmount"))
            Next
        Catch ex As Exception
            Dim myError As New ErrorLogging
            Dim appName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim methodName As String = MethodBase.GetCurrentMethod.Name
            myError.LogError(appName, methodName, ex.Message)
        End Try
    End Sub
End Class
