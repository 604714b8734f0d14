' Lets the user split an order line's quantity across ten inventory locations, showing each
' location's stock on hand beside a box for the amount taken from it. On load it binds to its
' owner line items form, fills the location captions from settings, and reads on-hand stock for
' the part named in the owner's description box. If the owner is editing an existing line, it
' reloads that line's saved amounts and copies them into shared "previous" fields. Every amount
' edit is rounded to a whole number and the total is recomputed. However the form closes, the
' total goes to the owner's quantity box and the ten amounts go to shared fields on frmLineItems.
Imports renveNix

''' <summary>
''' Form accessible from frmLineItems.  Allows to track which inventory locations
''' are used when inventory is picked for an order.
''' Note:  PartAmt can be associated with each location (for sales/purchase orders)
''' Note:  QtyAmt is quantity in PartAmt
''' </summary>
''' <remarks></remarks>
Public Class frmChooseInventoryLocations

    ''' <summary>
    ''' Query text shared by ReadData and PopulateLocationAmounts; each one overwrites it before
    ''' running its own query.
    ''' </summary>
    Private strSQL As String
    ''' <summary>
    ''' The line items screen that opened this one (its owner), set on load. The namespace-qualified
    ''' Orders.frmLineItems used below names the type, not this field.
    ''' </summary>
    Dim frmLineItems As frmLineItems

    Private Sub frmChooseInventoryLocations_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The form must be shown with a frmLineItems owner. With no owner, the booEditLineItem
        ' check below throws; an owner of another form type fails this conversion.
        frmLineItems = Owner
        ' The order below matters. PopulateLocationAmounts reads the owner's description box, so
        ' the owner must be bound first. ReadData runs last, so its amount writes fire the
        ' rounding and total handlers and the total is correct as soon as the form appears.
        SetFormProperties()
        ' Escape now triggers btnClose, so it goes through the same clear-and-close path as a
        ' click.
        Me.CancelButton = btnClose
        ' CancelButton gives btnClose DialogResult Cancel, with which Mono runs FormClosing before the Click.
        btnClose.DialogResult = DialogResult.None
        GetLabels()
        PopulateLocationAmounts()
        'if editing a line item
        If frmLineItems.booEditLineItem Then
            'populate the form for editing
            ReadData()
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' This runs before Close. FormClosing then fires and writes the ten shared intLocNPartQty
        ' values from the boxes. Closing from the title bar skips this call but still runs
        ' FormClosing.
        frmLineItems.ClearEditLocPartQtyValues()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Set form properties
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SetFormProperties()
        ' Any failure, such as a missing icon file, is swallowed. Properties set before the
        ' failing line stay applied.
        Try
            Me.StartPosition = FormStartPosition.CenterScreen
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.BackColor = Color.White
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle

            ' The icon file name is the application initials plus ".ico", resolved against the
            ' current working directory.
            Me.Icon = New Icon(PublicVars.PublicAppInitials & ".ico")
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' FormClosing runs on every close path, so these hand-backs happen whether the form is closed
    ''' by button, Escape or the window frame.
    ''' </summary>
    Private Sub frmOrdersChooseInventoryLocations_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        'send the total value back to frmLineItems
        frmLineItems.txtQty.Text = Me.txtTotal.Text


        'if this is after editing line item in grid - qty for each loc or parts
        Orders.frmLineItems.intLoc1PartQty = Val(txtPartLoc1QtyAmt.Text)
        ' These are type-level fields reached through Orders.frmLineItems, not through the owner
        ' instance. Val turns "12abc" into 12 and a blank box into 0.
        Orders.frmLineItems.intLoc2PartQty = Val(txtPartLoc2QtyAmt.Text)
        Orders.frmLineItems.intLoc3PartQty = Val(txtPartLoc3QtyAmt.Text)
        Orders.frmLineItems.intLoc4PartQty = Val(txtPartLoc4QtyAmt.Text)
        Orders.frmLineItems.intLoc5PartQty = Val(txtPartLoc5QtyAmt.Text)
        Orders.frmLineItems.intLoc6PartQty = Val(txtPartLoc6QtyAmt.Text)
        Orders.frmLineItems.intLoc7PartQty = Val(txtPartLoc7QtyAmt.Text)
        Orders.frmLineItems.intLoc8PartQty = Val(txtPartLoc8QtyAmt.Text)
        Orders.frmLineItems.intLoc9PartQty = Val(txtPartLoc9QtyAmt.Text)
        Orders.frmLineItems.intLoc10PartQty = Val(txtPartLoc10QtyAmt.Text)
    End Sub

    ''' <summary>
    ''' read data if editing the line item
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ReadData()
        ' The line is found by the ID kept in the shared intLineItemDBID field.
        strSQL = "select * from OrdersItems where ID=" & _
                 Orders.frmLineItems.intLineItemDBID

        Try
            Dim objGetData As New GetData(PublicVars.PublicConnectionString)
            Dim ds As New DataSet
            ds = objGetData.ReadData(strSQL)

            ' Each returned row overwrites the boxes, so the last row wins. With no rows the boxes
            ' keep their current values.
            For Each dr As DataRow In ds.Tables(0).Rows
                ' Prefixing "" turns a DBNull column into "", and Val("") is 0, so a null amount
                ' shows as 0 instead of throwing.
                txtPartLoc1QtyAmt.Text = Val("" & dr("Loc1PartQty"))
                txtPartLoc2QtyAmt.Text = Val("" & dr("Loc2PartQty"))
                txtPartLoc3QtyAmt.Text = Val("" & dr("Loc3PartQty"))
                txtPartLoc4QtyAmt.Text = Val("" & dr("Loc4PartQty"))
                txtPartLoc5QtyAmt.Text = Val("" & dr("Loc5PartQty"))
                txtPartLoc6QtyAmt.Text = Val("" & dr("Loc6PartQty"))
                txtPartLoc7QtyAmt.Text = Val("" & dr("Loc7PartQty"))
                txtPartLoc8QtyAmt.Text = Val("" & dr("Loc8PartQty"))
                txtPartLoc9QtyAmt.Text = Val("" & dr("Loc9PartQty"))
                txtPartLoc10QtyAmt.Text = Val("" & dr("Loc10PartQty"))

                Dim f As New frmLineItems

                ' These record the amounts as first loaded, separately from the values written
                ' back on closing.
                Orders.frmLineItems.intLoc1PartQtyPrevious = Val(txtPartLoc1QtyAmt.Text)
                Orders.frmLineItems.intLoc2PartQtyPrevious = Val(txtPartLoc2QtyAmt.Text)
                Orders.frmLineItems.intLoc3PartQtyPrevious = Val(txtPartLoc3QtyAmt.Text)
                Orders.frmLineItems.intLoc4PartQtyPrevious = Val(txtPartLoc4QtyAmt.Text)
                Orders.frmLineItems.intLoc5PartQtyPrevious = Val(txtPartLoc5QtyAmt.Text)
                Orders.frmLineItems.intLoc6PartQtyPrevious = Val(txtPartLoc6QtyAmt.Text)
                Orders.frmLineItems.intLoc7PartQtyPrevious = Val(txtPartLoc7QtyAmt.Text)
                Orders.frmLineItems.intLoc8PartQtyPrevious = Val(txtPartLoc8QtyAmt.Text)
                Orders.frmLineItems.intLoc9PartQtyPrevious = Val(txtPartLoc9QtyAmt.Text)
                Orders.frmLineItems.intLoc10PartQtyPrevious = Val(txtPartLoc10QtyAmt.Text)

            Next
        Catch ex As Exception
            ' The error is logged with the assembly name, this method's name and the message.
            ' Boxes filled before the failure keep their values.
            Dim el As New ErrorLogging
            Dim strAppName As String = Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim strMethod As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            el.LogError(strAppName, strMethod, ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Get labels from DB and place them on the screen
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub GetLabels()
        ' Captions come from the ten PartLoc settings, so the labels follow whatever names the
        ' locations have been given.
        Dim dbGetSettings As New DBGetSetSettings(PublicVars.PublicConnectionString)
        Me.lblPartLoc1.Text = dbGetSettings.PartLoc1
        Me.lblPartLoc2.Text = dbGetSettings.PartLoc2
        Me.lblPartLoc3.Text = dbGetSettings.PartLoc3
        Me.lblPartLoc4.Text = dbGetSettings.PartLoc4
        Me.lblPartLoc5.Text = dbGetSettings.PartLoc5
        Me.lblPartLoc6.Text = dbGetSettings.PartLoc6
        Me.lblPartLoc7.Text = dbGetSettings.PartLoc7
        Me.lblPartLoc8.Text = dbGetSettings.PartLoc8
        Me.lblPartLoc9.Text = dbGetSettings.PartLoc9
        Me.lblPartLoc10.Text = dbGetSettings.PartLoc10
    End Sub

    ''' <summary>
    ''' total the values entered into location quantity
    ''' this is total number of parts associated with each location
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub TotalAmounts()
        ' Val reads each box up to its first non-numeric character. For example, "3", "2" and
        ' eight blank boxes total 5, and "1,234" counts as 1.
        txtTotal.Text = (Val(txtPartLoc1QtyAmt.Text) + Val(txtPartLoc2QtyAmt.Text) + Val(txtPartLoc3QtyAmt.Text) + Val(txtPartLoc4QtyAmt.Text) + Val(txtPartLoc5QtyAmt.Text) + Val(txtPartLoc6QtyAmt.Text) + Val(txtPartLoc7QtyAmt.Text) + _
                 Val(txtPartLoc8QtyAmt.Text) + Val(txtPartLoc9QtyAmt.Text) + Val(txtPartLoc10QtyAmt.Text))
    End Sub

    ''' <summary>
    ''' populate location quantities in order to know how many parts are available 
    ''' at each location
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub PopulateLocationAmounts()
        ' Local alias for the owner, used only to read its description box.
        Dim f As frmLineItems = frmLineItems

        ' Quotes are doubled, so an item name such as O'Ring becomes O''Ring inside the SQL
        ' literal. The Parts member of the item type enumeration is appended as its value, so only
        ' part records match.
        strSQL = "select * from ItemsMain where ItemName='" & Replace(f.cmbDescription.Text, "'", "''") & _
            "' and ItemType=" & renveNix.Enums.ItemTypes.Parts & ""

        Try
            Dim objGetData As New GetData(PublicVars.PublicConnectionString)
            Dim ds As New DataSet
            ds = objGetData.ReadData(strSQL)

            ' Unlike ReadData, these assign the column directly. A DBNull value throws, the catch
            ' below logs it, and the remaining location boxes keep their previous text.
            For Each dr As DataRow In ds.Tables(0).Rows
                txtPartLoc1Qty.Text = dr("Loc1QtyOnHand")
                txtPartLoc2Qty.Text = dr("Loc2QtyOnHand")
                txtPartLoc3Qty.Text = dr("Loc3QtyOnHand")
                txtPartLoc4Qty.Text = dr("Loc4QtyOnHand")
                txtPartLoc5Qty.Text = dr("Loc5QtyOnHand")
                txtPartLoc6Qty.Text = dr("Loc6QtyOnHand")
                txtpartLoc7Qty.Text = dr("Loc7QtyOnHand")
                txtPartLoc8Qty.Text = dr("Loc8QtyOnHand")
                txtPartLoc9Qty.Text = dr("Loc9QtyOnHand")
                txtPartLoc10Qty.Text = dr("Loc10QtyOnHand")
            Next
        Catch ex As Exception
            Dim el As New ErrorLogging
            Dim strAppName As String = Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim strMethod As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            el.LogError(strAppName, strMethod, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Filling an on-hand box, including from PopulateLocationAmounts, re-normalises the matching
    ''' amount box and refreshes the total.
    ''' </summary>
    Private Sub txtPartLoc1Qty_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPartLoc1Qty.TextChanged
        ' Writing the amount text fires that box's own TextChanged handler, which rounds it and
        ' totals again.
        txtPartLoc1QtyAmt.Text = Val(txtPartLoc1QtyAmt.Text)
        TotalAmounts()
    End Sub

    Private Sub txtPartLoc2Qty_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPartLoc2Qty.TextChanged
        txtPartLoc2QtyAmt.Text = Val(txtPartLoc2QtyAmt.Text)
        TotalAmounts()
    End Sub

    Private Sub txtPartLoc3Qty_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPartLoc3Qty.TextChanged
        txtPartLoc3QtyAmt.Text = Val(txtPartLoc3QtyAmt.Text)
        TotalAmounts()
    End Sub

    Private Sub txtPartLoc4Qty_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPartLoc4Qty.TextChanged
        txtPartLoc4QtyAmt.Text = Val(txtPartLoc4QtyAmt.Text)
        TotalAmounts()
    End Sub

    Private Sub txtPartLoc5Qty_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPartLoc5Qty.TextChanged
        txtPartLoc5QtyAmt.Text = Val(txtPartLoc5QtyAmt.Text)
        TotalAmounts()
    End Sub

    ''' <summary>
    ''' clear fields on the form
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ClearFields()
        ' Integer 0 assigned to Text becomes "0". Each write fires the matching TextChanged
        ' handler, so the total follows.
        txtPartLoc1Qty.Text = 0
        txtPartLoc2Qty.Text = 0
        txtPartLoc3Qty.Text = 0
        txtPartLoc4Qty.Text = 0
        txtPartLoc5Qty.Text = 0
        txtPartLoc6Qty.Text = 0
        txtPartLoc7Qty.Text = 0
        txtPartLoc8Qty.Text = 0
        txtPartLoc9Qty.Text = 0
        txtPartLoc10Qty.Text = 0

        txtPartLoc1QtyAmt.Text = 0
        txtPartLoc2QtyAmt.Text = 0
        txtPartLoc3QtyAmt.Text = 0
        txtPartLoc4QtyAmt.Text = 0
        txtPartLoc5QtyAmt.Text = 0
        txtPartLoc6QtyAmt.Text = 0
        txtPartLoc7QtyAmt.Text = 0
        txtPartLoc8QtyAmt.Text = 0
        txtPartLoc9QtyAmt.Text = 0
        txtPartLoc10QtyAmt.Text = 0
    End Sub

    ''' <summary>
    ''' Math.Round on a Double uses banker's rounding: 2.5 becomes 2 and 3.5 becomes 4. Setting Text
    ''' here re-enters this handler, but the second pass finds a whole number and produces the same
    ''' text.
    ''' </summary>
    Private Sub txtPartLoc1QtyAmt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPartLoc1QtyAmt.TextChanged
        txtPartLoc1QtyAmt.Text = Math.Round(Val(txtPartLoc1QtyAmt.Text), 0)
        TotalAmounts()
    End Sub

    ''' <summary>
    ''' This handler is attached to location 1's amount box, so a change there also re-rounds
    ''' location 2's amount and recomputes the total.
    ''' </summary>
    Private Sub txtPartLoc2QtyAmt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPartLoc1QtyAmt.TextChanged
        txtPartLoc2QtyAmt.Text = Math.Round(Val(txtPartLoc2QtyAmt.Text), 0)
        TotalAmounts()
    End Sub

    ''' <summary>
    ''' This is the handler attached to location 2's own amount box.
    ''' </summary>
    Private Sub txtPartLoc2QtyAmt_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPartLoc2QtyAmt.TextChanged
        txtPartLoc2QtyAmt.Text = Math.Round(Val(txtPartLoc2QtyAmt.Text), 0)
        TotalAmounts()
    End Sub

    Private Sub txtPartLoc3QtyAmt_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPartLoc3QtyAmt.TextChanged
        txtPartLoc3QtyAmt.Text = Math.Round(Val(txtPartLoc3QtyAmt.Text), 0)
        TotalAmounts()
    End Sub

    Private Sub txtPartLoc4QtyAmt_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPartLoc4QtyAmt.TextChanged
        txtPartLoc4QtyAmt.Text = Math.Round(Val(txtPartLoc4QtyAmt.Text), 0)
        TotalAmounts()
    End Sub

    Private Sub txtPartLoc5QtyAmt_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPartLoc5QtyAmt.TextChanged
        txtPartLoc5QtyAmt.Text = Math.Round(Val(txtPartLoc5QtyAmt.Text), 0)
        TotalAmounts()
    End Sub

    ''' <summary>
    ''' Locations 6 to 10 follow the same round-then-total pattern, each attached to its own amount
    ''' box.
    ''' </summary>
    Private Sub txtPartLoc6QtyAmt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPartLoc6QtyAmt.TextChanged
        txtPartLoc6QtyAmt.Text = Math.Round(Val(txtPartLoc6QtyAmt.Text), 0)
        TotalAmounts()
    End Sub

    Private Sub txtPartLoc7QtyAmt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPartLoc7QtyAmt.TextChanged
        txtPartLoc7QtyAmt.Text = Math.Round(Val(txtPartLoc7QtyAmt.Text), 0)
        TotalAmounts()
    End Sub

    Private Sub txtPartLoc8QtyAmt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPartLoc8QtyAmt.TextChanged
        txtPartLoc8QtyAmt.Text = Math.Round(Val(txtPartLoc8QtyAmt.Text), 0)
        TotalAmounts()
    End Sub

    Private Sub txtPartLoc9QtyAmt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPartLoc9QtyAmt.TextChanged
        txtPartLoc9QtyAmt.Text = Math.Round(Val(txtPartLoc9QtyAmt.Text), 0)
        TotalAmounts()
    End Sub

    ''' <summary>
    ''' Location 10 is the last of the ten boxes that TotalAmounts sums and that FormClosing hands
    ''' back to frmLineItems.
    ''' </summary>
    Private Sub txtPartLoc10QtyAmt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPartLoc10QtyAmt.TextChanged
        txtPartLoc10QtyAmt.Text = Math.Round(Val(txtPartLoc10QtyAmt.Text), 0)
        TotalAmounts()
    End Sub

End Class
