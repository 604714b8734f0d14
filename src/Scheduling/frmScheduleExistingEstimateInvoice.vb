''' <summary>
''' Lets the user pick an estimate or invoice whose Scheduled flag is null or false, plus a
''' duration, then gathers that order's customer, vehicle and first five labor items into form
''' fields. Load sets the type to estimates and fills both combos, and the radio button later
''' switches the type, relabels the list and refills it. Choosing an order stores its ID in
''' intRepairOrderID. The save button checks that ID, then GetInfoFromRepairOrder loads the order
''' row and calls GetRepairOrderServices to fill the five service slots. A duration choice goes to
''' frmMainPage1.intDurationAdd as soon as it changes.
''' </summary>
Public Class frmScheduleExistingEstimateInvoice
    ''' <summary>
    ''' ID of the chosen order, where 0 means none is chosen; set by the order combo and reset to 0
    ''' when the order type changes.
    ''' </summary>
    Dim intRepairOrderID As Integer
    Dim intCustomerIDFromRepairOrder As Integer
    Dim strCustomerNameFromRepairOrder As String
    ''' <summary>
    ''' Service slots filled in row order by GetRepairOrderServices; slots that no row reaches keep
    ''' whatever they held before.
    ''' </summary>
    Dim intService1ID As Integer
    Dim intService2ID As Integer
    Dim intService3ID As Integer
    Dim intService4ID As Integer
    Dim intService5ID As Integer
    Dim intVehicleID As Integer

    Dim strService1Name As String
    Dim strService2Name As String
    Dim strService3Name As String
    Dim strService4Name As String
    Dim strService5Name As String

    ''' <summary>
    ''' Holds an OrderTypes value that drives both the PopulateCombos query and the SetLabel
    ''' caption.
    ''' </summary>
    Dim OrderType As Integer

    Private Sub frmScheduleExistingEstimateInvoice_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.CancelButton = btnClose
        OrderType = renveNix.Enums.OrderTypes.Estimate '5=estimates; 10=invoices

        PopulateCombos()

        SetFormProperties()
    End Sub

    Private Sub PopulateCombos()
        Dim intW As Integer
        Dim strSelect As String

        ' The order type is joined into the SQL text as its numeric value.
        strSelect = "select * from OrdersMain where OrderType=" & OrderType

        ' Cleared first so switching order type replaces the list instead of appending to it.
        cmbUnscheduledRepairOrders.Items.Clear()

        'Populate combo for Scheduled or Unscheduled Repair Orders
        Try
            Dim res As DataSet
            Dim DB As New renveNix.GetData(PublicConnectionString)

            res = New DataSet
            res = DB.ReadData(strSelect)

            ' Each listed order becomes a VDPair whose value is the row ID and whose text reads
            ' like "#1001/customer/year make model"; rows with Scheduled true get neither add.
            For Each r As DataRow In res.Tables(0).Rows
                If IsDBNull(r("Scheduled")) Then
                    cmbUnscheduledRepairOrders.Items.Add(New VDPair(r("ID"), "#" & r("OrderNumber") & "/" & r("CustomerName") & "/" & r("YearMakeModel")))
                End If

                ' A null Scheduled is handled above and skipped here, so no row is added twice.
                If Not IsDBNull(r("Scheduled")) AndAlso Not CBool(r("Scheduled")) Then
                    cmbUnscheduledRepairOrders.Items.Add(New VDPair(r("ID"), "#" & r("OrderNumber") & "/" & r("CustomerName") & "/" & r("YearMakeModel")))
                End If
            Next
        Catch ex As Exception
            ' A failed read is logged with the assembly name, method name and message, and the
            ' combo keeps any rows added before the failure.
            Dim strModule As String
            Dim errlog As New renveNix.ErrorLogging

            strModule = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name  'get the dll assembly component name
            errlog.LogError(strModule, System.Reflection.MethodBase.GetCurrentMethod.Name, ex.Message)
        End Try


        'Populate cmbDuration

        cmbDuration.Items.Clear()
        ' 32 entries, 15 through 480 minutes, so quarter hours up to eight hours.
        For intW = 15 To 480 Step 15
            cmbDuration.Items.Add(intW)
        Next

        SetFormProperties()
    End Sub

    Private Sub SetFormProperties()
        Try
            Me.StartPosition = FormStartPosition.CenterScreen
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.BackColor = Color.White
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            ' The icon file name is built from PublicAppInitials; if loading it throws, the empty
            ' catch leaves the properties set above in place.
            Me.Icon = New Drawing.Icon(PublicAppInitials & ".ico")
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnSaveAndClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveAndClose.Click
        Dim strSearchString As String
        Dim strApptID As String
        Dim strNote As Object

        ' The only check is that an order was chosen from the combo.
        If PassValidations() = False Then
            Exit Sub
        End If

        ' Refreshes the customer, vehicle and service fields from the database for the chosen
        ' order.
        GetInfoFromRepairOrder(intRepairOrderID)

        Dim objApptProcs As New renveNix.ApptProcs(PublicConnectionString)
        Dim objCom As New renveNix.DBGetSetCommon(PublicConnectionString)

        strNote = objCom.GetMainID("AppointmentsMain", "Notes", PublicLoginID)
        strApptID = objApptProcs.CreateUniqueID(PublicLoginID)

        strSearchString = "update OrdersMain set Scheduled=True where ID=" & intRepairOrderID

        Me.Close()
    End Sub

    Private Sub GetInfoFromRepairOrder(ByVal RepairOrderID As Integer)
        Dim strSelect As String

        ' The ID is joined into the SQL as a number; if no row matches, the loop never runs and
        ' the fields keep their old values.
        strSelect = "select * from OrdersMain where ID=" & RepairOrderID

        Try
            Dim res As DataSet
            Dim DB As New renveNix.GetData(PublicConnectionString)

            res = New DataSet
            res = DB.ReadData(strSelect)

            For Each r As DataRow In res.Tables(0).Rows
                ' Joining "" to the field turns a database null into "", which Val reads as 0.
                intCustomerIDFromRepairOrder = Val("" & r("CustomerID"))
                strCustomerNameFromRepairOrder = "" & r("CustomerName")

                ' Runs inside the row loop, so the services are read once for each matching order
                ' row.
                GetRepairOrderServices(RepairOrderID)

                intVehicleID = Val("" & r("VehicleID"))
            Next
        Catch ex As Exception
            Dim strModule As String
            Dim errlog As New renveNix.ErrorLogging

            strModule = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name  'get the dll assembly component name
            errlog.LogError(strModule, System.Reflection.MethodBase.GetCurrentMethod.Name, ex.Message)
        End Try

    End Sub

    Private Sub GetRepairOrderServices(ByVal RepairOrderID As Integer)
        Dim strSelect As String
        Dim intW As Integer
        Dim objDetItems As New renveNix.DBGetSetItems(PublicConnectionString)

        ' Only labor items, ordered by ID so slot 1 holds the earliest one added.
        strSelect = "select * from OrdersItems where OrderID=" & RepairOrderID & " and ItemType=" & renveNix.Enums.ItemTypes.Labor & " Order by ID"

        intW = 1

        Try
            Dim res As DataSet
            Dim DB As New renveNix.GetData(PublicConnectionString)

            res = New DataSet
            res = DB.ReadData(strSelect)

            For Each r As DataRow In res.Tables(0).Rows
                ' With seven labor rows, rows 1 to 5 fill slots 1 to 5, and rows 6 and 7 match no
                ' Case, so they are passed over while intW keeps counting.
                Select Case intW
                    Case 1
                        ' The stored ID comes from a lookup by item name, not from the OrdersItems
                        ' row.
                        intService1ID = objDetItems.GetIDFromItemName("" & r("ItemName"))
                        strService1Name = "" & r("ItemName")
                    Case 2
                        intService2ID = objDetItems.GetIDFromItemName("" & r("ItemName"))
                        strService2Name = "" & r("ItemName")
                    Case 3
                        intService3ID = objDetItems.GetIDFromItemName("" & r("ItemName"))
                        strService3Name = "" & r("ItemName")
                    Case 4
                        intService4ID = objDetItems.GetIDFromItemName("" & r("ItemName"))
                        strService4Name = "" & r("ItemName")
                    Case 5
                        intService5ID = objDetItems.GetIDFromItemName("" & r("ItemName"))
                        strService5Name = "" & r("ItemName")
                End Select

                intW += 1
            Next
        Catch ex As Exception
            Dim strModule As String
            Dim errlog As New renveNix.ErrorLogging

            strModule = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name  'get the dll assembly component name
            errlog.LogError(strModule, System.Reflection.MethodBase.GetCurrentMethod.Name, ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Returns the category of the last labor row the query yields, or 0 when the order has no
    ''' labor rows or the read fails.
    ''' </summary>
    Private Function GetRepairOrderServiceCategoryID() As Integer
        Dim strSelect As String
        Dim intCatID As Integer

        strSelect = "select * from OrdersItems where ItemType=" & renveNix.Enums.ItemTypes.Labor & " and OrderID=" & intRepairOrderID

        Try
            Dim res As DataSet
            Dim DB As New renveNix.GetData(PublicConnectionString)

            res = New DataSet
            res = DB.ReadData(strSelect)

            If res.Tables(0).Rows.Count > 0 Then
                For Each r As DataRow In res.Tables(0).Rows
                    ' ItemCode goes through Val, so "12AB" becomes 12 and a non-numeric code
                    ' becomes 0.
                    intCatID = GetCategoryID(Val("" & r("ItemCode")))
                Next
            End If

        Catch ex As Exception
            Dim strModule As String
            Dim errlog As New renveNix.ErrorLogging

            strModule = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name  'get the dll assembly component name
            errlog.LogError(strModule, System.Reflection.MethodBase.GetCurrentMethod.Name, ex.Message)
        End Try

        Return intCatID
    End Function

    Private Function GetCategoryID(ByVal LaborItemCode As Integer) As Integer
        Dim strSelect As String
        Dim intCat As Integer

        intCat = 0
        ' The numeric code is quoted so it is compared as text against ItemCode.
        strSelect = "select ID, CategoryID from ItemsMain where ItemCode='" & LaborItemCode & "'"

        Try
            Dim res As DataSet
            Dim DB As New renveNix.GetData(PublicConnectionString)

            res = New DataSet
            res = DB.ReadData(strSelect)

            ' If several items share the code, the last row wins; with none, intCat stays 0.
            For Each r As DataRow In res.Tables(0).Rows
                intCat = Val("" & r("CategoryID"))
            Next

        Catch ex As Exception
            Dim strModule As String
            Dim errlog As New renveNix.ErrorLogging

            strModule = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name  'get the dll assembly component name
            errlog.LogError(strModule, System.Reflection.MethodBase.GetCurrentMethod.Name, ex.Message)
        End Try

        Return intCat
    End Function

    Private Function PassValidations() As Boolean
        Dim blnPass As Boolean

        blnPass = True

        If intRepairOrderID = 0 Then
            blnPass = False
            MsgBox("Please choose a Repair Order.")
        End If

        Return blnPass
    End Function

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub cmbDuration_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbDuration.SelectedIndexChanged
        ' Shows the minutes as hours, for example 90 becomes "1.5 hrs".
        lblDuration.Text = CStr((Val(cmbDuration.Text) / 60)) & " hrs"
        ' Passes the chosen minutes to the main page through its shared field.
        frmMainPage1.intDurationAdd = Val(cmbDuration.Text)
    End Sub

    Private Sub cmbUnscheduledRepairOrders_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbUnscheduledRepairOrders.SelectedIndexChanged
        Try
            ' When nothing is selected, reading Value throws and the catch leaves intRepairOrderID
            ' as it was.
            intRepairOrderID = CType(cmbUnscheduledRepairOrders.SelectedItem, VDPair).Value
        Catch ex As Exception
            'nothing here
        End Try
    End Sub

    Private Sub GetOrderType()
        ' Any state other than estimates being checked counts as invoices.
        If radEstimates.Checked = True Then
            OrderType = renveNix.Enums.OrderTypes.Estimate
        Else
            OrderType = renveNix.Enums.OrderTypes.Invoice
        End If

    End Sub

    Private Sub radEstimates_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radEstimates.CheckedChanged
        ' CheckedChanged fires both when this button is checked and when it is unchecked, so
        ' picking the other radio button also runs this refresh.
        GetOrderType()
        SetLabel()
        ' Reset so an ID from the old list cannot pass validation after the list is rebuilt for
        ' the other type.
        intRepairOrderID = 0
        PopulateCombos()
    End Sub

    Private Sub SetLabel()
        ' Keeps the caption in step with the order type the combo was filled with.
        If OrderType = renveNix.Enums.OrderTypes.Estimate Then
            lblUnscheduledOrders.Text = "Unscheduled Estimates"
        Else
            lblUnscheduledOrders.Text = "Unscheduled Invoices"
        End If

    End Sub
End Class
