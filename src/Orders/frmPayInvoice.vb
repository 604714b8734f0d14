''' <summary>
''' A Windows form that takes payment for the order whose ID is in frmMain.intOrderID. On load it
''' shows the order total less deposits as the amount due. The Process Payment button runs a fixed
''' chain: validate the amount tendered, with an optional partial payment; read the payment type
''' from the radio buttons; run maintenance scheduling for the order's labor items; write the sales,
''' transaction and invoice records; close the order; record partial payments in receivables; then
''' print. Steps pass data through form fields such as dblAmountTendered, strPaymentType,
''' EquipmentID, OrdersMainRefID and booSalesWriteFailed, so the order of calls matters.
''' </summary>
Public Class frmPayInvoice
    ''' <summary>
    ''' Used only to mark the order through WriteQBWrittenToOrder when nothing was tendered.
    ''' </summary>
    Dim OrderProcs As New renveNix.OrderProcs(PublicVars.PublicConnectionString)
    Dim FormattingProcs As New renveNix.FormattingProcs
    ''' <summary>
    ''' Set by PassAmtTenderedValidation from the text box and read later by
    ''' WriteSalesInvoiceTransaction to split the payment by type.
    ''' </summary>
    Dim dblAmountTendered As Double
    ''' <summary>
    ''' Cleared on load and set by the partial-payment prompt. It decides the invoice type written
    ''' ("" or "Paid"), whether receivables rows and a receipt are produced, and whether printing
    ''' asks first.
    ''' </summary>
    Public booAllowPartialPayment As Boolean
    '---------------------------------------------------------------------------------------------
    'Public Vars part I DON'T like
    Dim dblSalesTotalSalesPrice As Double
    Dim dblSalesTotalTaxCharged As Double
    Dim dblSalesGrossProfit As Double
    Dim dblSalesNetProfit As Double
    Dim dblSalesTotalPrice As Double
    Dim dblLaborHours As Double
    Dim dblSalesCostPerItem As Double
    Dim dblSalesPricePerItem As Double
    Dim dblSalesTotalCost As Double
    Dim dblSalesTotalTax1Charged As Double
    Dim dblSalesTotalTax2Charged As Double
    Dim intSalesQtySold As Integer
    Dim intEmployeeID1 As Integer
    Dim intEmployeeID2 As Integer
    Dim intQty As Integer
    Dim intEstimatesInvoicesID As Integer
    Dim intSalesID As Integer
    '---------------------------------------------------------------------------------------------
    'Public Vars Part II I DON'T like
    Dim strItemType As String
    Dim strSalesProductName As String
    Dim strItemCode As String
    ''' <summary>
    ''' Set to "Cash" on load and overwritten by GetPaymentType. It chooses which of the cash, check
    ''' or credit amounts receives the payment.
    ''' </summary>
    Dim strPaymentType As String
    Dim strTax1Name As String
    Dim strTax2Name As String
    Dim strDocumentPrintType As String
    ''' <summary>
    ''' Shared by every query method here; each one rebuilds it in full before running it.
    ''' </summary>
    Dim strSQL As String
    Dim strCustomerStreet As String
    Dim strCustomerCityStatePostalCode As String
    Dim strCustomerEmail As String
    Dim strCustomerPhone As String
    Dim strEIN As String
    Dim strEquipmentName As String
    Dim strTagNumber As String
    Dim strPaymentMethod As String
    Dim strCreditCardType As String
    Dim booProcessCreditCards As Boolean
    Dim intPartialPaymentNumber As Integer
    '---------------------------------------------------------------------------------------------

    Dim ReceivablesPaymentsID As Integer
    Dim dblCostPerItem As Double
    Dim dblSalesPricePerIteem As Double
    Dim dblTotalCost As Double
    Dim dblTotalSalesPrice As Double
    Dim dblTotalTax1Charged As Double
    Dim dblTotalTax2Charged As Double
    Dim dblCreditCardAmount As Double
    Dim dblCashAmount As Double
    Dim dblCheckAmount As Double
    Dim dblEmployee1TotalAmt As Double
    Dim dblEmployee2TotalAmt As Double
    ''' <summary>
    ''' Order ID copied from the OrdersMain row in WriteSalesInvoiceTransaction; the receivables
    ''' rows reference it, so that write must come first.
    ''' </summary>
    Dim OrdersMainRefID As Integer
    ''' <summary>
    ''' Set by WriteSalesInvoiceTransaction; when True the click handler stops before CloseOrder.
    ''' </summary>
    Dim booSalesWriteFailed As Boolean
    '--------------------------------------------------------

    Dim TaxProcs As New renveNix.TaxProcs(PublicVars.PublicConnectionString)
    Dim TranslateDates As New renveNix.TranslateDates
    Dim DBGetSet As New renveNix.DBGetSetCommon(PublicVars.PublicConnectionString)
    ''' <summary>
    ''' Assigned from Owner on load; CloseOrder and FormClosing update this form.
    ''' </summary>
    Dim frmMod As frmMod

