' Reads and updates rows of the ItemsMain table, one item at a time. A DBGetSetItems instance
' keeps the connection string given to its constructor. GetInfoByID copies one row into the public
' fields, the lookup functions each return a single value, and the Write methods build a full
' UPDATE statement from their own arguments rather than from the fields. Reads go through
' GetData.ReadData inside a Try block that logs any exception through ErrorLogging and then
' returns a default. Writes go through RunSql.RunQuery with no local handler, and every quoted
' text value passes through SqlText first.
Imports sysafenDatabase.GetData
Imports sysafenDatabase.RunSql


''' <summary>
''' The public fields keep their type defaults (Nothing, 0, False) until GetInfoByID fills them. The
''' Write methods never read them: their parameters share the field names and shadow them, so inside
''' those methods a name like ItemCode means the argument.
''' </summary>
Public Class DBGetSetItems
    ''' <summary>
    ''' Set once by the constructor and used by every method except UpdateAppointmentColors, which
    ''' takes its own connection string as an argument.
    ''' </summary>
    Private ConnectionString As String
    Public ItemCode As String
    Public ItemCode2 As String
    Public ItemName As String
    Public Brand As String
    Public Category As String
    Public SubCategory As String
    ''' <summary>
    ''' Filled through Val and an implicit conversion to Integer, so a fractional value in the
    ''' column is rounded rather than kept.
    ''' </summary>
    Public SupplierID As Integer
    Public Price As Double
    Public StockLevel As Double
    Public CoreCharge As Double
    Public Tax1 As Boolean
    Public Tax2 As Boolean
    Public Cost As Double
    Public ReorderQty As Double
    Public Comments As String
    Public Markup1Price As Double
    Public Markup2Price As Double
    Public Markup3Price As Double
    Public Markup4Price As Double
    Public Markup5Price As Double
    Public Loc1Shelf As String
    Public Loc2Shelf As String
    Public Loc3Shelf As String
    Public Loc4Shelf As String
    Public Loc5Shelf As String
    Public Loc6Shelf As String
    Public Loc7Shelf As String
    Public Loc8Shelf As String
    Public Loc9Shelf As String
    Public Loc10Shelf As String
    ''' <summary>
    ''' Held as Double when read, but WritePartsItem takes the per-location quantities as Integer,
    ''' so a fractional quantity read here has to be converted before it can be written back.
    ''' </summary>
    Public Loc1QtyOnHand As Double
    Public Loc2QtyOnHand As Double
    Public Loc3QtyOnHand As Double
    Public Loc4QtyOnHand As Double
    Public Loc5QtyOnHand As Double
    Public Loc6QtyOnHand As Double
    Public Loc7QtyOnHand As Double
    Public Loc8QtyOnHand As Double
    Public Loc9QtyOnHand As Double
    Public Loc10QtyOnHand As Double
    Public Loc1QtyBackOrdered As Double
    Public Loc2QtyBackOrdered As Double
    Public Loc3QtyBackOrdered As Double
    Public Loc4QtyBackOrdered As Double
    Public Loc5QtyBackOrdered As Double
    Public Loc6QtyBackOrdered As Double
    Public Loc7QtyBackOrdered As Double
    Public Loc8QtyBackOrdered As Double
    Public Loc9QtyBackOrdered As Double
    Public Loc10QtyBackOrdered As Double
    Public ImageName As String
    ''' <summary>
    ''' Filled only by GetInfoByID. Among the writers, only the labor methods set this column.
    ''' </summary>
    Public CategoryID As Integer

    ''' <summary>
    ''' No connection is opened here. Each method creates its own GetData or RunSql with this string
    ''' when it runs.
    ''' </summary>
    Public Sub New(ByVal classConnectionString As String)
        ConnectionString = classConnectionString
    End Sub

    ''' <summary>
    ''' Doubles every single quote so the value can sit inside a quoted SQL literal, for example
    ''' O'Brien becomes O''Brien. Only quotes are changed, and numbers are not passed through it.
    ''' </summary>
    Private Shared Function SqlText(ByVal value As String) As String
        Return Replace(value, "'", "''")
    End Function

    ''' <summary>
    ''' Loads every column of the item with the given ID into the public fields. The caller reads
    ''' the results from the fields afterwards, since nothing is returned.
    ''' </summary>
    Public Sub GetInfoByID(ByVal itemID As Integer)
        ' The ID is an Integer, so it can be concatenated without quotes or escaping.
        Dim sqlString As String = "Select * from ItemsMain where ID=" & itemID
        Try
            Dim gd As New GetData(ConnectionString)
            Dim rs As New DataSet
            rs = gd.ReadData(sqlString)

            ' With no matching row the loop body never runs, and every field keeps whatever it
            ' held before, including values from an earlier call. With several rows the last one
            ' wins.
            For Each row As DataRow In rs.Tables(0).Rows
                ' Prefixing with an empty string makes a DBNull column come out as an empty string
                ' instead of raising an error.
                ItemCode = "" & row("ItemCode")
                ItemCode2 = "" & row("ItemCode2")
                ItemCode = "" & row("ItemCode")
                ItemName = "" & row("ItemName")
                Brand = "" & row("Brand")
                Category = "" & row("Category")
                SubCategory = "" & row("SubCategory")
                ' Val reads the leading number of the text and gives 0 for empty text, so a null
                ' SupplierID becomes 0 and "12.5" becomes 12.5 before the Integer conversion.
                SupplierID = Val("" & row("SupplierID"))
                Price = Val("" & row("Price"))
                StockLevel = Val("" & row("StockLevel"))
                CoreCharge = Val("" & row("CoreCharge"))
                ' The two tax flags are assigned straight from the column with no empty-string
                ' prefix. A null here raises an exception that skips every later assignment, so
                ' fields from Tax2 onward keep their previous values.
                Tax1 = row("Tax1")
                Tax2 = row("Tax2")
                Cost = Val("" & row("Cost"))
                ReorderQty = Val("" & row("ReorderQty"))
                Comments = "" & row("Comments")
                Markup1Price = Val("" & row("Markup1Price"))
                Markup2Price = Val("" & row("Markup2Price"))
                Markup3Price = Val("" & row("Markup3Price"))
                Markup4Price = Val("" & row("Markup4Price"))
                Markup5Price = Val("" & row("Markup5Price"))
                Loc1Shelf = "" & row("Loc1Shelf")
                Loc2Shelf = "" & row("Loc2Shelf")
                Loc3Shelf = "" & row("Loc3Shelf")
                Loc4Shelf = "" & row("Loc4Shelf")
                Loc5Shelf = "" & row("Loc5Shelf")
                Loc6Shelf = "" & row("Loc6Shelf")
                Loc7Shelf = "" & row("Loc7Shelf")
                Loc8Shelf = "" & row("Loc8Shelf")
                Loc9Shelf = "" & row("Loc9Shelf")
                Loc10Shelf = "" & row("Loc10Shelf")
                Loc1QtyOnHand = Val("" & row("Loc1QtyOnHand"))
                Loc2QtyOnHand = Val("" & row("Loc2QtyOnHand"))
                Loc3QtyOnHand = Val("" & row("Loc3QtyOnHand"))
                Loc4QtyOnHand = Val("" & row("Loc4QtyOnHand"))
                Loc5QtyOnHand = Val("" & row("Loc5QtyOnHand"))
                Loc6QtyOnHand = Val("" & row("Loc6QtyOnHand"))
                Loc7QtyOnHand = Val("" & row("Loc7QtyOnHand"))
                Loc8QtyOnHand = Val("" & row("Loc8QtyOnHand"))
                Loc9QtyOnHand = Val("" & row("Loc9QtyOnHand"))
                Loc10QtyOnHand = Val("" & row("Loc10QtyOnHand"))
                Loc1QtyBackOrdered = Val("" & row("Loc1QtyBackOrdered"))
                Loc2QtyBackOrdered = Val("" & row("Loc2QtyBackOrdered"))
                Loc3QtyBackOrdered = Val("" & row("Loc3QtyBackOrdered"))
                Loc4QtyBackOrdered = Val("" & row("Loc4QtyBackOrdered"))
                Loc5QtyBackOrdered = Val("" & row("Loc5QtyBackOrdered"))
                Loc6QtyBackOrdered = Val("" & row("Loc6QtyBackOrdered"))
                Loc7QtyBackOrdered = Val("" & row("Loc7QtyBackOrdered"))
                Loc8QtyBackOrdered = Val("" & row("Loc8QtyBackOrdered"))
                Loc9QtyBackOrdered = Val("" & row("Loc9QtyBackOrdered"))
                Loc10QtyBackOrdered = Val("" & row("Loc10QtyBackOrdered"))
                ImageName = "" & row("ImageName")
                CategoryID = Val("" & row("CategoryID"))
            Next
        Catch ex As Exception
            ' The exception is logged with the assembly name, the method name and the message, and
            ' is then swallowed, so the caller cannot tell a failed read from a missing item.
            Dim el As New sysafenDatabase.ErrorLogging
            Dim m As String = Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim proc As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            el.LogError(m, proc, ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Returns the ID of the item whose ItemName matches exactly. It returns 0 when nothing matches
    ''' or the read fails, and the last row's ID when several items share the name.
    ''' </summary>
    Public Function GetIDFromItemName(ByVal itemName As String) As Integer
        ' Declared as String and started at "0". Each ID read from a row is stored as text and
        ' converted back to Integer on return, so an ID of 42 goes 42 to "42" and back to 42.
        Dim returnValue As String = 0
        Dim sqlstring As String = "Select ID from ItemsMain where ItemName='" & SqlText(itemName) & "'"
        Try
            Dim gd As New GetData(ConnectionString)
            Dim rs As New DataSet
            rs = gd.ReadData(sqlstring)
            For Each row As DataRow In rs.Tables(0).Rows
                ' Val of an empty or non-numeric ID gives 0, so a null ID reads the same as no
                ' match.
                returnValue = Val("" & row("ID"))
            Next
        Catch ex As Exception
            Dim el As New sysafenDatabase.ErrorLogging
            Dim m As String = Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim proc As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            el.LogError(m, proc, ex.Message)
        End Try
        ' The implicit String-to-Integer conversion happens here. The initial "0" turns into 0
        ' when no row was read.
        Return returnValue
    End Function 'GetIDFromItemName

    ''' <summary>
    ''' Matches only the ItemCode column, not ItemCode2, unlike IsDuplicateItemCode. It returns 0 on
    ''' no match or error, and the last matching row's ID when several rows share the code.
    ''' </summary>
    Public Function GetIDFromItemCode(ByVal itemCode As String) As Integer
        Dim returnValue As String = 0
        Dim sqlstring As String = "Select ID from ItemsMain where ItemCode='" & SqlText(itemCode) & "'"
        Try
            Dim gd As New GetData(ConnectionString)
            Dim rs As New DataSet
            rs = gd.ReadData(sqlstring)
            For Each row As DataRow In rs.Tables(0).Rows
                returnValue = Val("" & row("ID"))
            Next
        Catch ex As Exception
            Dim el As New sysafenDatabase.ErrorLogging
            Dim m As String = Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim proc As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            el.LogError(m, proc, ex.Message)
        End Try
        Return returnValue
    End Function 
    ''' <summary>
    ''' Returns an empty string both when no row has the ID and when the read fails. A null ItemName
    ''' also gives an empty string.
    ''' </summary>
    Public Function GetNameFromID(ByVal itemID As Integer) As String
        Dim returnValue As String = ""
        ' Selects every column even though only ItemName is read from the result.
        Dim sqlstring As String = "Select * from ItemsMain where ID=" & itemID

        Try
            Dim gd As New GetData(ConnectionString)
            Dim rs As New DataSet
            rs = gd.ReadData(sqlstring)
            For Each row As DataRow In rs.Tables(0).Rows
                returnValue = "" & row("ItemName")
            Next
        Catch ex As Exception
            Dim el As New sysafenDatabase.ErrorLogging
            Dim m As String = Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim proc As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            el.LogError(m, proc, ex.Message)
        End Try
        Return returnValue
    End Function 'GetNameFromID


    ''' <summary>
    ''' Sets AppointmentsColor on every row whose ItemType is 10 and whose CategoryID matches, so
    ''' one call can change many items. It uses the connection string passed in, not the one from
    ''' the constructor, and has no Try block of its own.
    ''' </summary>
    Public Sub UpdateAppointmentColors(ByVal categoryId As Integer, ByVal color As Integer, ByVal connectionString As String)
        Dim sqlstring As String = "Update ItemsMain SET "
        sqlstring &= "AppointmentsColor=" & color & " "
        sqlstring &= "where ItemType=" & 10 & " and CategoryID=" & categoryId & ""
        Dim runsql As New RunSql(connectionString)
        ' The second argument is a label built from the class and method names, here
        ' "DBGetSetItems:UpdateAppointmentColors", which RunQuery receives along with the
        ' statement.
        runsql.RunQuery(sqlstring, System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.Name & ":" & System.Reflection.MethodBase.GetCurrentMethod().Name)
    End Sub

    ''' <summary>
    ''' Overwrites the whole row with the given ID using the arguments, not the public fields. Every
    ''' listed column is rewritten, so a caller changing one value must pass the current values for
    ''' all the others. An ID that matches no row updates nothing.
    ''' </summary>
    Public Sub WritePartsItem(ByVal ID As Integer, ByVal ItemCode As String, _
    ByVal ItemCode2 As String, _
    ByVal ItemName As String, _
    ByVal Brand As String, _
    ByVal Category As String, _
    ByVal SubCategory As String, _
    ByVal SupplierID As Integer, _
    ByVal Price As Double, _
    ByVal StockLevel As Double, _
    ByVal CoreCharge As Double, _
    ByVal Tax1 As Boolean, _
    ByVal Tax2 As Boolean, _
    ByVal ReorderQty As Integer, _
    ByVal Comments As String, _
    ByVal Cost As Double, _
    ByVal Markup1Price As Double, _
    ByVal Markup2Price As Double, _
    ByVal Markup3Price As Double, _
    ByVal Markup4Price As Double, _
    ByVal Markup5Price As Double, _
    ByVal Loc1Shelf As String, _
    ByVal Loc2Shelf As String, _
    ByVal Loc3Shelf As String, _
    ByVal Loc4Shelf As String, _
    ByVal Loc5Shelf As String, _
    ByVal Loc6Shelf As String, _
    ByVal Loc7Shelf As String, _
    ByVal Loc8Shelf As String, _
    ByVal Loc9Shelf As String, _
    ByVal Loc10Shelf As String, _
    ByVal Loc1QtyOnHand As Integer, _
    ByVal Loc2QtyOnHand As Integer, _
    ByVal Loc3QtyOnHand As Integer, _
    ByVal Loc4QtyOnHand As Integer, _
    ByVal Loc5QtyOnHand As Integer, _
    ByVal Loc6QtyOnHand As Integer, _
    ByVal Loc7QtyOnHand As Integer, _
    ByVal Loc8QtyOnHand As Integer, _
    ByVal Loc9QtyOnHand As Integer, _
    ByVal Loc10QtyOnHand As Integer, _
    ByVal ImageName As String, _
    ByVal Loc1QtyBackOrdered As Integer, _
    ByVal Loc2QtyBackOrdered As Integer, _
    ByVal Loc3QtyBackOrdered As Integer, _
    ByVal Loc4QtyBackOrdered As Integer, _
    ByVal Loc5QtyBackOrdered As Integer, _
    ByVal Loc6QtyBackOrdered As Integer, _
    ByVal Loc7QtyBackOrdered As Integer, _
    ByVal Loc8QtyBackOrdered As Integer, _
    ByVal Loc9QtyBackOrdered As Integer, _
    ByVal Loc10QtyBackOrdered As Integer, _
    ByVal Markup1Percentage As Double, _
    ByVal Markup2Percentage As Double, _
    ByVal Markup3Percentage As Double, _
    ByVal Markup4Percentage As Double, _
    ByVal Markup5Percentage As Double)

        ' The statement is built as one long SET list in which every column but the last ends with
        ' ", ". A column added to the list needs that separator, or the SQL will not parse.
        Dim sqlstring As String = "Update ItemsMain SET "
        ' ItemType is always written as 5 here, whatever the row held before, while the labor
        ' writers take ItemType as an argument.
        sqlstring &= "ItemType=" & 5 & ", "
        sqlstring &= "ItemCode='" & SqlText(ItemCode) & "', "
        sqlstring &= "ItemCode2='" & SqlText(ItemCode2) & "', "
        sqlstring &= "ItemName='" & SqlText(ItemName) & "', "
        sqlstring &= "Brand='" & SqlText(Brand) & "', "
        sqlstring &= "Category='" & SqlText(Category) & "', "
        sqlstring &= "SubCategory='" & SqlText(SubCategory) & "', "
        sqlstring &= "SupplierID=" & SupplierID & ", "
        ' Doubles are turned into text with the invariant culture, so the decimal separator is
        ' always a period and a price of 12.5 stays 12.5 whatever the machine's culture.
        sqlstring &= "Price=" & Price.ToString(Globalization.CultureInfo.InvariantCulture) & ", "
        sqlstring &= "StockLevel=" & StockLevel.ToString(Globalization.CultureInfo.InvariantCulture) & ", "
        sqlstring &= "CoreCharge=" & CoreCharge.ToString(Globalization.CultureInfo.InvariantCulture) & ", "
        ' Concatenating a Boolean writes the text True or False into the SQL rather than 1 or 0,
        ' so the database must accept those words for this column.
        sqlstring &= "Tax1=" & Tax1 & ", "
        sqlstring &= "Tax2=" & Tax2 & ", "
        ' Integer arguments such as ReorderQty and the location quantities print as plain digits
        ' with no decimal separator.
        sqlstring &= "ReorderQty=" & ReorderQty & ", "
        sqlstring &= "Comments='" & SqlText(Comments) & "', "
        sqlstring &= "Cost=" & Cost.ToString(Globalization.CultureInfo.InvariantCulture) & ", "
        sqlstring &= "Markup1Price=" & Markup1Price.ToString(Globalization.CultureInfo.InvariantCulture) & ", "
        sqlstring &= "Markup2Price=" & Markup2Price.ToString(Globalization.CultureInfo.InvariantCulture) & ", "
        sqlstring &= "Markup3Price=" & Markup3Price.ToString(Globalization.CultureInfo.InvariantCulture) & ", "
        sqlstring &= "Markup4Price=" & Markup4Price.ToString(Globalization.CultureInfo.InvariantCulture) & ", "
        sqlstring &= "Markup5Price=" & Markup5Price.ToString(Globalization.CultureInfo.InvariantCulture) & ", "
        sqlstring &= "Loc1Shelf='" & SqlText(Loc1Shelf) & "', "
        sqlstring &= "Loc2Shelf='" & SqlText(Loc2Shelf) & "', "
        sqlstring &= "Loc3Shelf='" & SqlText(Loc3Shelf) & "', "
        sqlstring &= "Loc4Shelf='" & SqlText(Loc4Shelf) & "', "
        sqlstring &= "Loc5Shelf='" & SqlText(Loc5Shelf) & "', "
        sqlstring &= "Loc6Shelf='" & SqlText(Loc6Shelf) & "', "
        sqlstring &= "Loc7Shelf='" & SqlText(Loc7Shelf) & "', "
        sqlstring &= "Loc8Shelf='" & SqlText(Loc8Shelf) & "', "
        sqlstring &= "Loc9Shelf='" & SqlText(Loc9Shelf) & "', "
        sqlstring &= "Loc10Shelf='" & SqlText(Loc10Shelf) & "', "
        sqlstring &= "Loc1QtyOnHand=" & Loc1QtyOnHand & ", "
        sqlstring &= "Loc2QtyOnHand=" & Loc2QtyOnHand & ", "
        sqlstring &= "Loc3QtyOnHand=" & Loc3QtyOnHand & ", "
        sqlstring &= "Loc4QtyOnHand=" & Loc4QtyOnHand & ", "
        sqlstring &= "Loc5QtyOnHand=" & Loc5QtyOnHand & ", "
        sqlstring &= "Loc6QtyOnHand=" & Loc6QtyOnHand & ", "
        sqlstring &= "Loc7QtyOnHand=" & Loc7QtyOnHand & ", "
        sqlstring &= "Loc8QtyOnHand=" & Loc8QtyOnHand & ", "
        sqlstring &= "Loc9QtyOnHand=" & Loc9QtyOnHand & ", "
        sqlstring &= "Loc10QtyOnHand=" & Loc10QtyOnHand & ", "
        ' ImageName sits between the on-hand and back-ordered quantities in the SET list. The
        ' column order here has no effect on the result.
        sqlstring &= "ImageName='" & SqlText(ImageName) & "', "
        sqlstring &= "Loc1QtyBackOrdered=" & Loc1QtyBackOrdered & ", "
        sqlstring &= "Loc2QtyBackOrdered=" & Loc2QtyBackOrdered & ", "
        sqlstring &= "Loc3QtyBackOrdered=" & Loc3QtyBackOrdered & ", "
        sqlstring &= "Loc4QtyBackOrdered=" & Loc4QtyBackOrdered & ", "
        sqlstring &= "Loc5QtyBackOrdered=" & Loc5QtyBackOrdered & ", "
        sqlstring &= "Loc6QtyBackOrdered=" & Loc6QtyBackOrdered & ", "
        sqlstring &= "Loc7QtyBackOrdered=" & Loc7QtyBackOrdered & ", "
        sqlstring &= "Loc8QtyBackOrdered=" & Loc8QtyBackOrdered & ", "
        sqlstring &= "Loc9QtyBackOrdered=" & Loc9QtyBackOrdered & ", "
        sqlstring &= "Loc10QtyBackOrdered=" & Loc10QtyBackOrdered & ", "
        sqlstring &= "Markup1Percentage=" & Markup1Percentage & ", "
        sqlstring &= "Markup2Percentage=" & Markup2Percentage & ", "
        sqlstring &= "Markup3Percentage=" & Markup3Percentage & ", "
        sqlstring &= "Markup4Percentage=" & Markup4Percentage & ", "
        ' The last assignment ends with a space instead of a comma, so the WHERE clause can follow
        ' directly.
        sqlstring &= "Markup5Percentage=" & Markup5Percentage & " "
        sqlstring &= "where ID=" & ID

        ' Uses the connection string stored by the constructor, unlike UpdateAppointmentColors.
        Dim sql As New RunSql(ConnectionString)
        sql.RunQuery(sqlstring, System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.Name & ":" & System.Reflection.MethodBase.GetCurrentMethod().Name)

    End Sub

    ''' <summary>
    ''' Rewrites the labor columns of one row, taking ItemType from the caller. Brand, supplier,
    ''' stock and location columns are left untouched.
    ''' </summary>
    Public Sub WriteLaborItem(ByVal ItemType As Integer,
                        ByVal dbID As String,
                        ByVal ItemCode As String,
                        ByVal Category As String,
                        ByVal SubCategory As String,
                        ByVal ItemName As String,
                        ByVal EstimatedLaborHours As Double,
                        ByVal CategoryID As Integer,
                        ByVal Tax1 As Boolean,
                        ByVal Tax2 As Boolean,
                        ByVal Price As Double,
                        ByVal Cost As Double,
                        ByVal Notes As String)

        Dim sqlstring As String = "Update ItemsMain SET "
        sqlstring &= "ItemType=" & ItemType & ", "
        sqlstring &= "ItemCode='" & SqlText(ItemCode) & "', "
        sqlstring &= "Category='" & SqlText(Category) & "', "
        sqlstring &= "SubCategory='" & SqlText(SubCategory) & "', "
        sqlstring &= "ItemName='" & SqlText(ItemName) & "', "
        sqlstring &= "EstimatedLaborHours=" & EstimatedLaborHours & ", "
        sqlstring &= "CategoryID=" & CategoryID & ", "
        ' Only a comma separates the tax assignments here, with no space. SQL does not need the
        ' space, so the statement still parses.
        sqlstring &= "Tax1=" & Tax1 & ","
        sqlstring &= "Tax2=" & Tax2 & ","
        sqlstring &= "Price=" & Price & ", "
        sqlstring &= "Cost=" & Cost & ", "
        sqlstring &= "Notes='" & SqlText(Notes) & "' "
        ' dbID arrives as text and is turned into a number with Val, so "15" updates row 15 while
        ' empty or non-numeric text becomes 0.
        sqlstring &= "where ID=" & Val(dbID)
        Dim sql As New RunSql(ConnectionString)
        sql.RunQuery(sqlstring, System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.Name & ":" & System.Reflection.MethodBase.GetCurrentMethod().Name)
    End Sub
    ''' <summary>
    ''' Builds the same UPDATE statement as WriteLaborItem, column for column. A change to one of
    ''' the two leaves the other as it was.
    ''' </summary>
    Public Sub WriteLaborPackageItem(ByVal ItemType As Integer,
                    ByVal dbID As String,
                    ByVal ItemCode As String,
                    ByVal Category As String,
                    ByVal SubCategory As String,
                    ByVal ItemName As String,
                    ByVal EstimatedLaborHours As Double,
                    ByVal CategoryID As Integer,
                    ByVal Tax1 As Boolean,
                    ByVal Tax2 As Boolean,
                    ByVal Price As Double,
                    ByVal Cost As Double,
                    ByVal Notes As String)

        Dim sqlstring As String = "Update ItemsMain SET "
        sqlstring &= "ItemType=" & ItemType & ", "
        sqlstring &= "ItemCode='" & SqlText(ItemCode) & "', "
        sqlstring &= "Category='" & SqlText(Category) & "', "
        sqlstring &= "SubCategory='" & SqlText(SubCategory) & "', "
        sqlstring &= "ItemName='" & SqlText(ItemName) & "', "
        sqlstring &= "EstimatedLaborHours=" & EstimatedLaborHours & ", "
        sqlstring &= "CategoryID=" & CategoryID & ", "
        sqlstring &= "Tax1=" & Tax1 & ","
        sqlstring &= "Tax2=" & Tax2 & ","
        sqlstring &= "Price=" & Price & ", "
        sqlstring &= "Cost=" & Cost & ", "
        sqlstring &= "Notes='" & SqlText(Notes) & "' "
        ' As in WriteLaborItem, Val turns the text ID into a number, and text that does not start
        ' with digits targets ID 0.
        sqlstring &= "where ID=" & Val(dbID)
        Dim sql As New RunSql(ConnectionString)
        sql.RunQuery(sqlstring, System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.Name & ":" & System.Reflection.MethodBase.GetCurrentMethod().Name)
    End Sub


    ''' <summary>
    ''' Returns True when the code appears in either ItemCode or ItemCode2 of any row, and False on
    ''' no match or a read error. It checks more columns than ItemExists.
    ''' </summary>
    Public Function IsDuplicateItemCode(ByVal itemCode As String) As Boolean
        Dim returnValue As Boolean = False
        Dim sqlstring As String = "SELECT ID FROM ItemsMain where ItemCode='" & SqlText(itemCode) & "' or ItemCode2='" & SqlText(itemCode) & "'"
        Try
            Dim gd As New GetData(ConnectionString)
            Dim rs As New DataSet
            rs = gd.ReadData(sqlstring)
            For Each row As DataRow In rs.Tables(0).Rows
                ' Any row at all sets the result. The number of matches plays no part, so one
                ' duplicate or ten give the same True.
                returnValue = True
            Next
        Catch ex As Exception
            Dim el As New sysafenDatabase.ErrorLogging
            Dim m As String = Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim proc As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            el.LogError(m, proc, ex.Message)
        End Try
        Return returnValue
    End Function

    ''' <summary>
    ''' Returns the ItemCode for the ID. When no row matches or the read fails it returns Nothing,
    ''' not an empty string as GetNameFromID does.
    ''' </summary>
    Public Function GetJobPackItemCode(ByVal ID As Integer) As String
        Dim returnValue As String = Nothing
        Dim sqlString As String = "select ID, ItemCode from ItemsMain where ID=" & ID
        Try
            Dim gd As New GetData(ConnectionString)
            Dim rs As New DataSet
            rs = gd.ReadData(sqlString)
            For Each row As DataRow In rs.Tables(0).Rows
                ' With a row present but a null ItemCode, the empty-string prefix gives an empty
                ' string, which callers can tell apart from the Nothing of a missing row.
                returnValue = "" & row("ItemCode")
            Next
        Catch ex As Exception
            Dim el As New sysafenDatabase.ErrorLogging
            Dim m As String = Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim proc As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            el.LogError(m, proc, ex.Message)
        End Try
        Return returnValue
    End Function 'GetJobPackItemCode

    ''' <summary>
    ''' Matches on ItemCode only. A code stored only in ItemCode2 gives False here but True from
    ''' IsDuplicateItemCode.
    ''' </summary>
    Public Function ItemExists(ByVal ItemCode As String) As Boolean
        Dim returnValue As Boolean = False
        Dim sqlstring As String = "select ID from ItemsMain where ItemCode='" & SqlText(ItemCode) & "'"
        Try
            Dim gd As New GetData(ConnectionString)
            Dim rs As New DataSet
            rs = gd.ReadData(sqlstring)
            For Each row As DataRow In rs.Tables(0).Rows
                ' Set on the first row and never cleared, so any number of matching rows gives
                ' True.
                returnValue = True
            Next
        Catch ex As Exception
            Dim el As New sysafenDatabase.ErrorLogging
            Dim m As String = Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim proc As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            el.LogError(m, proc, ex.Message)
        End Try
        Return returnValue
    End Function 'ItemExists

    ''' <summary>
    ''' The Tax1 argument only picks which column to read: True reads Tax1, False reads Tax2. The
    ''' result is True only when that column's text parses as exactly 1 with Val or reads back as
    ''' the word "True". A missing row or a read error gives False.
    ''' </summary>
    Public Function IsItemTaxed(ByVal ItemID As Integer, ByVal Tax1 As Boolean) As Boolean
        ' Only one tax column is selected, picked by the same flag the loop checks below, so the
        ' row never holds the other column.
        Dim sqlstring As String = String.Empty
        Dim validateTax As Boolean = False
        If Tax1 Then
            sqlstring = "select ID, Tax1 from ItemsMain where ID=" & ItemID
        Else
            sqlstring = "select ID, Tax2 from ItemsMain where ID=" & ItemID
        End If

        Try
            Dim gd As New GetData(ConnectionString)
            Dim rs As New DataSet
            rs = gd.ReadData(sqlstring)
            ' Both tests run on each row, and a later row cannot reset a True. For example, a
            ' stored 1 or the text "True" gives True, while "0", "-1" or an empty string gives
            ' False.
            For Each row As DataRow In rs.Tables(0).Rows
                If Tax1 Then
                    If Val("" & row("Tax1")) = 1 OrElse String.Equals("" & row("Tax1"), "True", StringComparison.OrdinalIgnoreCase) Then
                        validateTax = True
                    End If
                Else
                    If Val("" & row("Tax2")) = 1 OrElse String.Equals("" & row("Tax2"), "True", StringComparison.OrdinalIgnoreCase) Then
                        validateTax = True
                    End If
                End If
            Next
        Catch ex As Exception
            Dim el As New sysafenDatabase.ErrorLogging
            Dim m As String = Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim proc As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            el.LogError(m, proc, ex.Message)
        End Try
        Return validateTax
    End Function 'IsItemTaxed

End Class
