' Imports a comma-separated labor file into an order as line items. ImportLabor stores the order
' ID and calls ReadFile, which passes each non-blank line to SplitData. SplitData clears the
' class-level field variables, splits the line on commas and gives each field to PopulateVars by
' position; ImportItem then inserts one OrdersItems row. Before each insert, GetImportSettings
' reloads the tax flags and labor choice. These steps share state only through the class fields,
' so each line's values must be filled before ImportItem reads them.
Imports System.IO
Imports renveNix
Imports System.Data
Imports System.data.sqlclient
Imports System.Reflection.Assembly

Public Class ImportLabor

    ''' <summary>
    ''' Incremented once per inserted row and never reset here, so it accumulates across calls on
    ''' the same instance.
    ''' </summary>
    Dim intImportCount As Integer
    Dim intOrderID As Integer

    Dim strItemDescription As String
    Dim strItemType As String
    Dim strPartNumber As String

    Dim dblHighTime As Double
    Dim dblAvgTime As Double
    Dim dblLowTime As Double

    Dim dblHighAmount As Double
    Dim dblAverageAmount As Double
    Dim dblLowAmount As Double

    Dim dblQtyHrs As Double
    Dim dblTotal As Double

    Dim dblTax1Amt As Double
    Dim dblTax2Amt As Double

    Dim strLaborChoice As String

    Dim booTax1 As Boolean
    Dim booTax2 As Boolean

    ''' <summary>
    ''' Field position within the current line. SplitData resets it to 0 for each line, so after
    ''' ReadFile it holds the field count of the last non-blank line.
    ''' </summary>
    Dim intItemNumber As Integer

    Dim strSQL As String

    ''' <summary>
    ''' An empty path is rejected with a message before any file access. Otherwise every line is
    ''' read and inserted, and the field counter shows whether any line was processed.
    ''' </summary>
    Public Sub ImportLabor(ByVal ImportFileLocation As String, ByVal OrderID As Integer)
        intOrderID = OrderID

        If ImportFileLocation = "" Then
            MsgBox("Invalid import file.")
            Exit Sub
        End If

        ReadFile(ImportFileLocation)

        If intItemNumber = 0 Then
            MsgBox("No items to import.")
        End If

    End Sub
    ''' <summary>
    ''' On failure it returns an empty string and puts the exception message in ErrInfo, which the
    ''' caller sees only by passing a variable.
    ''' </summary>
    Private Function GetFileContents(ByVal FullPath As String, Optional ByRef ErrInfo As String = "") As String

        ' Returns the contents of the file specified

        Dim strContents As String
        Dim objReader As StreamReader

        strContents = String.Empty


        Try

            objReader = New StreamReader(FullPath)

            strContents = objReader.ReadToEnd()

            objReader.Close()

        Catch Ex As Exception

            ErrInfo = Ex.Message

        End Try

        Return strContents
    End Function
    Private Sub ReadFile(ByVal ImportFileLocation As String)

        Try

            Using sr As StreamReader = File.OpenText(ImportFileLocation)
                Dim s As String = sr.ReadLine

                While Not s Is Nothing
                    ' Blank lines are skipped, so they neither clear the field variables nor
                    ' insert a row.
                    If s <> "" Then
                        SplitData(s)
                    End If
                    s = sr.ReadLine()

                End While
            End Using
        Catch ex As Exception
            ' Any exception from reading or importing ends the loop here, for example a field CDbl
            ' cannot convert. Rows already inserted stay, and later lines are not read.
            MsgBox("There was an error accessing the import file." & vbCrLf & "Make sure you have created the import file." & vbCrLf & "Make sure the file is not open in another application.")
        End Try

    End Sub
    Private Sub SplitData(ByVal StringToSplit As String)

        intItemNumber = 0

        strItemDescription = "" : strItemType = "" : strPartNumber = ""
        dblHighTime = 0 : dblAvgTime = 0 : dblLowTime = 0
        dblHighAmount = 0 : dblAverageAmount = 0 : dblLowAmount = 0
        dblQtyHrs = 0 : dblTotal = 0

        Dim strItem As String
        Dim strItems() As String

        ' The split ignores quotes, so a comma inside any field starts a new field and shifts
        ' every later position.
        strItems = StringToSplit.Split(","c)

        For Each strItem In strItems

            Call PopulateVars(intItemNumber, strItem.Trim)

            intItemNumber += 1

        Next

        ' The field variables are cleared before each line, so a short line leaves its missing
        ' fields empty or zero; fields past index 10 are ignored.
        Call ImportItem(intOrderID, strItemDescription, dblHighTime, dblAvgTime, dblLowTime, dblHighAmount, dblAverageAmount, dblLowAmount, dblQtyHrs, dblTotal, strItemType, strPartNumber)

    End Sub
    ''' <summary>
    ''' Positions are zero-based: 0 description, 1–3 high, average and low time, 4–6 high, average
    ''' and low amount, 7 hours, 8 total, 9 type, 10 part number.
    ''' </summary>
    Private Sub PopulateVars(ByVal ItemNumber As Integer, ByVal ItemData As String)

        If ItemNumber = 0 Then
            strItemDescription = ItemData
        ElseIf ItemNumber = 1 Then
            ' CDbl parses with the current culture and throws on non-numeric text, including the
            ' empty field between two adjacent commas.
            dblHighTime = CDbl(ItemData)
        ElseIf ItemNumber = 2 Then
            dblAvgTime = CDbl(ItemData)
        ElseIf ItemNumber = 3 Then
            dblLowTime = CDbl(ItemData)
        ElseIf ItemNumber = 4 Then
            dblHighAmount = CDbl(ItemData)
        ElseIf ItemNumber = 5 Then
            dblAverageAmount = CDbl(ItemData)
        ElseIf ItemNumber = 6 Then
            dblLowAmount = CDbl(ItemData)
        ElseIf ItemNumber = 7 Then
            dblQtyHrs = CDbl(ItemData)
        ElseIf ItemNumber = 8 Then
            dblTotal = CDbl(ItemData)
        ElseIf ItemNumber = 9 Then
            strItemType = ItemData
        ElseIf ItemNumber = 10 Then 'no change to variable and make sure partnumber is stripped of double quotes
            strPartNumber = ItemData
        End If

    End Sub
    Private Sub ImportItem(ByVal OrderID As Integer, ByVal ItemDescription As String, ByVal HighTime As Double, ByVal AvgTime As Double, _
    ByVal LowTime As Double, ByVal HighAmt As Double, ByVal AvgAmt As Double, ByVal LowAmt As Double, _
    ByVal QtyHrs As Double, ByVal Total As Double, ByVal ItemType As String, ByVal PartNumber As String)

        Dim dblTime As Double
        Dim dblAmount As Double


        dblAmount = AvgTime 'GET THE LABOR PREFERENCE

        ' Settings are reread from the database for every line, so a change to SettingsMain during
        ' an import applies from the next line.
        Call GetImportSettings()

        ' Example: for the line "Brake job,2,1.5,1,200,150,100,1.5,150,L,BP1" with choice Low, the
        ' amount is 100. Any other choice, including an empty one, uses 150.
        If strLaborChoice = "Low" Then
            dblTime = LowTime
            dblAmount = LowAmt
        ElseIf strLaborChoice = "High" Then
            dblTime = HighTime
            dblAmount = HighAmt
        Else 'default to average
            dblTime = AvgTime
            dblAmount = AvgAmt
        End If

        Dim itx As New TaxProcs(PublicVars.PublicConnectionString)
        Dim rs As RunSql
        Dim strSQL As String

        If booTax1 = True Then
            dblTax1Amt = itx.GetTax1(dblAmount)
        End If


        If booTax2 = True Then
            dblTax2Amt = itx.GetTax2(dblAmount)
        End If

        strSQL = "Insert into OrdersItems ("
        strSQL = strSQL & "ItemType, "
        strSQL = strSQL & "OrderID, "
        strSQL = strSQL & "ItemCode, "
        strSQL = strSQL & "ItemName, "
        strSQL = strSQL & "LaborHours, "
        strSQL = strSQL & "SinglePrice, "
        strSQL = strSQL & "TotalPrice, "
        strSQL = strSQL & "Tax1, "
        strSQL = strSQL & "Tax2, "
        strSQL = strSQL & "Cost, "
        strSQL = strSQL & "Qty "
        strSQL = strSQL & ") Values ( "

        ' Item type is always labor, whatever column 9 holds.
        strSQL = strSQL & renveNix.Enums.ItemTypes.Labor & ","

        strSQL = strSQL & "" & intOrderID & ","

        ' Double quotes are removed and single quotes doubled to fit a SQL literal, so O'Brien "X"
        ' becomes 'O''Brien X'.
        strSQL = strSQL & "'" & Replace(Replace(PartNumber, Chr(34), ""), "'", "''") & "',"

        strSQL = strSQL & "'" & Replace(Replace(ItemDescription, Chr(34), ""), "'", "''") & "',"

        ' Doubles are appended in the invariant culture's format; hours go to both LaborHours and
        ' Qty.
        strSQL = strSQL & "" & QtyHrs.ToString(Globalization.CultureInfo.InvariantCulture) & ","
        ' The chosen amount fills both SinglePrice and TotalPrice. The file's total field is not
        ' written.
        strSQL = strSQL & "" & dblAmount.ToString(Globalization.CultureInfo.InvariantCulture) & ","
        strSQL = strSQL & "" & dblAmount.ToString(Globalization.CultureInfo.InvariantCulture) & ","
        strSQL = strSQL & "" & dblTax1Amt.ToString(Globalization.CultureInfo.InvariantCulture) & ","
        strSQL = strSQL & "" & dblTax2Amt.ToString(Globalization.CultureInfo.InvariantCulture) & ","
        strSQL = strSQL & "" & 0 & ","
        strSQL = strSQL & "" & QtyHrs.ToString(Globalization.CultureInfo.InvariantCulture) & ""

        strSQL = strSQL & ")"

        rs = New RunSql(PublicVars.PublicConnectionString)
        rs.RunQuery(strSQL, Reflection.MethodBase.GetCurrentMethod.DeclaringType.Name & ":" & _
            Reflection.MethodBase.GetCurrentMethod.Name)

        intImportCount = intImportCount + 1

    End Sub
    ''' <summary>
    ''' If SettingsMain has several rows, the last one wins. A null tax flag keeps the previous
    ''' value, and a null choice becomes empty. Errors are logged rather than rethrown, so the
    ''' import continues with the settings already held.
    ''' </summary>
    Private Sub GetImportSettings()

        strSQL = "SELECT ImportLaborTax1, ImportLaborTax2, ImportLaborChoice from SettingsMain"

        Try
            Dim g As New renveNix.GetData(PublicVars.PublicConnectionString)
            Dim ds As New DataSet

            ds = g.ReadData(strSQL)

            For Each dr As DataRow In ds.Tables(0).Rows
                If IsDBNull(dr.Item("ImportLaborTax1")) = False Then
                    booTax1 = dr.Item("ImportLaborTax1")
                End If
                If IsDBNull(dr.Item("ImportLaborTax2")) = False Then
                    booTax2 = dr.Item("ImportLaborTax2")
                End If
                strLaborChoice = "" & dr.Item("ImportLaborChoice")
            Next

        Catch ex As Exception

            'error logging sub routine
            Dim el As New renveNix.ErrorLogging
            Dim mName As String = Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim sName As String = System.Reflection.MethodBase.GetCurrentMethod.Name

            el.LogError(mName, sName, ex.Message)

        End Try

    End Sub

End Class