#Region "Form Level Code"
    Private Sub frmPayInvoice_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The order editor that opened this screen, so CloseOrder and FormClosing change the one shown.
        frmMod = Owner
        SetFormProperties()
        Me.Text = "Pay Invoice"

        ' Defaults used if GetPaymentType finds no radio button checked.
        strCreditCardType = ""
        strPaymentType = "Cash"
        ' Cleanup runs for the current login before the form reads any data; a second cleanup on
        ' InvoicesMain runs at the end of load.
        DBGetSet.DeleteBlankRecords("EstimatesInvoicesMain", "OrderType", PublicVars.PublicLoginID)

        ' ClearFields must come before ReadData, otherwise it would blank the deposit and amount
        ' due that ReadData fills in.
        ClearFields()


        booAllowPartialPayment = False
        Dim DBGetSetSettings As New renveNix.DBGetSetSettings(PublicVars.PublicConnectionString)
        ' The checkbox caption changes only when invoices are not printed but receipts are; in
        ' every other case the designer text stays.
        If DBGetSetSettings.PrintInvoices = False Then
            If DBGetSetSettings.PrintReceipts Then
                chkPrintInvoice.Text = "Print"
            End If
        End If

        If DBGetSetSettings.ProcessCreditCards Then
            booProcessCreditCards = True
        Else
            booProcessCreditCards = False
        End If

        ' Besides filling the amount boxes, this sets EquipmentID, which ProcessMaintenance and
        ' GetEquipmentInfo depend on later.
        ReadData()
        txtAmountTendered.Select()

        DBGetSet.DeleteBlankRecords("InvoicesMain", "BusinessName", PublicVars.PublicLoginID)

    End Sub

    Private Sub SetFormProperties()
        'Set form to center of screen
        Try
            Me.StartPosition = FormStartPosition.CenterScreen

            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.BackColor = System.Drawing.Color.White
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
            ' The icon is loaded last from a file named by the app initials. If loading throws,
            ' the empty Catch keeps the default icon, and the settings above are already applied.
            Me.Icon = New System.Drawing.Icon(PublicVars.PublicAppInitials & ".ico")
  
        Catch ex As Exception

        End Try
    End Sub


