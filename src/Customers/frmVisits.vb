' Lists one customer's appointments in a grid and shows the services of the clicked appointment in
' a text box. The shared field strSQL holds the current grid query. Load and the three
' radio-button handlers each build a query for the customer in frmMain.intCustomerID, then call
' FillDataGrid, which runs it and reapplies SetupGrid's column layout. Clicking a row passes the
' hidden ID column to GetDetail, which overwrites strSQL with its own single-row query, so the
' grid query has to be rebuilt before each FillDataGrid call, as the handlers do.
Imports System
Imports System.Data
Imports System.Reflection
Imports System.Reflection.Assembly
Imports System.Data.OleDb
Imports renveNix.Utils
Imports renveNix.TranslateDates

Public Class frmVisits

    ''' <summary>
    ''' Formats Date.Now into the text placed between the # delimiters of the date comparisons
    ''' below.
    ''' </summary>
    Dim TranslateDates As New renveNix.TranslateDates
    ''' <summary>
    ''' Set by CellClick for the last clicked row; intCurrentRowDBID falls back to 0 when reading
    ''' the row fails.
    ''' </summary>
    Dim intCurrentRowIndex As Integer
    Dim intCurrentRowDBID As Integer
    Dim intVisitID As Integer
    Dim strSQL As String

    Private Sub frmVisits_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.CancelButton = btnClose
        ' If the button was not already checked, this raises radPreviousVisits_CheckedChanged,
        ' which builds the same query and fills the grid before the lines below fill it again.
        radPreviousVisits.Checked = True

        ' Past visits have a StartDate strictly before now and are not deleted, newest first; the
        ' customer ID is concatenated straight into the SQL text.
        strSQL = "select ID, StartDate, StartTime, Service1Name from AppointmentsMain where CustomerID=" & _
            frmMain.intCustomerID & " and StartDate < #" & TranslateDates.MakeUSDateLongDate(Date.Now) & _
            "# and Deleted =False order by StartDate DESC"

        SetFormProperties()
        FillDataGrid()


    End Sub

    Private Sub SetFormProperties()
        Try
            Me.StartPosition = FormStartPosition.CenterScreen
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.BackColor = Color.White
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            Dim strIcon As String = PublicAppInitials & ".ico"
            ' The icon is read from a file named after PublicAppInitials; if it cannot be loaded,
            ' the empty Catch leaves the default icon.
            Me.Icon = New System.Drawing.Icon(strIcon)
        Catch ex As Exception

        End Try

    End Sub


    Public Sub FillDataGrid()

        'Fills DataGrid

        Dim Util As New renveNix.Utils
        Dim connaccess As New OleDb.OleDbConnection(PublicConnectionString)
        Dim cmd As OleDb.OleDbCommand = connaccess.CreateCommand
        cmd.CommandType = CommandType.Text

        cmd.CommandText = strSQL

        Dim comm As New OleDbDataAdapter(cmd)
        Dim ds As New DataSet

            Try
                connaccess.Open()
                ' Fill puts the query result into a single new table, so Tables(0) below is that
                ' result.
                comm.Fill(ds)
                connaccess.Close()

                ' Rebinding regenerates the columns, so SetupGrid must run afterwards; it relies
                ' on the column order ID, StartDate, StartTime, Service1Name from every grid
                ' query.
                DataGridView1.DataSource = ds.Tables(0)
                SetupGrid()
                Util.PauseTime(0)
            Catch ex As Exception
                Dim strProcedureName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
                Dim strModuleName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
                Dim eL As New renveNix.ErrorLogging()
                ' On failure the error is logged, and the grid keeps its previous data
                ' source.
                eL.LogError(strModuleName, strProcedureName, ex.Message)
                connaccess.Close()
            End Try

    End Sub

    Private Sub SetupGrid()

        With DataGridView1

            ' Column 0 is the appointment ID; it stays hidden but is still read by CellClick.
            .Columns(0).Visible = False

            .Columns(1).Visible = True
            .Columns(2).Visible = True
            ' "t" shows StartTime as a short time only.
            .Columns(2).DefaultCellStyle.Format = "t"
            .Columns(3).Visible = True

        End With
    End Sub

    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        Try
            ' The row is taken from CurrentRow rather than e.RowIndex, so a header click shows the
            ' current row again. With no current row this throws, and the Catch leaves 0 without
            ' calling GetDetail.
            intCurrentRowIndex = DataGridView1.CurrentRow.Index
            intCurrentRowDBID = DataGridView1.Item(0, intCurrentRowIndex).Value()
            Call GetDetail(intCurrentRowDBID)

        Catch ex As Exception
            intCurrentRowDBID = 0
        End Try

    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick

    End Sub

    Private Sub GetDetail(ByVal ApptID As Integer)

        ' Cleared first, so a missing row or a failed query leaves the box empty.
        txtDetail.Text = ""

        Dim Detail As String
        Dim connaccess2 As OleDb.OleDbConnection = Nothing
        Dim eappt As OleDbDataReader = Nothing

        Try

            ' Overwrites the shared grid query; see the radio handlers, which rebuild it.
            strSQL = "select ID, StartDate, StartTime, Service1Name, Service2Name, Service3Name, Service4Name, Service5Name from AppointmentsMain where ID=" & ApptID
            connaccess2 = New OleDb.OleDbConnection(PublicConnectionString)
            connaccess2.Open()

            Dim cmd As New OleDbCommand(strSQL, connaccess2)

            eappt = cmd.ExecuteReader()

            If eappt.Read Then
                ' Example: a row with Service1Name "Cut", Service2Name "Wash" and the others null
                ' gives "Date: … Time: …", then "Cut" and "Wash", each line ending in vbCrLf.
                Detail = "Date: " & CDate(eappt.Item("StartDate")).ToShortDateString & " Time: " & CDate(eappt.Item("StartTime")).ToShortTimeString & vbCrLf
                Detail += eappt.Item("Service1Name") & vbCrLf

                If Not IsDBNull(eappt.Item("Service2Name")) Then Detail += eappt.Item("Service2Name") & vbCrLf
                If Not IsDBNull(eappt.Item("Service3Name")) Then Detail += eappt.Item("Service3Name") & vbCrLf
                If Not IsDBNull(eappt.Item("Service4Name")) Then Detail += eappt.Item("Service4Name") & vbCrLf
                If Not IsDBNull(eappt.Item("Service5Name")) Then Detail += eappt.Item("Service5Name") & vbCrLf

                txtDetail.Text = Detail

            End If

            eappt.Close()
            connaccess2.Close()

        Catch ex As Exception
            Dim strProcedureName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Dim strModuleName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim eL As New renveNix.ErrorLogging()
            eL.LogError(strModuleName, strProcedureName, ex.Message)
            ' Each object is closed only if it was created before the failure.
            If eappt IsNot Nothing Then eappt.Close()
            If connaccess2 IsNot Nothing Then connaccess2.Close()
        End Try

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub ClearFields()
        txtDetail.Text = ""
    End Sub

    Private Sub radPreviousVisits_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radPreviousVisits.CheckedChanged
        ' The handler also runs when the button becomes unchecked, so only the checked branch
        ' refills the grid.
        txtDetail.Text = ""

        If radPreviousVisits.Checked = True Then
            strSQL = "select ID, StartDate, StartTime, Service1Name from AppointmentsMain where CustomerID=" & _
       frmMain.intCustomerID & " and StartDate < #" & TranslateDates.MakeUSDateLongDate(Date.Now) & _
       "# and Deleted =False order by StartDate DESC"

            FillDataGrid()
        End If

    End Sub

    Private Sub radFutureVisits_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radFutureVisits.CheckedChanged
        txtDetail.Text = ""
        If radFutureVisits.Checked = True Then
            ' Future visits have a StartDate after now; this query has no Deleted filter.
            strSQL = "select ID, StartDate, StartTime, Service1Name from AppointmentsMain where CustomerID=" & _
           frmMain.intCustomerID & " and StartDate > #" & TranslateDates.MakeUSDateLongDate(Date.Now) & "# order by StartDate DESC"

            FillDataGrid()
        End If

    End Sub

    Private Sub radNoShows_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radNoShows.CheckedChanged
        txtDetail.Text = ""
        If radNoShows.Checked = True Then
            ' No-shows are past appointments flagged NoShow; this query also has no Deleted
            ' filter.
            strSQL = "select ID, StartDate, StartTime, Service1Name from AppointmentsMain where CustomerID=" & _
           frmMain.intCustomerID & " and StartDate < #" & TranslateDates.MakeUSDateLongDate(Date.Now) & "# and NoShow=True order by StartDate DESC"

            FillDataGrid()
        End If

    End Sub
End Class
