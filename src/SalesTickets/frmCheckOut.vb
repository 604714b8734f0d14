''' <summary>
''' Runs the checkout dialog for the order whose ID is in frmMain.intOrderID: it loads the order's
''' totals and employees, takes cash, check, card and tip amounts, and on payment records the sale
''' and closes the ticket. Amounts are keyed as cents into txtCash, txtCheck, txtCreditCard and
''' txtTipAmt, and each TextChanged handler mirrors them as dollars into the matching "2" box, which
''' CalculateAmountPaid and CalculateChangeDue read. Payment runs as a fixed chain: validation,
''' WriteSalesInvoiceTransaction (sales, sales items, invoice and transaction rows), ProcessTips,
''' CloseOrder, then a modal receipt, after which frmMain.intOrderID is reset to 0. Steps pass state
''' through form fields such as booPassValidations, the payment amounts and the company and customer
''' strings, so the Get helpers must run before the writes that read them. Closing the form by any
''' route refreshes frmMain's grid and calls ClosedOrderEnableDisable(False) on any open frmMod.
''' </summary>
Public Class frmCheckOut

#Region "    properties "

    Private FormattingProcs As New renveNix.FormattingProcs
    Private dblAmountTendered As Double
    ''' <summary>
    ''' Set True by Validations before each payment attempt and cleared by the Catch in
    ''' WriteSalesInvoiceTransaction; the click handler checks it after the write, so a failed write
    ''' keeps the ticket open.
    ''' </summary>
    Private booPassValidations As Boolean
    Private booPassAmtTenderedValidation As Boolean
    Private booPurchasedGiftCert As Boolean
    Private dblSalesTotalSalesPrice As Double
    Private dblSalesTotalTaxCharged As Double
    Private dblSalesGrossProfit As Double
    Private dblSalesNetProfit As Double
    Private dblSalesTotalPrice As Double
    Private dblLaborHours As Double
    Private dblSalesCostPerItem As Double
    Private dblSalesPricePerItem As Double
    Private dblSalesTotalCost As Double
    Private dblSalesTotalTax1Charged As Double
    Private dblSalesTotalTax2Charged As Double
    Private intSalesQtySold As Integer
    Private intEmployee1ID As Integer
    Private intEmployee2ID As Integer
    Private intQty As Integer
    Private intEstimatesInvoicesID As Integer
    Private intSalesID As Integer
    Private strzzz As String
    Private strSalesProductName As String
    Private strItemCode As String
    ''' <summary>
    ''' Set to "Cash" on load and passed as the sale's PaymentType, however the amounts are split
    ''' across cash, check and card.
    ''' </summary>
    Private strPaymentType As String
    Private strTax1Name As String
    Private strTax2Name As String
    Private strBusinessName As String
    Private strBusinessStreet As String
    Private strBusinessCityStatePostalCode As String
    Private strBusinessPhoneFax As String
    Private strBusinessEmailAddress As String
    Private strBusinessWebsite As String
    Private strDocumentPrintType As String
    Private strSQL As String
    Private strCustomerStreet As String
    Private strCustomerCityStatePostalCode As String
    Private strVIN As String
    Private strYearMakeModel As String
    Private strLicense As String
    Private strPaymentMethod As String
    Private strCreditCardType As String
    Private dblCostPerItem As Double
    Private dblSalesPricePerIteem As Double
    Private dblTotalCost As Double
    Private dblTotalSalesPrice As Double
    Private dblTotalTax1Charged As Double
    Private dblTotalTax2Charged As Double
    ''' <summary>
    ''' The three payment amounts are filled by GetPaymentAmounts just before the sale row is
    ''' written and are stored as that sale's card, cash and check amounts.
    ''' </summary>
    Private dblCreditCardAmount As Double
    Private dblCashAmount As Double
    Private dblCheckAmount As Double
    Private intForAward As Integer
    Private intPointsAwardedThisTransaction As Integer
    ''' <summary>
    ''' True when the order has a second employee (Employee2ID &gt; 0); it makes ProcessTips split
    ''' the tip and write a second tips row.
    ''' </summary>
    Dim booEmployeeSplit As Boolean
    Public strTypeOfPayment As String
    Private DBGetSetCommon As New renveNix.DBGetSetCommon(PublicVars.PublicConnectionString)
    ''' <summary>
    ''' Load calls GetInfo on this reader first, so GetCompanyInfo later reads populated tax names
    ''' and business details.
    ''' </summary>
    Dim DBGetSetSettings As New renveNix.DBGetSetSettings(PublicVars.PublicConnectionString)
#End Region

#Region "    procedures "

    Private Sub frmCheckOut_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        DBGetSetSettings.GetInfo()
        Text = "Check Out"

        CancelButton = btnClose

        strCreditCardType = ""
        strPaymentType = "Cash"
        ' Reset before ReadData, which sets it only when a second employee is found.
        booEmployeeSplit = False

        PopulateCombos()

        ReadData()
        ' Runs after the data is loaded; any error inside is swallowed, so the form still opens.
        SetFormProperties()


    End Sub
    Private Sub SetFormProperties()
        Try
            Me.StartPosition = FormStartPosition.CenterScreen
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.BackColor = Color.White
            Me.FormBorderStyle = FormBorderStyle.FixedSingle
            ' The icon path is relative, so it resolves against the current directory; being set
            ' last, a failed load leaves the earlier properties applied and the empty Catch
            ' ignores the error.
            Me.Icon = New Icon(PublicVars.PublicAppInitials & ".ico")
        Catch ex As Exception

        End Try
    End Sub
    Private Sub Validations()
        ' Always passes; resetting the flag here matters because a failed write clears it and form
        ' fields persist between clicks.
        booPassValidations = True
    End Sub
    Private Sub btnProcessPayment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProcessPayment.Click


        booPurchasedGiftCert = False

        Validations()
        If booPassValidations = False Then Exit Sub

        ' Blocks payment when the amount paid is below the amount due; an overpayment passes and
        ' shows as change.
        ValidateAmountTendered()
        If booPassAmtTenderedValidation = False Then Exit Sub

        ' Failures inside are caught and logged, and clear booPassValidations so the ticket is
        ' not closed and no receipt is shown if a write throws.
        WriteSalesInvoiceTransaction()
        If booPassValidations = False Then
            MsgBox("The payment could not be recorded.", MsgBoxStyle.Information)
            Exit Sub
        End If

        ' Reached only after the sale records were written without an exception being caught.
        ProcessTips()

        CloseOrder()

        strDocumentPrintType = "invoice"

        ' The receipt is built from frmMain.intOrderID, so the ID is cleared only after this modal
        ' dialog returns.
        Dim frmReports As New Reports.PaymentReceipt(PublicVars.PublicConnectionString, PublicVars.PublicAppInitials, frmMain.intOrderID)
        frmReports.ShowDialog()

        frmMain.intOrderID = 0
        ClearFields()
        ' Closing raises FormClosing, which refreshes the main form's grid.
        Me.Close()
    End Sub
    Private Sub ValidateAmountTendered()
        Dim dblAmountTendered As Double
        booPassAmtTenderedValidation = True

        ' Both values are read back from formatted display text with Val; e.g. due 25.00 with
        ' 20.00 paid fails, while 25.00 paid passes because equality is allowed.
        dblAmountTendered = Val(txtDispAmtPaid.Text)

        If dblAmountTendered < Val(txtDispSalesTotal.Text) Then
            booPassAmtTenderedValidation = False
            MsgBox("Amount tendered must be greater than or equal to Amt Due.", MsgBoxStyle.Information)
            Exit Sub
        End If
    End Sub
    Private Sub CalculateChangeDue()

        ' The result is paid minus due: due 25.00 with 30.00 cash gives 25 - 30 = -5, negated to
        ' 5.00; an underpayment gives a negative value that the check below turns into 0.00.
        txtDispChangeDue.Text = CType((Val(txtDispSalesTotal.Text) - (Val(txtCash2.Text) + Val(txtCheck2.Text) + Val(txtCreditCard2.Text))), String)
        txtDispChangeDue.Text = CStr(Val(txtDispChangeDue.Text) * -1)
        txtDispChangeDue.Text = CStr(FormattingProcs.FormatNumber2(CDbl(txtDispChangeDue.Text)))

        If Val(txtDispChangeDue.Text) < 0 Then txtDispChangeDue.Text = CStr(FormattingProcs.FormatNumber2(0))

    End Sub
    Private Sub frmOrdersPayInvoice_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed

    End Sub
    Private Sub frmCheckOut_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Runs on every close, including Cancel or btnClose without payment, so the main grid and
        ' frmMod controls are refreshed either way.
        For Each f As Form In Application.OpenForms
            If TypeOf f Is frmMod Then CType(f, frmMod).ClosedOrderEnableDisable(False)
            If TypeOf f Is frmMain Then CType(f, frmMain).FillDataGrid()
        Next
    End Sub
    Private Sub ReadData()

        Dim DBA As New DBGetSet(PublicVars.PublicConnectionString)

        DBA.GetInfoByID(frmMain.intOrderID)
        ' Subtotal is the stored total less both taxes, e.g. a total of 108.00 with taxes of 5.00
        ' and 3.00 shows 100.00.
        txtDispSubTotal.Text = CStr(FormattingProcs.FormatNumber2(DBA.TotalTotal - (DBA.TotalTax1 + DBA.TotalTax2)))
        txtDispTax1.Text = CStr(FormattingProcs.FormatNumber2(DBA.TotalTax1))
        txtDispTax2.Text = CStr(FormattingProcs.FormatNumber2(DBA.TotalTax2))
        txtDispSalesTotal.Text = CStr(FormattingProcs.FormatNumber2(DBA.TotalTotal))
        ' Paid and change start at zero; the payment-box handlers recompute them as amounts are
        ' keyed.
        txtDispAmtPaid.Text = CStr(FormattingProcs.FormatNumber2(0))
        txtDispChangeDue.Text = CStr(FormattingProcs.FormatNumber2(0))

        intEmployee1ID = DBA.Employee1ID
        intEmployee2ID = DBA.Employee2ID

        If intEmployee2ID > 0 Then booEmployeeSplit = True

    End Sub
    Private Sub GetPaymentAmounts()
        dblCashAmount = 0
        dblCheckAmount = 0
        dblCreditCardAmount = 0

        dblCashAmount = Val(txtCash2.Text)
        dblCheckAmount = Val(txtCheck2.Text)
        dblCreditCardAmount = Val(txtCreditCard2.Text)

        ' Cash alone is recorded as exactly the amount due, so change handed back is not stored;
        ' e.g. due 25.00 with 30.00 cash records 25.00.
        If dblCashAmount <> 0 And dblCheckAmount = 0 And dblCreditCardAmount = 0 Then
            dblCashAmount = Val(txtDispSalesTotal.Text)
        Else
            ' Otherwise cash is what check and card leave of the total, e.g. total 50.00, check
            ' 20.00 and card 10.00 record 20.00 cash whatever the cash box holds. With every box
            ' at zero this branch records the whole total as cash, and if check plus card exceed
            ' the total the cash figure is negative.
            dblCashAmount = Val(txtDispSalesTotal.Text) - (dblCheckAmount + dblCreditCardAmount)
        End If


    End Sub
    Private Sub WriteSalesInvoiceTransaction()

        ' These fill the form fields that the sales and invoice writes below read, so they must
        ' run before the loop.
        GetCompanyInfo()
        GetCustomerInfo()
        GetPaymentAmounts()

        Dim DBIO As New renveNix.DBGetSetCommon(PublicVars.PublicConnectionString)
        Dim DBCust As renveNix.DBGetSetCustomers

        ' The loop writes one full set of records per returned row; with no row nothing is written
        ' and the flag stays True, so the caller still goes on to close the ticket.
        strSQL = "select * from OrdersMain where ID=" & frmMain.intOrderID

        DBCust = New renveNix.DBGetSetCustomers(PublicVars.PublicConnectionString)

        Try
            Dim dtl As renveNix.GetData
            dtl = New renveNix.GetData(PublicVars.PublicConnectionString)
            Dim ds As DataSet
            ds = New DataSet
            ds = dtl.ReadData(strSQL)
            Dim DBa As DBGetSet
            Dim dblTotalLaborAndParts As Double
            Dim dblGrandTotal As Double
            Dim dblTotalCostOfSalesItems As Double
            For Each dr As DataRow In ds.Tables(0).Rows

                DBa = New DBGetSet(PublicVars.PublicConnectionString)
                DBa.GetInfoByID(frmMain.intOrderID)
                ' Labor plus parts is the pre-tax amount: labor 60 and parts 40 with taxes 5 and 3
                ' give 100 pre-tax and 108 grand total, and subtracting the taxes back out gives
                ' 100 again for dblTotalCostOfSalesItems.
                dblTotalLaborAndParts = DBa.TotalLabor + DBa.TotalParts
                dblGrandTotal = dblTotalLaborAndParts + DBa.TotalTax1 + DBa.TotalTax2
                dblTotalCostOfSalesItems = dblGrandTotal - (DBa.TotalTax1 + DBa.TotalTax2)

                DBIO.DeleteBlankRecords("SalesMain", "PaymentType", PublicVars.PublicLoginID)
                ' The SalesMain ID obtained here keys the sale row written next and the sales
                ' items that WriteSalesItems links to it.
                intSalesID = CInt(DBIO.GetMainID("SalesMain", "Comments", PublicVars.PublicLoginID))

                ' A report number is drawn and incremented once per row processed, and is kept on
                ' frmMain.
                frmMain.intReportNumber = DBGetSetSettings.GetOrderNumberAndIncrement(renveNix.Enums.OrderReportTypes.SalesTicket)
                'write a sales record
                Dim saleDB As New renveNix.DBGetSetSales(PublicVars.PublicConnectionString)
                saleDB.WriteSalesMain(frmMain.intCustomerID, frmMain.intOrderID, renveNix.Enums.TransactionTypes.SalesTicket, intEmployee1ID, intEmployee2ID, 0, 0, Val("" & dr.Item("TotalCost")), strPaymentType, Val("" & dr.Item("TotalTax1")), Val("" & dr.Item("TotalTax2")), dblTotalLaborAndParts, dblGrandTotal, strCreditCardType, dblCreditCardAmount, dblCashAmount, dblCheckAmount, dblTotalCostOfSalesItems, 0, "", 0, 0, intSalesID)

                'PURCHASED ITEMS For Order
                DBa.WriteSalesItems(frmMain.intOrderID, intSalesID)

                ' Insert new record into EstimatesInvoicesMain table
                intEstimatesInvoicesID = CInt(DBIO.GetMainID("EstimatesInvoicesMain", "BusinessName", PublicVars.PublicLoginID))

                ' The invoice's customer name comes from this row's CustomerID, while its street
                ' and city line were read earlier by GetCustomerInfo from frmMain.intCustomerID.
                DBCust.GetInfo(CInt(Val("" & dr.Item("CustomerID"))))
                DBa.WriteInvoiceMain(intEstimatesInvoicesID, CInt(dr.Item("ID")), CInt(Val("" & dr.Item("OrderNumber"))), renveNix.Enums.OrderTypes.SalesTicket, CInt(Val("" & dr.Item("CustomerID"))), DBCust.FullName, strCustomerStreet, strCustomerCityStatePostalCode, strYearMakeModel, strVIN, strLicense, strTax1Name, strTax2Name, strBusinessName, strBusinessStreet, strBusinessCityStatePostalCode, strBusinessPhoneFax, strBusinessEmailAddress, strBusinessWebsite, Val("" & dr.Item("TotalLabor")), Val("" & dr.Item("TotalParts")), Val("" & dr.Item("TotalTax1")), Val("" & dr.Item("TotalTax2")), dblGrandTotal)


                Dim DBTrans As New renveNix.DBGetSetTransactions(PublicVars.PublicConnectionString)
                ' The ledger transaction carries the pre-tax amount and both taxes separately,
                ' stamped with the current time and login.
                DBTrans.ProcessTransaction(Date.Now, frmMain.intOrderID, renveNix.Enums.TransactionTypes.SalesTicket, dblTotalLaborAndParts, Val("" & dr.Item("TotalTax1")), Val("" & dr.Item("TotalTax2")), PublicVars.PublicLoginID)

            Next
        Catch ex As Exception
            ' Errors are logged with the assembly and method name and not rethrown; the caller
            ' sees the failure through booPassValidations.
            booPassValidations = False
            ' Rows already written in this loop before the exception remain; nothing here undoes
            ' them.
            Dim objErr As New renveNix.ErrorLogging
            Dim AssyName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim mthName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            objErr.LogError(AssyName, mthName, ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Overwrites every listed column of the existing SalesMain row whose ID is salesID, so that
    ''' row must already exist, and DateOfSale is always set to now. Text values have single quotes
    ''' doubled, while numbers are appended through VB's culture-dependent string conversion.
    ''' RunQuery receives "TypeName:MethodName" as a label.
    ''' </summary>
    Sub WriteSalesMain(ByVal customerID As Int32, ByVal orderID As Int32, ByVal transactionType As Int32, ByVal employeeID1 As Int32, ByVal employeeID2 As Int32, ByVal equipmentID As Int32, ByVal totalLaborHours As Double, ByVal totalCost As Double, ByVal paymentType As String, ByVal totalTax1 As Double, ByVal totalTax2 As Double, ByVal totalAmount As Double, ByVal totalAmountWithTax As Double, ByVal creditCardType As String, ByVal creditCardAmount As Double, ByVal cashAmount As Double, ByVal checkAmount As Double, ByVal grossProfit As Double, ByVal netProfit As Double, ByVal comments As String, ByVal employee1Commission As Double, ByVal employee2Commission As Double, ByVal salesID As Int32)

        Dim objWriteSql As renveNix.RunSql
        Dim tdate As New renveNix.TranslateDates
        Dim strSQL As String
        strSQL = "Update SalesMain SET "
        strSQL = strSQL & "DateOfSale='" & tdate.MakeUSDateLongDate(Convert.ToString(DateTime.Now)) & "', "
        strSQL = strSQL & "CustomerID=" & customerID & ", "
        strSQL = strSQL & "OrderID=" & orderID & ", "
        strSQL = strSQL & "TransactionType=" & transactionType & ", "
        strSQL = strSQL & "EmployeeID1=" & employeeID1 & ", "
        strSQL = strSQL & "EmployeeID2=" & employeeID2 & ", "
        strSQL = strSQL & "EquipmentID=" & equipmentID & ", "
        strSQL = strSQL & "TotalLaborHours=" & totalLaborHours & ", "
        strSQL = strSQL & "TotalCost=" & totalCost & ", "
        strSQL = strSQL & "PaymentType='" & Replace(paymentType, "'", "''") & "', "
        strSQL = strSQL & "TotalTax1=" & totalTax1 & ", "
        strSQL = strSQL & "TotalTax2=" & totalTax2 & ", "
        strSQL = strSQL & "TotalAmount=" & totalAmount & ", "
        strSQL = strSQL & "TotalAmountWithTax=" & totalAmountWithTax & ", "
        strSQL = strSQL & "CreditCardType='" & Replace(creditCardType, "'", "''") & "', "
        strSQL = strSQL & "CreditCardAmount=" & creditCardAmount & ", "
        strSQL = strSQL & "CashAmount=" & cashAmount & ", "
        strSQL = strSQL & "CheckAmount=" & checkAmount & ", "
        strSQL = strSQL & "GrossProfit=" & grossProfit & ", "
        strSQL = strSQL & "NetProfit=" & netProfit & ", "
        strSQL = strSQL & "Comments='" & Replace(comments, "'", "''") & "',"
        strSQL = strSQL & "Employee1Commission=" & employee1Commission & ","
        strSQL = strSQL & "Employee2Commission=" & employee2Commission & " "
        strSQL = strSQL & "where ID=" & salesID
        objWriteSql = New renveNix.RunSql(PublicVars.PublicConnectionString)
        objWriteSql.RunQuery(strSQL, System.Reflection.MethodInfo.GetCurrentMethod.DeclaringType.Name & ":" & System.Reflection.MethodBase.GetCurrentMethod().Name)
    End Sub
    Private Sub GetCompanyInfo()

        ' Reads the settings loaded in frmCheckOut_Load; phone and fax share one line separated by
        ' a space, and the address line is built as "City, State PostalCode".
        strTax1Name = DBGetSetSettings.Tax1Name
        strTax2Name = DBGetSetSettings.Tax2Name
        strBusinessName = DBGetSetSettings.BusinessName
        strBusinessStreet = DBGetSetSettings.Street
        strBusinessPhoneFax = DBGetSetSettings.Phone & " " & DBGetSetSettings.Fax
        strBusinessCityStatePostalCode = DBGetSetSettings.City & ", " & DBGetSetSettings.State & " " & DBGetSetSettings.PostalCode

    End Sub
    Private Sub GetCustomerInfo()
        Dim DB As New renveNix.DBGetSetCustomers(PublicVars.PublicConnectionString)

        ' The address comes from the customer held on frmMain, not from the order row.
        DB.GetInfo(frmMain.intCustomerID)

        strCustomerStreet = DB.Street
        strCustomerCityStatePostalCode = DB.City & ", " & DB.State & " " & DB.PostalCode

    End Sub
    Private Sub UpdateDeposits()
        Dim DBa As New renveNix.OrderDeposits
        DBa.SetAppliedToBill(frmMain.intOrderID, PublicVars.PublicConnectionString)
    End Sub
    Private Sub CloseOrder()

        Dim DB As New DBGetSet(PublicVars.PublicConnectionString)
        ' Reached only when the sale was recorded, so a failed write leaves the ticket open for
        ' another attempt.
        DB.CloseSalesTicket(frmMain.intOrderID)
    End Sub
    Private Sub ClearFields()
        txtDispSubTotal.Text = CStr(0)
        txtDispTax1.Text = CStr(0)
        txtDispTax2.Text = CStr(0)
        txtDispSalesTotal.Text = CStr(0)
        txtDispAmtPaid.Text = ""
        txtDispChangeDue.Text = ""
        ' Clearing the tip box raises txtTipAmt_TextChanged, which turns the empty text into 0
        ' through Val and recomputes txtTipAmt2.
        txtTipAmt.Text = ""

        txtCash2.Text = CStr(0)
        txtCheck2.Text = CStr(0)
        txtCreditCard2.Text = CStr(0)

        chkPrintSalesTicket.Checked = False


        ' Setting the keyed boxes raises their TextChanged handlers, which recompute the dollar
        ' boxes and the paid and change displays.
        txtCash.Text = CStr(0)
        txtCheck.Text = CStr(0)
        txtCreditCard.Text = CStr(0)
    End Sub
    Private Function GetPaymentMethod() As Object
        Return ""
    End Function
    Private Sub GetPaymentType()

    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    Private Sub txtCheckAmt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub txtTipAmt_LostFocus1(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTipAmt.LostFocus
        ' Setting the text raises txtTipAmt_TextChanged, which passes it through Val again and
        ' recomputes txtTipAmt2.
        txtTipAmt.Text = CStr(FormattingProcs.FormatNumber2((Val(txtTipAmt.Text))))
        CalculateAmountPaid()
        CalculateChangeDue()
    End Sub
    Private Sub txtTipAmt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTipAmt.TextChanged
        Dim FormattingProcs As New renveNix.FormattingProcs
        ' Like the payment boxes, typed digits count as cents: 500 becomes 5.00 in txtTipAmt2. The
        ' tip is not part of the paid or change totals recalculated below.
        txtTipAmt.Text = CStr((Val(txtTipAmt.Text)))
        txtTipAmt2.Text = CStr(FormattingProcs.FormatNumber2(Val(txtTipAmt.Text) * 0.01))
        CalculateAmountPaid()
        CalculateChangeDue()
    End Sub
    Private Sub CalculateAmountPaid()
        ' Sums only the three dollar boxes, e.g. 20.00 cash plus 5.50 card shows 25.50; the tip is
        ' excluded.
        txtDispAmtPaid.Text = CStr(FormattingProcs.FormatNumber2(Val(txtCash2.Text) + Val(txtCheck2.Text) + Val(txtCreditCard2.Text)))
    End Sub
    Private Sub PopulateCombos()

    End Sub
    Private Sub OpenTheDrawer()

    End Sub
    Private Sub GetHandle()

    End Sub
    Private Sub txtCreditCardAmt_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        CalculateAmountPaid()
        CalculateChangeDue()
    End Sub
    Private Sub btnTouchPad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTouchPad.Click
        Dim frmTouchPad As New frmTouchPad
        ' Shown modally; this form reads nothing back from it.
        frmTouchPad.ShowDialog()
    End Sub
    Private Sub txtAmtTendered_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)


    End Sub
    Private Sub btnOpenCashDrawer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub grpProcessCreditCard_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub GroupBox3_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grpTotals.Enter

    End Sub
    Private Sub btnSplit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub txtCash_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCash.TextChanged
        ' Passing the text through Val drops leading zeros and trailing non-numeric characters;
        ' assigning the text re-raises this handler only when it actually differs, so it settles
        ' after one extra pass.
        txtCash.Text = CStr(Val(txtCash.Text))
        ' Digits are taken as cents: keying 1, 2, 5, 0 leaves txtCash at 1250 and txtCash2 at
        ' 12.50.
        txtCash2.Text = CStr(FormattingProcs.FormatNumber2(Val(txtCash.Text) * 0.01))
        CalculateAmountPaid()
        CalculateChangeDue()
    End Sub
    Private Sub txtCheck_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCheck.TextChanged
        txtCheck.Text = CStr(Val(txtCheck.Text))
        ' Same cents rule as cash: 2000 in txtCheck shows 20.00 in txtCheck2.
        txtCheck2.Text = CStr(FormattingProcs.FormatNumber2(Val(txtCheck.Text) * 0.01))
        CalculateAmountPaid()
        CalculateChangeDue()
    End Sub
    Private Sub txtCreditCard_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCreditCard.TextChanged
        txtCreditCard.Text = CStr(Val(txtCreditCard.Text))
        ' Same cents rule as cash, feeding txtCreditCard2 and the paid total.
        txtCreditCard2.Text = CStr(FormattingProcs.FormatNumber2(Val(txtCreditCard.Text) * 0.01))
        CalculateAmountPaid()
        CalculateChangeDue()
    End Sub
    Private Sub ProcessTips()

        ' An empty, zero or negative tip writes no rows.
        If Val(txtTipAmt.Text) <= 0 Then Exit Sub

        Dim dblTip1 As Double

        If booEmployeeSplit = False Then
            dblTip1 = Val(txtTipAmt2.Text)
        Else
            ' A split gives the first employee half of txtTipAmt's value, rounded by Math.Round's
            ' default to-even rule, and the second row takes the remainder, so the two rows always
            ' add up to that value: 5 gives 2 and 3, and 7 gives 4 and 3.
            dblTip1 = System.Math.Round(Val(txtTipAmt.Text) / 2)
        End If

        Dim SQL1 As renveNix.RunSql

        Dim tdate As New renveNix.TranslateDates
        strSQL = "Insert into TipsMain ("
        strSQL = strSQL & "DatePurchased,"
        strSQL = strSQL & "TicketsMainID,"
        strSQL = strSQL & "EmployeeID,"
        strSQL = strSQL & "CustomerID,"
        strSQL = strSQL & "Amount"
        strSQL = strSQL & ") Values ( "
        ' Each row stores today's date, the order ID, one employee, the customer from frmMain and
        ' the amount; the amount is written with the invariant culture, so its decimal separator
        ' is a period on any locale.
        strSQL = strSQL & "'" & tdate.MakeUSDate(System.DateTime.Today.ToShortDateString) & "',"
        strSQL = strSQL & "" & CStr(frmMain.intOrderID) & ","
        strSQL = strSQL & "" & CStr(intEmployee1ID) & ","
        strSQL = strSQL & "" & frmMain.intCustomerID & ","
        strSQL = strSQL & "" & dblTip1.ToString(System.Globalization.CultureInfo.InvariantCulture) & ""
        strSQL = strSQL & ")"

        SQL1 = New renveNix.RunSql(PublicVars.PublicConnectionString)
        SQL1.RunQuery(strSQL, System.Reflection.MethodInfo.GetCurrentMethod.DeclaringType.Name & ":" & System.Reflection.MethodBase.GetCurrentMethod().Name)

        'if employees are split for this transaction, and Employee2 exists, write a separate tips record for Employee 2

        Dim dblTip2 As Double
        If booEmployeeSplit = True Then

            dblTip2 = Val(txtTipAmt.Text) - dblTip1

            strSQL = "Insert into TipsMain ("
            strSQL = strSQL & "DatePurchased,"
            strSQL = strSQL & "TicketsMainID,"
            strSQL = strSQL & "EmployeeID,"
            strSQL = strSQL & "CustomerID,"
            strSQL = strSQL & "Amount"
            strSQL = strSQL & ") Values ( "
            strSQL = strSQL & "'" & tdate.MakeUSDate(System.DateTime.Today.ToShortDateString) & "',"
            strSQL = strSQL & "" & CStr(frmMain.intOrderID) & ","
            strSQL = strSQL & "" & CStr(intEmployee2ID) & ","
            strSQL = strSQL & "" & frmMain.intCustomerID & ","
            strSQL = strSQL & "" & dblTip2.ToString(System.Globalization.CultureInfo.InvariantCulture) & ""
            strSQL = strSQL & ")"

            SQL1.RunQuery(strSQL, System.Reflection.MethodInfo.GetCurrentMethod.DeclaringType.Name & ":" & System.Reflection.MethodBase.GetCurrentMethod().Name)

        End If

    End Sub
    Private Sub txtTipAmt_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTipAmt.Leave
        Dim f1 As New renveNix.FormattingProcs
        ' Fires alongside the LostFocus handler; the formatted text is again passed through Val by
        ' txtTipAmt_TextChanged.
        txtTipAmt.Text = CStr(f1.FormatNumber2(CDbl(txtTipAmt.Text)))
    End Sub

#End Region

End Class
