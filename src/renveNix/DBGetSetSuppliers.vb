' Loads, reads and updates supplier rows in SuppliersMain, keyed by the integer ID. The
' constructor only stores the connection string, so GetInfoByID must be called to fill the public
' fields, which then hold that supplier until another load. GetSupplierName and
' GetSupplierIDByName are separate lookups that return a value instead of touching the fields.
' WriteData writes the text columns back by ID. Read failures are logged and swallowed, while
' WriteData has no handler of its own.
Imports System.Reflection

Public Class DBGetSetSuppliers
    Private ConnectionString As String
    Private AppInitials As String
    Public CompanyName, Street, City, State, PostalCode, FirstName, LastName, Email, Phone1, Phone2, Comments, Website, Fax As String
    Public Tax1, Tax2 As Boolean


    Public Sub New(ByVal classConnectionString As String)
        ConnectionString = classConnectionString
    End Sub

    Public Sub GetInfoByID(ByVal supplierID As Integer)
        Dim SQL As String = "Select * from SuppliersMain where ID=" & supplierID

        Try
            Dim myData As New GetData(ConnectionString)
            Dim MyDataset As New DataSet()

            MyDataset = myData.ReadData(SQL)

            ' With no matching ID, the fields keep their previous values. Four fields read
            ' differently named columns: Street comes from Address, and FirstName, LastName and
            ' Email come from the Contact columns.
            For Each ThisRecord As DataRow In MyDataset.Tables(0).Rows

                CompanyName = "" & ThisRecord.Item("CompanyName")
                Street = "" & ThisRecord.Item("Address")
                City = "" & ThisRecord.Item("City")
                State = "" & ThisRecord.Item("State")
                PostalCode = "" & ThisRecord.Item("PostalCode")
                FirstName = "" & ThisRecord.Item("ContactFirstName")
                LastName = "" & ThisRecord.Item("ContactLastName")
                Email = "" & ThisRecord.Item("ContactEmail")
                Phone1 = "" & ThisRecord.Item("Phone1")
                Phone2 = "" & ThisRecord.Item("Phone2")
                Comments = "" & ThisRecord.Item("Comments")
                Website = "" & ThisRecord.Item("Website")
                Fax = "" & ThisRecord.Item("Fax")
                ' Tax1 and Tax2 are converted directly, without the "" prefix, so a DBNull there
                ' throws. The handler logs it, and if Tax1 failed, Tax2 is left unchanged.
                Tax1 = ThisRecord.Item("Tax1")
                Tax2 = ThisRecord.Item("Tax2")

            Next
        Catch ex As Exception
            Dim MyLogging As New ErrorLogging
            Dim AppInitials As String = Assembly.GetExecutingAssembly.GetName.Name
            Dim CallingMethod As String = MethodInfo.GetCurrentMethod.Name
            MyLogging.LogError(AppInitials, CallingMethod, ex.Message)
        End Try
    End Sub

    Public Function GetSupplierName(ByVal supplierID As Integer) As String
        Dim sName As String = ""
        Dim SQL As String = "Select ID, CompanyName from SuppliersMain where ID=" & supplierID
        Try
            Dim myData As New GetData(ConnectionString)
            Dim MyDataset As New DataSet()

            MyDataset = myData.ReadData(SQL)

            For Each ThisRecord As DataRow In MyDataset.Tables(0).Rows
                ' Returns an empty string when no supplier has this ID or the read fails.
                sName = "" & ThisRecord.Item("CompanyName")
            Next
        Catch ex As Exception
            Dim MyLogging As New ErrorLogging
            Dim AppInitials As String = Assembly.GetExecutingAssembly.GetName.Name
            Dim CallingMethod As String = MethodInfo.GetCurrentMethod.Name
            MyLogging.LogError(AppInitials, CallingMethod, ex.Message)
        End Try
        Return sName
    End Function

    Public Sub WriteData(ByVal supplierID As Integer, ByVal companyName As String, ByVal contactFirstName As String, ByVal contactLastName As String, ByVal address As String, ByVal city As String, ByVal state As String, ByVal postalCode As String, ByVal phone1 As String, ByVal phone2 As String, ByVal contactEmail As String, ByVal fax As String, ByVal comments As String, ByVal website As String)
        Dim SQL As String = "Update SuppliersMain SET "
        ' The first five columns use String.Replace, which throws NullReferenceException for a
        ' Nothing argument; with no Try here, that exception reaches the caller. Doubling quotes
        ' turns It's Steel into 'It''s Steel'.
        SQL &= "CompanyName='" & companyName.Replace("'", "''") & "', "
        SQL &= "ContactFirstName='" & contactFirstName.Replace("'", "''") & "', "
        SQL &= "ContactLastName='" & contactLastName.Replace("'", "''") & "', "
        SQL &= "Address='" & address.Replace("'", "''") & "', "
        SQL &= "City='" & city.Replace("'", "''") & "', "
        SQL &= "State='" & Replace(state, "'", "''") & "', "
        SQL &= "PostalCode='" & Replace(postalCode, "'", "''") & "', "
        SQL &= "Phone1='" & Replace(phone1, "'", "''") & "', "
        SQL &= "Phone2='" & Replace(phone2, "'", "''") & "', "
        SQL &= "ContactEmail='" & Replace(contactEmail, "'", "''") & "', "
        SQL &= "Fax='" & Replace(fax, "'", "''") & "', "
        SQL &= "Comments='" & Replace(comments, "'", "''") & "', "
        SQL &= "Website='" & Replace(website, "'", "''") & "' "
        ' Tax1 and Tax2 are not part of this update, so they keep whatever the row already holds.
        ' The Integer parameter keeps the WHERE clause numeric.
        SQL &= "where ID=" & supplierID

        Dim myRunSQL = New RunSql(ConnectionString)
        myRunSQL.RunQuery(SQL, System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.Name & ":" & System.Reflection.MethodBase.GetCurrentMethod().Name)

    End Sub

    Public Function GetSupplierIDByName(ByVal companyName As String) As Integer
        Dim thisID As Integer = 0
        Dim SQL As String = "Select ID from SuppliersMain where CompanyName='" & Replace(companyName, "'", "''") & "'"
        Try
            Dim myData As New GetData(ConnectionString)
            Dim MyDataset As New DataSet()

            MyDataset = myData.ReadData(SQL)

            For Each ThisRecord As DataRow In MyDataset.Tables(0).Rows
                ' Val reads the ID's text as a number, so a DBNull ID gives 0, the same as no
                ' match. If several suppliers share the name, the last row's ID is returned.
                thisID = Val("" & ThisRecord.Item("ID"))
            Next
        Catch ex As Exception
            Dim MyLogging As New ErrorLogging
            Dim AppInitials As String = Assembly.GetExecutingAssembly.GetName.Name
            Dim CallingMethod As String = MethodInfo.GetCurrentMethod.Name
            MyLogging.LogError(AppInitials, CallingMethod, ex.Message)
        End Try
        Return thisID
    End Function

End Class
