''' <summary>
''' Shows a read-only text summary of the maintenance record in tmpVehicleMaintenance whose ID is
''' held on frmMod. ReadData builds one block of text per matching row. When frmMod's months option
''' is checked, the block uses the month and date fields, and otherwise it uses the mileage fields.
''' The text then goes into txtNotes. Read errors are logged rather than shown.
''' </summary>
Public Class frmMaintenanceDetailsDisplay
    Private Sub frmMaintenanceDetailsDisplay_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.CancelButton = btnClose
        ' The text depends on frmMod's intMaintenanceID and option state at the moment this form
        ' loads.
        ReadData()
        SetFormProperties()
    End Sub

    Private Sub SetFormProperties()
        'setting the backcolor of the property form
        Try
            Me.StartPosition = FormStartPosition.CenterScreen
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.BackColor = System.Drawing.Color.White
            Me.FormBorderStyle = FormBorderStyle.FixedSingle
            Me.Icon = New System.Drawing.Icon(PublicAppInitials & ".ico")
        Catch ex As Exception
        End Try

    End Sub

    Private Sub ReadData()
        Dim strSQL As String
        Dim TotalContents As String = ""
        strSQL = "select * from tmpVehicleMaintenance where ID=" & CStr(frmMod.intMaintenanceID)

        Try

            Dim myGetData As renveNix.GetData = New renveNix.GetData(PublicConnectionString)
            Dim ds As New DataSet
            ds = myGetData.ReadData(strSQL)
            ' An ID that matches no row leaves TotalContents empty, so the box shows nothing.
            For Each r As DataRow In ds.Tables(0).Rows

                TotalContents += "Service Name: " & r("ServiceName") & vbCrLf

                ' The field set is chosen by frmMod's option, not by the row, so every block in
                ' one display uses the same fields.
                If frmMod.radMonthsMaintenance.Checked Then
                    'mark the months interval, last date serviced and next date to be serviced

                    TotalContents += "Months Interval: " & r("MonthsInterval") & vbCrLf
                    TotalContents += "Last Date Serviced: " & r("Lastdate") & vbCrLf
                    TotalContents += "Next Date To Be Serviced: " & r("NextDate") & vbCrLf


                Else
                    'mark the mileage interval, last mileage serviced, next mileage to be serviced


                    TotalContents += "Mileage Interval:" & r("MileageInterval") & vbCrLf
                    TotalContents += "Last Mileage Serviced: " & r("LastMileage") & vbCrLf
                    ' The next mileage due comes from the Mileage column.
                    TotalContents += "Next Mileage To Be Serviced: " & r("Mileage") & vbCrLf


                End If

            Next


        Catch ex As Exception
            ' The log entry records this assembly's name, the method name and the message; the
            ' user sees no error.
            With New renveNix.ErrorLogging
                Dim ThisApp As String = Reflection.Assembly.GetExecutingAssembly().GetName().Name
                .LogError(ThisApp, System.Reflection.MethodBase.GetCurrentMethod().Name, ex.Message)
            End With

        End Try


        ' This runs after the Try, so text built from rows read before a failure is still shown.
        txtNotes.Text = TotalContents


    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
