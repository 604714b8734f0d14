''' <summary>
''' Answers item-level questions against ItemsMain: whether a name or code is already taken, whether
''' any item of a type exists, and what a service package's contents add up to at their listed
''' prices. Each method runs its own query into a DataSet and returns a default when the read fails,
''' logging the message through ErrorLogging. The name/code check binds its value as an OleDb
''' parameter and shows a message box itself, while the other methods only return values.
''' </summary>
Public Class ItemsProcs
    ''' <summary>
    ''' Set once by the constructor and used for each query this class runs.
    ''' </summary>
    Private Property ConnectionString As String

    Public Sub New(ByVal classconnectionString As String)
        ConnectionString = classconnectionString
    End Sub

    ''' <summary>
    ''' Returns False and shows one message when the item name (or code) is already used. It returns True
    ''' otherwise, including when the read fails.
    ''' </summary>
    Public Function PassItemNameCodeValidation(ByVal itemName_1 As Boolean, ByVal itemNameOrCode_1 As String) As Boolean
        Dim ItemNameCoodeValidation As Boolean = True
        Dim sql As String = String.Empty
        Dim errorType As String = String.Empty

        ' itemName_1 chooses the column: True checks ItemName and False checks ItemCode. errorType
        ' supplies the matching word for the message.
        If itemName_1 Then
            sql = "SELECT ID, ItemName from ItemsMain where ItemName=?"
            errorType = "Name"
        Else
            sql = "SELECT ID, ItemCode from ItemsMain where ItemCode=?"
            errorType = "Code"
        End If

        Try
            ' OleDb binds ? placeholders by position, so the name @Value plays no part in matching
            ' and only the order of added parameters counts.
            Dim gData As New OleDb.OleDbCommand(sql, New OleDb.OleDbConnection(ConnectionString))
            gData.Parameters.AddWithValue("@Value", itemNameOrCode_1)
            Dim ds As New DataSet
            ' The connection is passed closed. Fill opens it for the read and closes it again when
            ' it is done.
            Call New OleDb.OleDbDataAdapter(gData).Fill(ds)
            For Each dr As DataRow In ds.Tables(0).Rows
                ' One matching row is enough to fail, and Exit For keeps it to a single message
                ' even when several rows match.
                ItemNameCoodeValidation = False
                MsgBox("Invalid " & errorType & ". Item exists.")
                Exit For
            Next
        Catch ex As Exception
            Dim gErrorLogging As New ErrorLogging
            Dim assemblyName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim MethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            gErrorLogging.LogError(assemblyName, MethodName, ex.Message)
        End Try

        Return ItemNameCoodeValidation
    End Function

    ''' <summary>
    ''' Returns True when at least one ItemsMain row has this item type. It returns False when there
    ''' is none or the read fails.
    ''' </summary>
    Public Function ItemsExist(ByVal itemType_1 As Integer) As Boolean
        Dim ItemsFound As Boolean = False
        Dim sql As String = "select ID from ItemsMain where ItemType=" & itemType_1
        Try
            Dim gData As New GetData(ConnectionString)
            Dim ds As New DataSet
            ds = gData.ReadData(sql)

            If ds.Tables(0).Rows.Count > 0 Then
                ItemsFound = True
            End If
        Catch ex As Exception
            Dim gErrorLogging As New ErrorLogging
            Dim assemblyName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim MethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            gErrorLogging.LogError(assemblyName, MethodName, ex.Message)
        End Try
        Return ItemsFound
    End Function

    ''' <summary>
    ''' Adds up the ItemsMain Price of each service in the package's content rows. It returns 0
    ''' when there are no rows or the read fails.
    ''' </summary>
    Public Function GetActualPrice(ByVal itemID_1 As Integer) As Double
        Dim actualPrice As Double = 0
        ' The inner join drops content rows whose ServiceID has no ItemsMain row. A service listed
        ' twice is counted twice, so prices 10, 10 and 15.5 give 35.5.
        Dim sql As String = "select ItemsMain.Price from ServicePackagesContents inner join ItemsMain on ItemsMain.ID = ServicePackagesContents.ServiceID where ServicePackagesContents.ServicePackageID = " & itemID_1
        Try
            Dim gData As New GetData(ConnectionString)
            Dim ds As New DataSet
            ds = gData.ReadData(sql)
            For Each dr As DataRow In ds.Tables(0).Rows
                ' A null Price becomes an empty string, which Val reads as 0, so that service adds
                ' nothing to the total.
                actualPrice += CDbl(Val("" & dr.Item("Price")))
            Next
        Catch ex As Exception
            Dim gErrorLogging As New ErrorLogging
            Dim assemblyName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim MethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            gErrorLogging.LogError(assemblyName, MethodName, ex.Message)
        End Try
        Return actualPrice
    End Function

End Class