#End Region

    Private Sub btnProcessPayment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProcessPayment.Click
        Dim DBGetSetSettings As New renveNix.DBGetSetSettings(PublicVars.PublicConnectionString)
        Dim Utils As New renveNix.Utils

        ' Stops here with nothing written if the amount is refused or the partial-payment prompt
        ' is declined.
        If PassAmtTenderedValidation() = False Then Exit Sub

        GetPaymentType()
        ' Maintenance runs before the sale is written, so it has already happened when a failed
        ' sales write keeps the order open.
        ProcessMaintenance()
        WriteSalesInvoiceTransaction()
        If booSalesWriteFailed Then
            MsgBox("The sale could not be recorded, so the order was left open.")
            Exit Sub
        End If
        Utils.PauseTime(0)
        ' Only reached after a successful sales write; it marks the order closed in the database
        ' and on the owner form.
        CloseOrder()
        strDocumentPrintType = "invoice"
        
        If booAllowPartialPayment = True Then
            ' Must run before ClearFields, because it reads the amount due and amount tendered
            ' from the text boxes. It also needs OrdersMainRefID from the sales write.
            WritePartialPaymentInfoToReceivablesMain()
            DBGetSetSettings.GetOrderNumberAndIncrement(renveNix.Enums.OrderReportTypes.PartialPayment)
            Dim frm As New Reports.PartialPaymentReceipt(PublicVars.PublicConnectionString, PublicVars.PublicAppInitials, ReceivablesPaymentsID)
            frm.ShowDialog()
        End If

        ' Cleared before the invoice report objects are built, so they are handed False for the
        ' open-invoice flag.
        frmMain.booOpenInvoice = False

        
    
        ' With a partial payment the user chooses whether to print. With a full payment the
        ' invoice report is built without asking. Either way only the report object's constructor
        ' runs here.
        If booAllowPartialPayment = True Then

            Dim strMessage As String
            Dim Result As DialogResult

            strMessage = "Print Invoice?"
            Result = MessageBox.Show(strMessage, "", MessageBoxButtons.YesNo)
            If Result.Equals(DialogResult.Yes) Then
                Dim frm As New Reports.LoadEstimateInvoice(renveNix.Enums.ReportNames.Invoice, frmMain.intOrderID, frmMain.booOpenInvoice, PublicVars.PublicConnectionString, PublicVars.PublicAppInitials)
            End If
        Else
            '----------------------------------------------loads and prints invoice--------------------------------------------------------
            Dim frm As New Reports.LoadEstimateInvoice(renveNix.Enums.ReportNames.Invoice, frmMain.intOrderID, frmMain.booOpenInvoice, PublicVars.PublicConnectionString, PublicVars.PublicAppInitials)
        End If
        ' Resets the boxes before closing; FormClosing then updates the owner form.
        ClearFields()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Returns False to stop the payment. The tendered value is stored in dblAmountTendered whether
    ''' or not validation passes. Examples with $100.00 due: 120 passes and shows 20.00 change. 40
    ''' prompts for a partial payment, and Yes passes with the flag set. 0 with Yes is refused by
    ''' the zero check below.
    ''' </summary>
    Private Function PassAmtTenderedValidation() As Boolean
        Dim dblAmtTendered As Double
        Dim booPass As Boolean = True

        'make sure the user enters something for Amount Tendered
        dblAmtTendered = Val(txtAmountTendered.Text)
        dblAmountTendered = dblAmtTendered

        txtAmountTendered.Text = FormattingProcs.FormatNumber2(dblAmtTendered)

        ' Val reads the formatted amount due back from its text box, so the comparison uses the
        ' value ReadData displayed.
        If dblAmtTendered < Val(txtAmountDue.Text) Then
            ' Software type 15 cannot take less than the amount due at all, so no prompt is shown.
            If PublicVars.PublicSoftwareType = 15 Then
                booPass = False
                MsgBox("Upgrade to the Express or Pro version to allow Partial Payments.")
                Return booPass
            Else

                Dim strMsg As String
                Dim result As DialogResult
                strMsg = "Allow Partial Payment?" & vbCrLf
                result = MessageBox.Show(strMsg, "", MessageBoxButtons.YesNo)
                If result.Equals(DialogResult.Yes) Then
                    booPass = True
                    booAllowPartialPayment = True
                Else
                    booPass = False
                    booAllowPartialPayment = False
                    txtAmountTendered.Text = 0
                    txtAmountTendered.Text = FormattingProcs.FormatNumber2(0)
                    ' Exit Function returns the default Boolean, False, so the click handler
                    ' stops.
                    Exit Function

                End If
            End If
        End If

        ' A zero or negative amount cannot be taken as a partial payment, so the payment stops and
        ' the partial flag is cleared.
        If dblAmtTendered <= 0 AndAlso booAllowPartialPayment Then
            booAllowPartialPayment = False
            Return False
        End If

        ' Only reached when the payment will go ahead, so the change shown matches what the sales
        ' write reads back.
        CalculateChangeDue()

        Return booPass

    End Function

    ''' <summary>
    ''' Change is tendered minus due, floored at zero. For example 40 − 100 = −60 shows 0.00, while
    ''' 120 − 100 shows 20.00. WriteSalesInvoiceTransaction reads this box back, so a partial
    ''' payment records the full amount tendered.
    ''' </summary>
    Private Sub CalculateChangeDue()
        txtChangeDue.Text = Val(txtAmountTendered.Text) - Val(txtAmountDue.Text)
        txtChangeDue.Text = Val(txtChangeDue.Text)

        txtChangeDue.Text = FormattingProcs.FormatNumber2(txtChangeDue.Text)

        If Val(txtChangeDue.Text) < 0 Then
            txtChangeDue.Text = FormattingProcs.FormatNumber2(0)
        End If

    End Sub


    Private Sub frmOrdersPayInvoice_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed


    End Sub

    Private Sub frmOrdersPayInvoice_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Runs on every close, whether after a payment or from btnClose.
        frmMod.ClosedOrderEnableDisable(False)

    End Sub

    ''' <summary>
    ''' The amount due is the order's TotalTotal less the sum of its deposits. For example 250 with
    ''' 50 in deposits shows 200.00 due.
    ''' </summary>
    Private Sub ReadData()
        Dim DBGetSetOrdersMain As New renveNix.DBGetSetOrdersMain(PublicVars.PublicConnectionString)
        DBGetSetOrdersMain.GetInfoByID(frmMain.intOrderID)
        Dim dblTotalAmtDue As Double
        Dim dblDepositAmount As Double

        dblTotalAmtDue = DBGetSetOrdersMain.TotalTotal
        dblDepositAmount = GetDepositAmount(frmMain.intOrderID)
        txtDeposit.Text = FormattingProcs.FormatNumber2(dblDepositAmount)
        txtAmountDue.Text = FormattingProcs.FormatNumber2(dblTotalAmtDue - dblDepositAmount)
        EquipmentID = DBGetSetOrdersMain.EquipmentID

    End Sub

    ''' <summary>
    ''' Sums the Amount column of the order's items. It returns 0 when there are no rows or the sum
    ''' is null, and also when the query throws, since the error is only logged.
    ''' </summary>
    Private Function GetAmountDue(ByVal OrderID As Integer) As Double

        Dim dblAmtDue As Double = 0

        strSQL = "select SUM(Amount) as Amount " & _
        "from OrdersItems " & _
        "where OrderID=" & OrderID

        Try
            Dim DS As New DataSet
            Dim GetData As New renveNix.GetData(PublicVars.PublicConnectionString)
            DS = GetData.ReadData(strSQL)
            For Each dRow As DataRow In DS.Tables(0).Rows
                If IsDBNull(dRow("Amount")) = False Then
                    dblAmtDue = dRow("Amount")

                End If
            Next

        Catch ex As Exception
            Dim strAppName As String
            Dim ErrorLogging As New renveNix.ErrorLogging()
            strAppName = Reflection.Assembly.GetExecutingAssembly.GetName.Name
            ErrorLogging.LogError(strAppName, System.Reflection.MethodInfo.GetCurrentMethod.Name, ex.Message)
        End Try

        Return dblAmtDue

    End Function

    ''' <summary>
    ''' SUM yields a single row whose value is null when the order has no deposits. That case, and
    ''' any logged error, leaves the result at 0.
    ''' </summary>
    Private Function GetDepositAmount(ByVal OrderID As Integer) As Double

        Dim dblDepositAmt As Double = 0

        strSQL = "select SUM(Amount) as Amount " & _
        "from OrdersDeposits " & _
        "where OrderID=" & OrderID

        Try
            Dim DS As New DataSet
            Dim GetData As New renveNix.GetData(PublicVars.PublicConnectionString)
            DS = GetData.ReadData(strSQL)
            For Each dRow As DataRow In DS.Tables(0).Rows
                If IsDBNull(dRow("Amount")) = False Then
                    dblDepositAmt = dRow("Amount")

                End If
            Next

        Catch ex As Exception
            Dim strAppName As String
            Dim ErrorLogging As New renveNix.ErrorLogging()
            strAppName = Reflection.Assembly.GetExecutingAssembly.GetName.Name
            ErrorLogging.LogError(strAppName, System.Reflection.MethodInfo.GetCurrentMethod.Name, ex.Message)
        End Try

        Return dblDepositAmt

    End Function

    Dim EquipmentID As Integer
    ''' <summary>
    ''' Relies on EquipmentID from ReadData. It fills the equipment name, EIN and tag number that
    ''' the invoice write passes on.
    ''' </summary>
    Public Sub GetEquipmentInfo()
        Dim DBGetSetEquipment As New renveNix.DBGetSetEquipment(PublicVars.PublicConnectionString)
        DBGetSetEquipment.GetInfoByID(EquipmentID)
        strEquipmentName = DBGetSetEquipment.EquipmentName
        strEIN = DBGetSetEquipment.EIN
        strTagNumber = DBGetSetEquipment.TagNumber
    End Sub

    ''' <summary>
    ''' Any exception here is logged and sets booSalesWriteFailed, so the caller stops before closing
    ''' the order. Rows already written before the exception stay.
    ''' </summary>
    Private Sub WriteSalesInvoiceTransaction()
        '---------------------------------------------------------
        Dim ds As DataSet
        ' One pass per matching OrdersMain row, which for an ID lookup is the single current
        ' order.
        Dim GetData As renveNix.GetData
        Dim DBGetSetCommon As renveNix.DBGetSetCommon
        Dim DBGetSetCustomers As renveNix.DBGetSetCustomers
        Dim EstimatesInvoicesMain As renveNix.DBGetSetEstimatesInvoices
        Dim DBGetSet As renveNix.DBGetSetEmployees
        Dim DBGetSetSales As renveNix.DBGetSetSales
        Dim DBGetSetTransactions As renveNix.DBGetSetTransactions
        Dim dblBeforeTax As Double
        Dim dblTotalTax As Double
        Dim dblSaleAmount As Double
        Dim dblCostTotal As Double
        Dim dblTotalFees As Double
        Dim strAddress As String
        Dim strComments As String
        Dim strtype As String

        Dim DBGetSetSettings As New renveNix.DBGetSetSettings(PublicVars.PublicConnectionString)
        DBGetSetSettings.GetInfo()
        ' Must run before the loop so the equipment fields are filled for the invoice write.
        GetEquipmentInfo()
        strSQL = "select * from OrdersMain " & _
                            "where ID=" & frmMain.intOrderID
        ' Reset on each call, so a failure on an earlier click does not block a later attempt.
        booSalesWriteFailed = False
        Try

            GetData = New renveNix.GetData(PublicVars.PublicConnectionString)
            ds = New DataSet
            ds = GetData.ReadData(strSQL)
            For Each dRow As DataRow In ds.Tables(0).Rows
                ' Declared locally, so the class field of the same name stays untouched.
                ' intEmployeeID2 on the next line is the class field.
                Dim intEmployeeID1 As Integer = 0
                intEmployeeID2 = 0

                If IsDBNull(dRow("Employee1ID")) = False Then
                    intEmployeeID1 = dRow("Employee1ID")
                End If
                If IsDBNull(dRow("Employee2ID")) = False Then
                    intEmployeeID2 = dRow("Employee2ID")
                End If
                ' Prefixing "" turns a null column into an empty string, which Val reads as 0. For
                ' example labor 100 and parts 50, with the rest null, gives fees of 150.
                dblTotalFees = Val("" & dRow("TotalLabor")) + Val("" & dRow("TotalParts")) + _
                            Val("" & dRow("TotalMiscItems")) + Val("" & dRow("TotalSublets")) + Val("" & dRow("TotalFuelOil"))
                ' Despite its name this is the total including both taxes. With fees 150, tax1 8
                ' and tax2 2 it is 160, and subtracting the taxes again gives dblBeforeTax of 150,
                ' equal to the fees.
                dblTotalTax = dblTotalFees + Val("" & dRow("TotalTax1")) + Val("" & dRow("TotalTax2"))
                dblBeforeTax = dblTotalTax - (Val("" & dRow("TotalTax1")) + Val("" & dRow("TotalTax2")))

                '----------------------------------Write Sales Transaction to SalesMain--------------------------------------

                DBGetSetCommon = New renveNix.DBGetSetCommon(PublicVars.PublicConnectionString)
                ' The ID returned here is the one that WriteSalesMain and WriteSalesItems both
                ' write under.
                intSalesID = DBGetSetCommon.GetMainID("SalesMain", "Comments", PublicVars.PublicLoginID)
                intEstimatesInvoicesID = DBGetSetCommon.GetMainID("EstimatesInvoicesMain", "BusinessName", PublicVars.PublicLoginID)

                DBGetSetSales = New renveNix.DBGetSetSales(PublicVars.PublicConnectionString)
                ' Only the bucket matching strPaymentType receives tendered minus change; the
                ' other two are 0, and "Other" puts 0 in all three. For example cash with 120
                ' tendered and 20 change records 100 cash.
                dblCashAmount = If(strPaymentType = "Cash", dblAmountTendered - Val(txtChangeDue.Text), 0)
                dblCheckAmount = If(strPaymentType = "Check", dblAmountTendered - Val(txtChangeDue.Text), 0)
                dblCreditCardAmount = If(strPaymentType = "Credit", dblAmountTendered - Val(txtChangeDue.Text), 0)

                DBGetSetSales.WriteSalesMain(dRow("CustomerID"), dRow("ID"), renveNix.Enums.TransactionTypes.Order, intEmployeeID1, 0, dRow("EquipmentID"), GetTotalLaborHours(frmMain.intOrderID), _
                                             Val("" & dRow("TotalCost")), strPaymentType, Val("" & dRow("TotalTax1")), Val("" & dRow("TotalTax2")), dblTotalFees, dblTotalTax, strCreditCardType, _
                                         dblCreditCardAmount, dblCashAmount, dblCheckAmount, dblBeforeTax, dblSaleAmount, txtComments.Text, 0, 0, intSalesID)

                DBGetSetSales.WriteSalesItems(frmMain.intOrderID, intSalesID)

                '----------------------------------------------------Write To TransactionsMain Table-------------------------------------
                DBGetSetTransactions = New renveNix.DBGetSetTransactions(PublicVars.PublicConnectionString)
                DBGetSetTransactions.ProcessTransaction(Date.Now, frmMain.intOrderID, renveNix.Enums.TransactionTypes.Order, dblTotalFees, Val("" & dRow("TotalTax1")), Val("" & dRow("TotalTax2")), PublicVars.PublicLoginID)


                '----------------------------------------------------Write to EstimatesInvoices main Tables----------------------------

                intEstimatesInvoicesID = DBGetSetCommon.GetMainID("InvoicesMain", "BusinessName", PublicVars.PublicLoginID)

                ' Notes are copied to the invoice only when PrintNotes is non-null and True.
                If IsDBNull(dRow("PrintNotes")) = False Then
                    If dRow("PrintNotes") = True Then
                        strComments = "" & dRow("Notes")
                    Else
                        strComments = ""
                    End If
                Else
                    strComments = ""
                End If


                ' A partial payment leaves the invoice type blank, while a full payment marks it
                ' "Paid".
                If booAllowPartialPayment = True Then
                    strType = ""
                Else
                    strType = "Paid"
                End If

                DBGetSetCustomers = New renveNix.DBGetSetCustomers(PublicVars.PublicConnectionString)
                ' CInt("") throws for a null CustomerID, which lands in the Catch and marks the
                ' write as failed.
                DBGetSetCustomers.GetInfo(CInt("" & dRow("CustomerID")))
                strAddress = DBGetSetSettings.City & ", " & DBGetSetSettings.State & " " & DBGetSetSettings.PostalCode
                DBGetSet = New renveNix.DBGetSetEmployees(PublicVars.PublicConnectionString)
                ' A null Employee1ID becomes 0 through Val before the lookup.
                DBGetSet.GetInfoByID(Val("" & dRow("Employee1ID")))

                EstimatesInvoicesMain = New renveNix.DBGetSetEstimatesInvoices(PublicVars.PublicConnectionString)
                EstimatesInvoicesMain.WriteEstimatesOrInvoicesMain(EstimatesInvoicesMain.DoNotWriteDate("InvoicesMain", Val(dRow("ID"))), _
                                                               "InvoicesMain", intEstimatesInvoicesID, dRow("ID"), dRow("OrderNumber"), 10, dRow("CustomerID"), _
                                                               dRow("EquipmentID"), DBGetSetCustomers.FullName, DBGetSetCustomers.Street, _
                                                                DBGetSetCustomers.GetCityStatePostalCode(Val("" & dRow("CustomerID"))), _
                                                               DBGetSetCustomers.Email, DBGetSetCustomers.ContactPhone, _
                                                               DBGetSet.FullName, strEquipmentName, _
                                                               strEIN, strTagNumber, DBGetSetSettings.Tax1Name, DBGetSetSettings.Tax2Name, _
                                                               DBGetSetSettings.BusinessName, DBGetSetSettings.Street, DBGetSetSettings.GetCityStatePostalCode(), _
                                                              DBGetSetSettings.Phone, DBGetSetSettings.EmailAddress, DBGetSetSettings.Website, _
                                                              Val("" & dRow("EquipmentRuntimeCurrent")), dRow("TotalLabor"), dRow("TotalParts"), _
                                                                dRow("TotalFuelOil"), Val("" & dRow("TotalMiscItems")), _
                                                              Val("" & dRow("TotalSublets")), Val("" & dRow("TotalShopMats")), dRow("TotalTax1"), _
                                                              Val("" & dRow("TotalTax2")), Val("" & dRow("TotalTotal")), strComments, strType, dRow("TotalJobPacks"))
                EstimatesInvoicesMain.WriteEstimatesOrInvoicesItems("InvoicesItems", intEstimatesInvoicesID, frmMain.intOrderID)

                '-------------------------Write "Quickbook Sales Exported Date"--------------------------
                If dblAmountTendered <= 0 Then OrderProcs.WriteQBWrittenToOrder(frmMain.intOrderID)

                ' Saved for WritePartialPaymentInfoToReceivablesMain, which runs after this method
                ' returns.
                OrdersMainRefID = Val("" & dRow("ID"))

            Next
        Catch ex As Exception
            ' Rows written before the exception remain, as the summary notes; only the flag tells
            ' the caller to stop.
            booSalesWriteFailed = True
            Dim strAppName As String
            Dim ErrorLogging As New renveNix.ErrorLogging()
            strAppName = Reflection.Assembly.GetExecutingAssembly.GetName.Name
            ErrorLogging.LogError(strAppName, System.Reflection.MethodInfo.GetCurrentMethod.Name, ex.Message)
        End Try
    End Sub

    Private Sub CalculateCommission()

    End Sub

    Private Sub UpdateDeposits()
        ' Sets AppliedToBill on every deposit row of the current order in a single update.
        strSQL = "Update OrdersDeposits SET " & _
                "AppliedToBill = 1 " & _
                "where OrderID=" & frmMain.intOrderID

        Dim RunSql As New renveNix.RunSql(PublicVars.PublicConnectionString)
        RunSql.RunQuery(strSQL, System.Reflection.MethodInfo.GetCurrentMethod.Name)
    End Sub

    Private Sub CloseOrder()
        ' The #…# delimiters form an Access-style date literal, which is read in US month/day
        ' order, hence the US date formatting.
        strSQL = "Update OrdersMain SET " & _
                    "Closed=1, " & _
                    "ClosedDateTime=#" & TranslateDates.MakeUSDateLongDate(Date.Now) & "# " & _
                    "where ID=" & frmMain.intOrderID

        Dim RunSql As New renveNix.RunSql(PublicVars.PublicConnectionString)
        RunSql.RunQuery(strSQL, System.Reflection.MethodInfo.GetCurrentMethod.Name)
        ' Keeps the owner form's status label in step with the database change.
        frmMod.lblOrderStatus.Text = "Closed Order"

    End Sub

    ''' <summary>
    ''' Writes two receivables rows for the order. The first holds the full amount due as the
    ''' invoice total owed; the second holds the amount tendered as the initial payment. For example
    ''' 200.00 due and 40 tendered writes 200 in the owed column and 40 in the payment column.
    ''' </summary>
    Private Sub WritePartialPaymentInfoToReceivablesMain()

        Dim Enums As New renveNix.Enums
        Dim ReceivablesMain As New renveNix.DBGetSetReceivablesMain(PublicVars.PublicConnectionString)
        Dim EstimatesInvoicesMain As New renveNix.DBGetSetEstimatesInvoices(PublicVars.PublicConnectionString)
        Dim DBGetSet As New renveNix.DBGetSetCommon(PublicVars.PublicConnectionString)

        'Write Payment Plan Data to ReceivablesMain
        ReceivablesMain.WriteData(DBGetSet.GetMainID("ReceivablesMain", "Description", PublicVars.PublicLoginID), Date.Now, Enums.ReceivablesTransactionTypes.TotalAmountOfInvoice, OrdersMainRefID, 0, _
                                                   Val(txtAmountDue.Text), 0, "Invoice Total Owed", False)

        Dim Utils As New renveNix.Utils
        Utils.PauseTime(2)

        ' Taken after the first row is written; the receipt report is later opened with this ID.
        ReceivablesPaymentsID = DBGetSet.GetMainID("ReceivablesMain", "Description", PublicVars.PublicLoginID)

        ReceivablesMain.WriteData(ReceivablesPaymentsID, Date.Now, Enums.ReceivablesTransactionTypes.PartialPaymentInvoice, OrdersMainRefID, 0, _
                           0, Val(txtAmountTendered.Text), "Invoice Initial Payment", False)

    End Sub

    ''' <summary>
    ''' Sets all five amount boxes to a formatted zero; it is called on load and again after a
    ''' payment.
    ''' </summary>
    Private Sub ClearFields()

        txtCoreCharge.Text = FormattingProcs.FormatNumber2(0)
        txtDeposit.Text = FormattingProcs.FormatNumber2(0)
        txtAmountDue.Text = FormattingProcs.FormatNumber2(0)
        txtAmountTendered.Text = FormattingProcs.FormatNumber2(0)
        txtChangeDue.Text = FormattingProcs.FormatNumber2(0)

    End Sub


    ''' <summary>
    ''' Reformats the typed amount and refreshes the change shown whenever the box loses focus,
    ''' before any payment is attempted.
    ''' </summary>
    Private Sub txtAmountTendered_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAmountTendered.LostFocus
        txtAmountTendered.Text = FormattingProcs.FormatNumber2(txtAmountTendered.Text)
        CalculateChangeDue()
    End Sub

    ''' <summary>
    ''' Returns a display name for the checked card or cash option. When none of these six buttons
    ''' is checked, including when radOther is chosen, the result stays "Cash". The local variable
    ''' hides the class field of the same name.
    ''' </summary>
    Private Function GetPaymentMethod()
        Dim strPaymentMethod As String = "Cash"

        If radCash.Checked = True Then
            strPaymentMethod = "Cash"
        ElseIf radAmex.Checked = True Then
            strPaymentMethod = "American Express"
        ElseIf radCheck.Checked = True Then
            strPaymentMethod = "Check"
        ElseIf radDiscover.Checked = True Then
            strPaymentMethod = "Discover"
        ElseIf radMasterCard.Checked = True Then
            strPaymentMethod = "Master Card"
        ElseIf radVisa.Checked = True Then
            strPaymentMethod = "VISA"
        End If

        Return strPaymentMethod
    End Function

    ''' <summary>
    ''' With no As clause the result is an Object. It holds the summed labor hours, or 0 when the
    ''' order has no items, the sum is null, or the query fails and is logged.
    ''' </summary>
    Private Function GetTotalLaborHours(ByVal OrderID As Integer)

        strSQL = "select sum(LaborHours) as TotalLaborHours " &
            "from OrdersItems " &
            "where OrderID=" & OrderID

        Dim ds As DataSet
        Dim dRow As DataRow
        Dim GetData As renveNix.GetData
        Dim ErrorLogging As renveNix.ErrorLogging
        Dim strProgramName As String

        Dim objHours As Object = 0
        Try

            GetData = New renveNix.GetData(PublicVars.PublicConnectionString)
            ds = New DataSet
            ds = GetData.ReadData(strSQL)
            For Each dRow In ds.Tables(0).Rows
                If IsDBNull(dRow("TotalLaborHours")) = False Then
                    objHours = dRow("TotalLaborHours")
                End If
            Next
        Catch ex As Exception
            ErrorLogging = New renveNix.ErrorLogging
            strProgramName = Reflection.Assembly.GetExecutingAssembly.GetName.Name
            ErrorLogging.LogError(strProgramName, System.Reflection.MethodInfo.GetCurrentMethod.Name, ex.Message)
        End Try
        Return objHours
    End Function

    ''' <summary>
    ''' Maps the checked radio button to a payment type and card type. For example Visa gives
    ''' "Credit"/"Visa", and Cash or Check give card type "None". If nothing is checked, the load
    ''' defaults of "Cash" and "" remain.
    ''' </summary>
    Private Sub GetPaymentType()
        If radCash.Checked = True Then
            strPaymentType = "Cash"
            strCreditCardType = "None"
        ElseIf radAmex.Checked = True Then
            strPaymentType = "Credit"
            strCreditCardType = "Amex"
        ElseIf radMasterCard.Checked = True Then
            strPaymentType = "Credit"
            strCreditCardType = "MasterCard"
        ElseIf radCheck.Checked = True Then
            strPaymentType = "Check"
            strCreditCardType = "None"
        ElseIf radDiscover.Checked = True Then
            strPaymentType = "Credit"
            strCreditCardType = "Discover"
        ElseIf radVisa.Checked = True Then
            strPaymentType = "Credit"
            strCreditCardType = "Visa"
        ElseIf radOther.Checked = True Then
            strPaymentType = "Other"
            strCreditCardType = "None"
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Selects the order's labor items whose item code matches a row in ItemsMain, and calls
    ''' ProcessMaintenance once per match, passing the ItemsMain ID.
    ''' </summary>
    Private Sub ProcessMaintenance()
        'query to select orderitems values----------------------------------------------------------------

        Dim MaintenanceScheduling As New renveNix.MaintenanceScheduling(PublicVars.PublicConnectionString)

        strSQL = "select OrdersItems.ID, "
        strSQL = strSQL & "OrdersItems.ItemCode AS OrdersItemsID, "
        strSQL = strSQL & "ItemsMain.ID as ItemsMainID "
        strSQL = strSQL & "FROM "
        strSQL = strSQL & "OrdersItems "
        strSQL = strSQL & "INNER JOIN "
        strSQL = strSQL & "ItemsMain "
        strSQL = strSQL & "ON "
        strSQL = strSQL & "OrdersItems.ItemCode = ItemsMain.ItemCode "
        strSQL = strSQL & "WHERE "
        strSQL = strSQL & "OrdersItems.OrderID=" & frmMain.intOrderID & " "
        strSQL = strSQL & "AND "
        ' The enum member is concatenated as its numeric value.
        strSQL = strSQL & "OrdersItems.ItemType=" & renveNix.Enums.ItemTypes.Labor & ""


        Try
            Dim GetData As New renveNix.GetData(PublicVars.PublicConnectionString)
            Dim DS As New DataSet
            Dim dRow As DataRow

            DS = GetData.ReadData(strSQL)
            For Each dRow In DS.Tables(0).Rows

                ' EquipmentID comes from ReadData, and the current mileage is read again from the
                ' order for each item.
                MaintenanceScheduling.ProcessMaintenance(EquipmentID, MaintenanceScheduling.GetCurrentMileageFromOrder(frmMain.intOrderID), dRow("ItemsMainID"), frmMain.intOrderID)

            Next

        Catch ex As Exception
            ' Errors are only logged. The click handler goes on to write the sale and close the
            ' order.
            Dim strAppName As String
            Dim ErrorLogging As New renveNix.ErrorLogging()
            strAppName = Reflection.Assembly.GetExecutingAssembly.GetName.Name
            ErrorLogging.LogError(strAppName, System.Reflection.MethodInfo.GetCurrentMethod.Name, ex.Message)

        End Try

    End Sub

End Class
