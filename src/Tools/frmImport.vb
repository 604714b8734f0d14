Imports renveNix
Imports System.IO
''' <summary>
''' A Windows form that imports customer, part or labor records from a comma-delimited file into the
''' CustomersMain and ItemsMain tables. The checked radio button chooses the record type, and
''' PopulateInfo shows the column layout that type expects. btnGetCSVFile_Click stores a path, and
''' btnImport_Click passes it to ReadFile, which hands each data line to SplitData. SplitData looks
''' up a target row ID and feeds each field, numbered from 1, to PopulateVars. PopulateVars keeps
''' partial values across calls and issues one UPDATE per field for customers and parts, or one
''' combined UPDATE for labor once the fifth field arrives.
''' </summary>
Public Class frmImport

    'Private vars
    Private FormattingProcs As New FormattingProcs
    ''' <summary>
    ''' Path chosen in the file dialog; btnImport_Click refuses to run while it is empty.
    ''' </summary>
    Private strFileName As String
    ''' <summary>
    ''' Running total shown after an import; it is never reset, so it keeps adding up over repeated
    ''' imports in the same form instance.
    ''' </summary>
    Private intImportCount As Integer
    ''' <summary>
    ''' Customer values shared across PopulateVars calls for one line; field 1 clears them, and
    ''' field 8 joins first and last name from them.
    ''' </summary>
    Private strFirstName, strLastName, strFullName, strStreet, strCity, strState, strPostalCode, strPhone, strEmail As String
    Private Property ConnectionString As String
    Private Property AppInitials As String
    Private Property LoginID As String

    ''' <summary>
    ''' Keeps the three values for later use: the connection string goes to every RunSql and
    ''' DBGetSetCommon, AppInitials names the icon file, and LoginID goes to each GetMainID lookup.
    ''' </summary>
    Public Sub New(ByVal classConnectionString As String, ByVal classAppInitials As String, ByVal classLoginID As String)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        'Set local vars from ConnectionString
        Me.ConnectionString = classConnectionString
        Me.AppInitials = classAppInitials
        Me.LoginID = classLoginID
        ' Add any initialization after the InitializeComponent() call.

    End Sub
    ''' <summary>
    ''' Sets captions and the Cancel button, then fills the format help for whichever radio button
    ''' starts checked, then applies the window styling.
    ''' </summary>
    Private Sub frmImport_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "Import"
        Call SetUIChanges()
        'Set Cancel Button
        Me.CancelButton = Me.btnClose
        PopulateInfo()
        SetFormProperties()

    End Sub
    Private Sub SetFormProperties()

        ' The icon is loaded last, so a missing or unreadable "<AppInitials>.ico" only loses the
        ' icon: the empty Catch ignores the error after the other settings are already applied.
        Try
            'Control positioning
            Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
            'Control maximizing and minimizing
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            'Set  background color
            Me.BackColor = System.Drawing.Color.White
            'Set the forms border style
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            'Set the forms icon
            Me.Icon = New Icon(AppInitials & ".ico")
        Catch ex As Exception
        End Try

    End Sub
    Private Sub SetUIChanges()

        'Set Button Text
        Me.btnClose.Text = "Close"
        Me.btnGetCSVFile.Text = "Get CSV File"
        Me.btnImport.Text = "Import"

    End Sub
    ''' <summary>
    ''' Shows the expected column layout for the checked record type; if no radio button is checked,
    ''' the label is cleared to an empty string.
    ''' </summary>
    Private Sub PopulateInfo()

        Dim strData As String = String.Empty

        If radCustomers.Checked Then
            strData = "Your Import file must be a comma delimited file with a csv extension. The data in your import file must be in the following format .. FirstName, LastName, StreetAddress, City, State, PostalCode, Phone, EmailAddress The first line in your import file must contain column names." & vbCrLf
        ElseIf radParts.Checked Then
            strData = "Your Import file must be a comma delimited file with a csv extension. The data in your import file must be in the following format .. Part Code, Part Name, Price, Cost, Quantity On Hand, Quantity Back Ordered. The first line in your import file must contain column names." & vbCrLf
        ElseIf radLabor.Checked Then
            strData = "Your Import file must be a comma delimited file with a csv extension. The data in your import file must be in the following format .. Labor Code, Labor Name, Estimated Labor Hours, Price, Cost. The first line in your import file must contain column names." & vbCrLf
        End If

        lblInfo.Text = strData

    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click

        Me.Close()

    End Sub
    ''' <summary>
    ''' Writes one text column of a part row and sets ItemType to 5. Every other listed column is
    ''' reset to an empty string or zero. The reset list leaves out ItemCode, ItemName, Price, Cost,
    ''' Loc1QtyOnHand and Loc1QtyBackOrdered, so the six per-field updates for one line do not wipe
    ''' each other.
    ''' </summary>
    Private Sub ImportPartsString2(ByVal FieldName As String, ByVal Data As String, ByVal ID As Integer)

        'Declaration Section
        Dim sql As String = "Update ItemsMain SET "

        'Procedure
        sql &= "ItemType=5, "
        ' FieldName is concatenated as is, so only column names passed from PopulateVars belong
        ' here; quotes in the data are doubled, so O'Ring becomes 'O''Ring'.
        sql &= "" & FieldName & "='" & Replace(Data, "'", "''") & "', "
        sql &= "Brand='', "
        sql &= "AppliesToMake='', "
        sql &= "Category='', "
        sql &= "SubCategory='', "
        sql &= "SupplierID=0, "
        sql &= "StockLevel=0, "
        sql &= "CoreCharge=0, "
        sql &= "Tax1=0, "
        sql &= "Tax2=0, "
        sql &= "ReorderQty=0, "
        sql &= "Comments='', "
        sql &= "Markup1Price=0, "
        sql &= "Markup2Price=0, "
        sql &= "Markup3Price=0, "
        sql &= "Markup4Price=0, "
        sql &= "Markup5Price=0, "
        sql &= "Loc1Shelf='', "
        sql &= "Loc2Shelf='', "
        sql &= "Loc3Shelf='', "
        sql &= "Loc4Shelf='', "
        sql &= "Loc5Shelf='', "
        sql &= "Loc6Shelf='', "
        sql &= "Loc7Shelf='', "
        sql &= "Loc8Shelf='', "
        sql &= "Loc9Shelf='', "
        sql &= "Loc10Shelf='', "
        sql &= "Loc2QtyOnHand=0, "
        sql &= "Loc3QtyOnHand=0, "
        sql &= "Loc4QtyOnHand=0, "
        sql &= "Loc5QtyOnHand=0, "
        sql &= "Loc6QtyOnHand=0, "
        sql &= "Loc7QtyOnHand=0, "
        sql &= "Loc8QtyOnHand=0, "
        sql &= "Loc9QtyOnHand=0, "
        sql &= "Loc10QtyOnHand=0, "
        sql &= "ImageName='', "
        sql &= "Loc2QtyBackOrdered=0 , "
        sql &= "Loc3QtyBackOrdered=0, "
        sql &= "Loc4QtyBackOrdered=0, "
        sql &= "Loc5QtyBackOrdered=0, "
        sql &= "Loc6QtyBackOrdered=0, "
        sql &= "Loc7QtyBackOrdered=0, "
        sql &= "Loc8QtyBackOrdered=0, "
        sql &= "Loc9QtyBackOrdered=0, "
        sql &= "Loc10QtyBackOrdered=0, "
        sql &= "Markup1Percentage=0, "
        sql &= "Markup2Percentage=0, "
        sql &= "Markup3Percentage=0, "
        sql &= "Markup4Percentage=0, "
        sql &= "Markup5Percentage=0 "
        ' ID is the value SplitData got from GetMainID for the current line.
        sql &= "where ID=" & ID
        Dim RunSql As New RunSql(ConnectionString)
        RunSql.RunQuery(sql, Me.Name & ":" & System.Reflection.MethodBase.GetCurrentMethod.Name)

    End Sub
    ''' <summary>
    ''' Numeric twin of ImportPartsString2: same ItemType and same reset list, but the value is
    ''' written unquoted.
    ''' </summary>
    Private Sub ImportPartsNumber2(ByVal FieldName As String, ByVal Data As Double, ByVal ID As Integer)

        'Declaration Section
        Dim sql As String = "Update ItemsMain SET "

        'Procedure
        sql &= "ItemType=5, "
        ' Invariant formatting keeps a period as the decimal mark, so 12.5 is written as 12.5 and
        ' not as 12,5, which would add a column to the SET list.
        sql &= "" & FieldName & "=" & Data.ToString(Globalization.CultureInfo.InvariantCulture) & ", "
        sql &= "Brand='', "
        sql &= "AppliesToMake='', "
        sql &= "Category='', "
        sql &= "SubCategory='', "
        sql &= "SupplierID=0, "
        sql &= "StockLevel=0, "
        sql &= "CoreCharge=0, "
        sql &= "Tax1=0, "
        sql &= "Tax2=0, "
        sql &= "ReorderQty=0, "
        sql &= "Comments='', "
        sql &= "Markup1Price=0, "
        sql &= "Markup2Price=0, "
        sql &= "Markup3Price=0, "
        sql &= "Markup4Price=0, "
        sql &= "Markup5Price=0, "
        sql &= "Loc1Shelf='', "
        sql &= "Loc2Shelf='', "
        sql &= "Loc3Shelf='', "
        sql &= "Loc4Shelf='', "
        sql &= "Loc5Shelf='', "
        sql &= "Loc6Shelf='', "
        sql &= "Loc7Shelf='', "
        sql &= "Loc8Shelf='', "
        sql &= "Loc9Shelf='', "
        sql &= "Loc10Shelf='', "
        sql &= "Loc2QtyOnHand=0, "
        sql &= "Loc3QtyOnHand=0, "
        sql &= "Loc4QtyOnHand=0, "
        sql &= "Loc5QtyOnHand=0, "
        sql &= "Loc6QtyOnHand=0, "
        sql &= "Loc7QtyOnHand=0, "
        sql &= "Loc8QtyOnHand=0, "
        sql &= "Loc9QtyOnHand=0, "
        sql &= "Loc10QtyOnHand=0, "
        sql &= "ImageName='', "
        sql &= "Loc2QtyBackOrdered=0 , "
        sql &= "Loc3QtyBackOrdered=0, "
        sql &= "Loc4QtyBackOrdered=0, "
        sql &= "Loc5QtyBackOrdered=0, "
        sql &= "Loc6QtyBackOrdered=0, "
        sql &= "Loc7QtyBackOrdered=0, "
        sql &= "Loc8QtyBackOrdered=0, "
        sql &= "Loc9QtyBackOrdered=0, "
        sql &= "Loc10QtyBackOrdered=0, "
        sql &= "Markup1Percentage=0, "
        sql &= "Markup2Percentage=0, "
        sql &= "Markup3Percentage=0, "
        sql &= "Markup4Percentage=0, "
        sql &= "Markup5Percentage=0 "
        sql &= "where ID=" & ID
        Dim RunSql As New RunSql(ConnectionString)
        RunSql.RunQuery(sql, Me.Name & ":" & System.Reflection.MethodBase.GetCurrentMethod.Name)

    End Sub
    ''' <summary>
    ''' Builds a single UPDATE for a whole part row and adds one to the import count. The target ID
    ''' comes from its own GetMainID call rather than from a parameter.
    ''' </summary>
    Private Sub ImportParts(ByVal ItemCode As String, ByVal ItemName As String, ByVal Price As Double, ByVal Cost As Double, ByVal QtyOnHand As Integer, ByVal QtyBackOrdered As Integer)

        'Declaration Section
        Dim sql As String = "Update ItemsMain SET "
        Dim DBGetSetCommon As New DBGetSetCommon(ConnectionString)
        Dim RunSql As RunSql

        'Procedure
        sql &= "ItemType=5, "
        sql &= "ItemCode='" & Replace(ItemCode, "'", "''") & "', "
        sql &= "ItemName='" & Replace(ItemName, "'", "''") & "', "
        sql &= "Brand='', "
        sql &= "AppliesToMake='', "
        sql &= "Category='', "
        sql &= "SubCategory='', "
        sql &= "SupplierID=0, "
        ' Val re-reads the Double, and invariant formatting keeps the decimal point in the SQL
        ' text.
        sql &= "Price=" & Val(Price).ToString(Globalization.CultureInfo.InvariantCulture) & ", "
        sql &= "StockLevel=0, "
        sql &= "CoreCharge=0, "
        sql &= "Tax1=0, "
        sql &= "Tax2=0, "
        sql &= "ReorderQty=0, "
        sql &= "Comments='', "
        sql &= "Cost=" & Val(Cost).ToString(Globalization.CultureInfo.InvariantCulture) & ", "
        sql &= "Markup1Price=0, "
        sql &= "Markup2Price=0, "
        sql &= "Markup3Price=0, "
        sql &= "Markup4Price=0, "
        sql &= "Markup5Price=0, "
        sql &= "Loc1Shelf='', "
        sql &= "Loc2Shelf='', "
        sql &= "Loc3Shelf='', "
        sql &= "Loc4Shelf='', "
        sql &= "Loc5Shelf='', "
        sql &= "Loc6Shelf='', "
        sql &= "Loc7Shelf='', "
        sql &= "Loc8Shelf='', "
        sql &= "Loc9Shelf='', "
        sql &= "Loc10Shelf='', "
        ' Only location 1 receives the imported quantities; locations 2 to 10 are zeroed.
        sql &= "Loc1QtyOnHand=" & Val(QtyOnHand) & ", "
        sql &= "Loc2QtyOnHand=0, "
        sql &= "Loc3QtyOnHand=0, "
        sql &= "Loc4QtyOnHand=0, "
        sql &= "Loc5QtyOnHand=0, "
        sql &= "Loc6QtyOnHand=0, "
        sql &= "Loc7QtyOnHand=0, "
        sql &= "Loc8QtyOnHand=0, "
        sql &= "Loc9QtyOnHand=0, "
        sql &= "Loc10QtyOnHand=0, "
        sql &= "ImageName='', "
        sql &= "Loc1QtyBackOrdered=" & Val(QtyBackOrdered) & ", "
        sql &= "Loc2QtyBackOrdered=0 , "
        sql &= "Loc3QtyBackOrdered=0, "
        sql &= "Loc4QtyBackOrdered=0, "
        sql &= "Loc5QtyBackOrdered=0, "
        sql &= "Loc6QtyBackOrdered=0, "
        sql &= "Loc7QtyBackOrdered=0, "
        sql &= "Loc8QtyBackOrdered=0, "
        sql &= "Loc9QtyBackOrdered=0, "
        sql &= "Loc10QtyBackOrdered=0, "
        sql &= "Markup1Percentage=0, "
        sql &= "Markup2Percentage=0, "
        sql &= "Markup3Percentage=0, "
        sql &= "Markup4Percentage=0, "
        sql &= "Markup5Percentage=0 "
        ' Uses += where the other lines use &=; for strings, both append.
        sql += "where ID=" & DBGetSetCommon.GetMainID("ItemsMain", "ItemName", LoginID)
        RunSql = New RunSql(ConnectionString)
        RunSql.RunQuery(sql, Me.Name & ":" & System.Reflection.MethodBase.GetCurrentMethod.Name)
        intImportCount = intImportCount + 1

    End Sub
    ''' <summary>
    ''' Writes a labor row as ItemType 10 in ItemsMain with code, name, hours, price and cost, and
    ''' adds one to the import count. PopulateVars calls it once it has collected all five fields of
    ''' a line.
    ''' </summary>
    Private Sub ImportLabor(ByVal ItemCode As String, ByVal ItemName As String, ByVal EstimatedLaborHours As String,
                           ByVal Price As String, ByVal Cost As String)

        'Declaration Section
        Dim sql As String = "Update ItemsMain SET "
        Dim RunSql As RunSql
        Dim DBGetSetCommon As New DBGetSetCommon(ConnectionString)

        'Procedure
        sql &= "ItemType=10, "
        sql &= "ItemCode='" & Replace(ItemCode, "'", "''") & "', "
        sql &= "Category='', "
        sql &= "SubCategory='', "
        sql &= "ItemName='" & Replace(ItemName, "'", "''") & "', "
        ' Hours are stored multiplied by 60. For example, "1.5" gives Val 1.5, which is stored as
        ' 90; text that Val cannot read, such as "abc", is stored as 0.
        sql &= "EstimatedLaborHours=" & (Val(EstimatedLaborHours) * 60).ToString(Globalization.CultureInfo.InvariantCulture) & ", "
        sql &= "CategoryID=0, "
        sql &= "Tax1=0,"
        sql &= "Tax2=0,"
        sql &= "Price=" & Val(Price).ToString(Globalization.CultureInfo.InvariantCulture) & ", "
        sql &= "Cost=" & Val(Cost).ToString(Globalization.CultureInfo.InvariantCulture) & ", "
        sql &= "Notes='' "
        ' The labor row ID comes from the same ItemsMain/ItemName lookup that the parts path uses.
        sql += "where ID=" & DBGetSetCommon.GetMainID("ItemsMain", "ItemName", LoginID)
        RunSql = New RunSql(ConnectionString)
        RunSql.RunQuery(sql, Me.Name & ":" & System.Reflection.MethodBase.GetCurrentMethod.Name)
        intImportCount = intImportCount + 1

    End Sub
    Private Sub radParts_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radParts.CheckedChanged

        PopulateInfo()

    End Sub
    Private Sub radCustomers_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radCustomers.CheckedChanged

        PopulateInfo()

    End Sub
    Private Sub radLabor_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radLabor.CheckedChanged

        PopulateInfo()

    End Sub
    ''' <summary>
    ''' Only stores the chosen path; nothing is read until Import is pressed.
    ''' </summary>
    Private Sub btnGetCSVFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGetCSVFile.Click

        Dim OpenFileDialog1 As New OpenFileDialog 'Declare objOpen DialogForm
        Dim file As String = ""

        With OpenFileDialog1
            .Filter = "Comma Delimited Files|*.csv"  'Set file filter
            .Title = "Select File to Import"  'Set title of the dialog
            ' With several files selected, FileName returns only the first one, so only one file
            ' is imported.
            .Multiselect = True 'Allow multiple selections
            .CheckFileExists = True 'Make sure file exists if not stop
            .InitialDirectory = Directory.GetCurrentDirectory 'Set Initial Directory
            .ShowDialog() 'Show Dialog
            ' Each click creates a new dialog, so cancelling leaves FileName empty, and the import
            ' is then refused.
            strFileName = .FileName 'Set variable to selected file
            .Dispose() 'Dispose of object
        End With

    End Sub
    ''' <summary>
    ''' Reads a whole file as one string. On any exception it returns the empty string set below and
    ''' passes the message back through ErrInfo.
    ''' </summary>
    Private Function GetFileContents(ByVal FullPath As String,
       Optional ByRef ErrInfo As String = "") As String

        'Purpose: Returns the contents of a file

        Dim strContents As String
        Dim objReader As System.IO.StreamReader

        ' Assigning to the function name sets the value returned when the Catch path falls through
        ' to End Function.
        GetFileContents = String.Empty
        Try

            objReader = New System.IO.StreamReader(FullPath)
            strContents = objReader.ReadToEnd()
            objReader.Close()
            Return strContents

        Catch Ex As Exception
            ErrInfo = Ex.Message

        End Try

    End Function
    ''' <summary>
    ''' Reads the chosen file line by line and passes each data line to SplitData.
    ''' </summary>
    Private Sub ReadFile()

        Dim objStreamReader As StreamReader = File.OpenText(strFileName)
        Dim strLineOfText As String

        ' The first line is read here and is only echoed to the console inside the loop, so the
        ' header row never reaches SplitData.
        strLineOfText = objStreamReader.ReadLine()

        Do Until strLineOfText Is Nothing 'Condition that stops the loop once read is complete
            Console.WriteLine(strLineOfText)
            strLineOfText = objStreamReader.ReadLine()
            ' In VB, Nothing compares equal to "", so both blank lines and the end-of-file Nothing
            ' skip SplitData.
            If Not strLineOfText = "" Then
                SplitData(strLineOfText)
            End If

        Loop

    End Sub
    ''' <summary>
    ''' The guard stops File.OpenText from being called with an empty path.
    ''' </summary>
    Private Sub btnImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImport.Click

        If strFileName = "" Then
            MsgBox("Please select a file to import.")
            Exit Sub
        End If
        ReadFile()
        ' Shows the running total, which includes any earlier imports from this form instance.
        lblImportCount.Text = intImportCount & " records imported."
        MsgBox("Import Complete.")

    End Sub
    ''' <summary>
    ''' Splits one data line into fields and sends each trimmed field to PopulateVars with its
    ''' 1-based position and a row ID.
    ''' </summary>
    Private Sub SplitData(ByVal StringToSplit As String)

        'Declaration Section
        Dim intImportItemNumber As Integer = 1
        Dim strParsedData() As String
        Dim intID As Integer
        Dim DBGetSetCommon As New DBGetSetCommon(ConnectionString)

        ' Quotes are not handled, so a comma inside a value starts a new field and shifts every
        ' later column by one.
        strParsedData = StringToSplit.Split(New Char() {","c})

        ' Customers and parts get one ID per line, and every field update of that line targets it.
        ' Labor leaves intID at 0, because ImportLabor looks up its own ID.
        If radCustomers.Checked Then
            intID = DBGetSetCommon.GetMainID("CustomersMain", "FullName", LoginID)
        ElseIf radParts.Checked Then
            intID = DBGetSetCommon.GetMainID("ItemsMain", "ItemName", LoginID)
        End If
        For Each strItem As String In strParsedData
            PopulateVars(intImportItemNumber, strItem.Trim, intID)
            intImportItemNumber = intImportItemNumber + 1
        Next

    End Sub
    ''' <summary>
    ''' Maps a field position to a column for the checked record type. Customer and part fields are
    ''' written at once, one UPDATE per field. Labor fields are held until position 5 and then
    ''' written together. A line with too few fields never reaches the step that counts the record.
    ''' </summary>
    Private Sub PopulateVars(ByVal ItemNumber As Integer, ByVal ItemData As String, ByVal ID As Integer)

        ' Static locals keep their values between calls for this form instance. This is what lets
        ' labor fields from positions 1 to 4 survive until position 5. The parts and labor paths
        ' share them.
        Static strItemCode As String = String.Empty
        Static strItemName As String = String.Empty
        Static strPrice As String = String.Empty
        Dim strCost As String = String.Empty
        Dim strQtyOnHand As String = String.Empty
        Dim strQtyBackOrdered As String = String.Empty
        Static strEstimatedLaborHours As String = String.Empty

        'Customers
        If radCustomers.Checked Then
            ' Position 1 starts a new customer: it clears the values kept from the previous line
            ' before storing the first name.
            If ItemNumber = 1 Then
                strFirstName = ""
                strLastName = ""
                strFullName = ""
                strStreet = ""
                strCity = ""
                strState = ""
                strPostalCode = ""
                strPhone = ""
                strEmail = ""
                strFirstName = FormattingProcs.RemoveNonAlpha(ItemData)
                Call ImportCustomers2("FirstName", strFirstName, ID)
            ElseIf ItemNumber = 2 Then
                strLastName = FormattingProcs.RemoveNonAlpha(ItemData)
                ' An empty last name falls back to the first name, so "Ann,,..." stores LastName
                ' Ann and FullName "Ann Ann".
                If strLastName = "" Then strLastName = strFirstName
                Call ImportCustomers2("LastName", strLastName, ID)
            ElseIf ItemNumber = 3 Then
                strStreet = FormattingProcs.RemoveNonAlpha(ItemData)
                Call ImportCustomers2("Street", strStreet, ID)
            ElseIf ItemNumber = 4 Then
                strCity = FormattingProcs.RemoveNonAlpha(ItemData)
                Call ImportCustomers2("City", strCity, ID)
            ElseIf ItemNumber = 5 Then
                strState = FormattingProcs.RemoveNonAlpha(ItemData)
                Call ImportCustomers2("State", strState, ID)
            ElseIf ItemNumber = 6 Then
                strPostalCode = FormattingProcs.RemoveNonAlpha(ItemData)
                Call ImportCustomers2("PostalCode", strPostalCode, ID)
            ElseIf ItemNumber = 7 Then
                strPhone = FormattingProcs.RemoveNonAlpha(ItemData)
                Call ImportCustomers2("HomePhone", strPhone, ID)
            ElseIf ItemNumber = 8 Then
                strEmail = ItemData
                Call ImportCustomers2("Email", strEmail, ID)
                ' FullName is written only once position 8 arrives, so the record is counted only
                ' when the line has all eight fields.
                strFullName = strFirstName & " " & strLastName
                Call ImportCustomers2("FullName", strFullName, ID)
                intImportCount = intImportCount + 1
            End If
        ElseIf radParts.Checked Then
            'Parts
            If ItemNumber = 1 Then
                ' Position 1 starts a new part: it clears the kept values; the cost and quantity
                ' variables are plain locals and start empty anyway.
                strItemCode = ""
                strItemName = ""
                strPrice = ""
                strCost = ""
                strQtyOnHand = ""
                strQtyBackOrdered = ""
                strItemCode = ItemData
                Call ImportPartsString2("ItemCode", strItemCode, ID)
            ElseIf ItemNumber = 2 Then
                strItemName = FormattingProcs.RemoveNonAlpha(ItemData)
                Call ImportPartsString2("ItemName", strItemName, ID)
            ElseIf ItemNumber = 3 Then
                strPrice = ItemData
                ' Val reads leading numeric text: "12.50" gives 12.5, "$12" gives 0 and "7 units"
                ' gives 7.
                Call ImportPartsNumber2("Price", Val(strPrice), ID)
            ElseIf ItemNumber = 4 Then
                strCost = ItemData
                Call ImportPartsNumber2("Cost", Val(strCost), ID)
            ElseIf ItemNumber = 5 Then
                strQtyOnHand = ItemData
                Call ImportPartsNumber2("Loc1QtyOnHand", Val(strQtyOnHand), ID)
            ElseIf ItemNumber = 6 Then
                strQtyBackOrdered = ItemData
                Call ImportPartsNumber2("Loc1QtyBackOrdered", Val(strQtyBackOrdered), ID)
                ' A part is counted only when field 6 arrives, so a line with five fields updates
                ' the row but is not counted.
                intImportCount = intImportCount + 1
            End If
        ElseIf radLabor.Checked Then
            ' Labor values are only stored here; no database call happens until position 5.
            If ItemNumber = 1 Then
                strItemCode = ItemData
            ElseIf ItemNumber = 2 Then
                strItemName = ItemData
            ElseIf ItemNumber = 3 Then
                strEstimatedLaborHours = ItemData
            ElseIf ItemNumber = 4 Then
                strPrice = ItemData
            ElseIf ItemNumber = 5 Then
                strCost = ItemData
                ' strCost is a plain local set just above, while the other four values come from
                ' the static locals filled by earlier calls for this line.
                Call ImportLabor(strItemCode, strItemName, strEstimatedLaborHours, strPrice, strCost)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Builds one UPDATE for a whole customer row. FullName and SortName are both built as first
    ''' name, space, last name, and ContactPhone copies the home phone. It adds one to the import
    ''' count.
    ''' </summary>
    Private Sub ImportCustomers(ByVal FirstName As String, ByVal LastName As String, ByVal FullName As String,
                            ByVal HomePhone As String, ByVal Street As String, ByVal City As String, ByVal State As String,
                            ByVal PostalCode As String, ByVal Email As String)

        'Declaration Section
        Dim sql As String = "Update CustomersMain SET "
        Dim DBGetSetCommon As New DBGetSetCommon(ConnectionString)
        Dim RunSql As RunSql

        'Procedure
        sql &= "FirstName='" & Replace(FirstName, "'", "''") & "', "
        sql &= "LastName='" & Replace(LastName, "'", "''") & "', "
        ' Each name part is quote-escaped on its own before the space is inserted between them.
        sql &= "FullName='" & Replace(FirstName, "'", "''") & " " & Replace(LastName, "'", "''") & "', "
        sql &= "SortName='" & Replace(FirstName, "'", "''") & " " & Replace(LastName, "'", "''") & "', "
        sql &= "CompanyDefault=0, "
        sql &= "CompanyName='', "
        sql &= "Street='" & Replace(Street, "'", "''") & "', "
        sql &= "City='" & Replace(City, "'", "''") & "', "
        sql &= "State='" & Replace(State, "'", "''") & "', "
        sql &= "PostalCode='" & Replace(PostalCode, "'", "''") & "', "
        sql &= "Email='" & Replace(Email, "'", "''") & "', "
        sql &= "HomePhone='" & Replace(HomePhone, "'", "''") & "', "
        sql &= "PreferredEmployeeID=0, "
        sql &= "WorkPhone='',"
        sql &= "CellPhone='', "
        sql &= "Pager='', "
        sql &= "Comments='', "
        sql &= "BillName='', "
        sql &= "BillStreet='', "
        sql &= "AccountNumber='', "
        sql &= "TaxExemptID='', "
        sql &= "BillCity='', "
        sql &= "BillState='', "
        sql &= "BillPostalCode='', "
        sql &= "BillAttention='', "
        sql &= "PartsMarkup='', "
        sql &= "LaborRate='', "
        sql &= "PartsDiscount=0, "
        sql &= "LaborDiscount=0, "
        sql &= "OtherDiscount=0, "
        sql &= "Terms='', "
        sql &= "EnableOnline=0, "
        sql &= "TaxExempt=0, "
        ' ContactPhone gets the same escaped HomePhone value as the HomePhone column.
        sql &= "ContactPhone ='" & Replace(HomePhone, "'", "''") & "', "
        sql &= "LID='', "
        sql += "where ID=" & DBGetSetCommon.GetMainID("CustomersMain", "FullName", LoginID)
        RunSql = New RunSql(ConnectionString)
        RunSql.RunQueryNoError(sql, Me.Name & ":" & System.Reflection.MethodBase.GetCurrentMethod.Name)
        intImportCount = intImportCount + 1

    End Sub
    ''' <summary>
    ''' Writes one customer column and resets the listed defaults. The list leaves out the imported
    ''' columns, so the nine updates from one line do not overwrite each other.
    ''' </summary>
    Private Sub ImportCustomers2(ByVal FieldName As String, ByVal Data As String, ByVal ID As Integer)

        'Declaration Section
        Dim sql As String = "Update CustomersMain SET "

        'Procedure
        sql &= "" & FieldName & "='" & Replace(Data, "'", "''") & "', "
        sql &= "PreferredEmployeeID=0, "
        sql &= "WorkPhone='',"
        sql &= "CellPhone='', "
        sql &= "Pager='', "
        sql &= "Comments='', "
        sql &= "BillName='', "
        sql &= "BillStreet='', "
        sql &= "AccountNumber='', "
        sql &= "TaxExemptID='', "
        sql &= "BillCity='', "
        sql &= "BillState='', "
        sql &= "BillPostalCode='', "
        sql &= "BillAttention='', "
        sql &= "PartsMarkup='', "
        sql &= "LaborRate='', "
        sql &= "PartsDiscount=0, "
        sql &= "LaborDiscount=0, "
        sql &= "OtherDiscount=0, "
        sql &= "Terms='', "
        sql &= "EnableOnline=0, "
        sql &= "TaxExempt=0, "
        ' Copies the row's current HomePhone column. After position 7 has written the phone, the
        ' updates from position 8 copy the new number into ContactPhone.
        sql &= "ContactPhone =HomePhone, "
        sql &= "LID='' "
        ' The ID comes from SplitData's CustomersMain/FullName lookup for the current line.
        sql &= "where ID=" & ID
        Dim RunSql As New RunSql(ConnectionString)
        RunSql.RunQueryNoError(sql, Me.Name & ":" & System.Reflection.MethodBase.GetCurrentMethod.Name)

    End Sub
End Class
