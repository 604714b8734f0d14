Imports renveNix.ErrorLogging
Imports renveNix.DBGetSet

Public Class TaxProcs

    'Properties
#Region "Public Properties"
    'Connection String
    Public ConnectionString As String
    'AppID
    Public AppInitials As String

    Private SecondTaxApplyOnFirstTax As Boolean
    Private TwoLevelsTaxation As Boolean

    'Tax1 taxName
    Public Tax1Name As String
    'Tax2 taxName
    Public Tax2Name As String
    'Tax1 Rate
    Public Tax1Rate As String
    'Tax2 Rate
    Public Tax2Rate As String
    'Parts Taxed Routine
    Public PartsTaxed As Boolean

    'Labor Taxed Routine
    Public LaborTaxed As Boolean

    'Other properties
    Public TaxationType As String

#End Region 'Properties

    'Methods
#Region "Public Methods"

    'Constructor
    Public Sub New(ByVal classConnectionString As String)
        ConnectionString = classConnectionString
        ' Settings are read once here. After WriteData the fields keep their old values until
        ' GetTaxInfo is called again.
        GetTaxInfo()
    End Sub

    'GetTax1: gets the first tax based on settings
    Public Function GetTax1(ByVal price As Double) As Double
        Dim tax1 As Double = 0

        tax1 = price * Tax1Rate

        'Round off to 2 decimal places
        tax1 = Math.Round(tax1, 2)
        Return tax1
    End Function

    'GetTax2: gets the second tax based on settings
    Public Function GetTax2(ByVal price As Double) As Double
        Dim tax2 As Double = 0

        If SecondTaxApplyOnFirstTax = True Then
            Dim price2 As Double = 0
            ' Compound mode charges tax 2 on the price plus tax 1, with that sum rounded to cents
            ' first. With price 100 and rates 0.05 and 0.07, price2 is 105.00 and tax2 is 7.35,
            ' against 7.00 without compounding.
            price2 = price + (price * Tax1Rate)

            'Round off to 2 decimal places
            price2 = Math.Round(price2, 2)

            tax2 = price2 * Tax2Rate
        Else
            tax2 = price * Tax2Rate
        End If

        'Round off to 2 decimal places
        tax2 = Math.Round(tax2, 2)

        Return tax2
    End Function

    'Populate the fields
    Public Sub GetTaxInfo()
        Dim classTaxInfo As New DBGetSetSettings(ConnectionString)

        'Populate Tax info
        Tax1Name = classTaxInfo.Tax1Name
        Tax2Name = classTaxInfo.Tax2Name
        Tax1Rate = classTaxInfo.Tax1Rate
        Tax2Rate = classTaxInfo.Tax2Rate
        TaxationType = classTaxInfo.TaxationType
        SecondTaxApplyOnFirstTax = classTaxInfo.SecondTaxApplyOnFirstTax
        TwoLevelsTaxation = classTaxInfo.TwoLevelsTaxation

        ' PartsTaxed follows tax 1 and LaborTaxed follows tax 2. A zero or negative rate turns the
        ' flag off.
        If Tax1Rate > 0 Then
            PartsTaxed = True
        Else
            PartsTaxed = False
        End If

        If Tax2Rate > 0 Then
            LaborTaxed = True
        Else
            LaborTaxed = False
        End If

    End Sub

    Public Sub ShowWhichTaxBox()
        Tax1Name = Tax1Name
        Tax2Name = Tax2Name
    End Sub

    'Figure out which kind of taxation, two layers or one layer
    Public Function GetTwoLevelsTaxation() As Boolean
        If TwoLevelsTaxation = True Then
            Return True
        Else
            Return False
        End If
    End Function

    'UPdates the main settings with tax data
    Public Sub WriteData(ByVal TaxationType As Integer, _
                         ByVal TwoLevelsTaxation As Integer, _
                         ByVal SecondTaxApplyOnFirstTax As Integer, _
                         ByVal Tax1Name As String, _
                         ByVal Tax2Name As String, _
                         ByVal Tax1Rate As Double, _
                         ByVal Tax2Rate As Double)

        ' There is no WHERE clause, so every row of SettingsMain receives these values.
        Dim strSqlQuery As String = "Update SettingsMain SET "
        strSqlQuery &= "TaxationType=" & TaxationType & ", "
        strSqlQuery &= "TwoLevelsTaxation=" & TwoLevelsTaxation & ", "
        strSqlQuery &= "SecondTaxApplyOnFirstTax=" & SecondTaxApplyOnFirstTax & ", "
        ' Quotes are doubled so a name with an apostrophe stays inside the SQL literal.
        strSqlQuery &= "Tax1Name='" & Replace(Tax1Name, "'", "''") & "', "
        strSqlQuery &= "Tax2Name='" & Replace(Tax2Name, "'", "''") & "', "
        ' Rates arrive as percentages and are stored as fractions, so 13 is saved as 0.13. GetTax1
        ' and GetTax2 multiply by the stored fraction directly.
        strSqlQuery &= "Tax1Rate=" & (Tax1Rate * 0.01).ToString(System.Globalization.CultureInfo.InvariantCulture) & ", "
        strSqlQuery &= "Tax2Rate=" & (Tax2Rate * 0.01).ToString(System.Globalization.CultureInfo.InvariantCulture) & " "

        Dim RunSqlProc As RunSql
        RunSqlProc = New RunSql(ConnectionString)
        RunSqlProc.RunQuery(strSqlQuery, System.Reflection.MethodBase.GetCurrentMethod().DeclaringType.Name & ":" & _
                System.Reflection.MethodBase.GetCurrentMethod.Name)
    End Sub

#End Region 'Methods

End Class
