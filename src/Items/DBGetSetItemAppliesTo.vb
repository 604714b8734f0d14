''' <summary>
''' Loads and saves one row of the PartsAppliesTo table, identified by its ID, through the renveNix
''' data helpers. GetInfoByID copies the row into the public PartID, Make and Model fields, while
''' WriteData updates a row from its own arguments rather than from those fields, so callers must
''' pass the values back explicitly.
''' </summary>
Public Class DBGetSetItemAppliesTo
    Dim ConnectionString As String = PublicVars.PublicConnectionString
    Dim AppInitials As String

    Public PartID As Integer
    Public Make As String
    Public Model As String

    Public Sub GetInfoByID(ByVal itemID As Integer)
        Dim strSQL As String = ("Select * from PartsAppliesTo where ID=" & itemID)
        Dim objGetData As renveNix.GetData
        Dim dsAppliesTo As DataSet
        Dim drAppliesTo As DataRow
        Dim strCoreModuleName As String
        Dim objErrorProcessing As renveNix.ErrorLogging
        Dim ex As Exception
        Dim strCurrentMethodInfo As String
        Try
            objGetData = New renveNix.GetData(ConnectionString)
            dsAppliesTo = New DataSet
            dsAppliesTo = objGetData.ReadData(strSQL)
            ' If several rows match, the last one wins; if none match, the fields keep whatever
            ' values they already had.
            For Each drAppliesTo In dsAppliesTo.Tables(0).Rows
                ' Prefixing an empty string turns a database null into text, so Val returns 0
                ' instead of raising an error.
                Me.PartID = Val("" & drAppliesTo.Item("PartID"))
                Me.Make = "" & drAppliesTo.Item("Make")
                Me.Model = "" & drAppliesTo.Item("Model")
            Next
        Catch ex
            ' Errors are logged with the assembly and method name instead of being rethrown, so a
            ' caller sees a failed read exactly like a missing row.
            objErrorProcessing = New renveNix.ErrorLogging
            strCoreModuleName = Reflection.Assembly.GetExecutingAssembly.GetName.Name
            strCurrentMethodInfo = Reflection.MethodBase.GetCurrentMethod.Name
            objErrorProcessing.LogError(strCoreModuleName, strCurrentMethodInfo, ex.Message)
        End Try
    End Sub


    Public Sub WriteData(ByVal iD As Integer, ByVal make As String, ByVal model As String, ByVal partID As Integer)
        Dim strSql As String = "Update PartsAppliesTo SET "
        strSql &= "PartID=" & partID & ", "
        ' Doubling single quotes keeps an apostrophe in the make or model inside the SQL string
        ' literal.
        strSql &= "Make='" & Replace(make, "'", "''") & "', "
        strSql &= "Model='" & Replace(model, "'", "''") & "' "
        strSql &= "where ID=" & Convert.ToString(iD)
        Dim objData As New renveNix.RunSql(ConnectionString)
        ' The second argument labels the query as DeclaringType:Method, which here gives
        ' DBGetSetItemAppliesTo:WriteData.
        objData.RunQuery(strSql, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.Name & ":" & System.Reflection.MethodBase.GetCurrentMethod.Name)
    End Sub
End Class
