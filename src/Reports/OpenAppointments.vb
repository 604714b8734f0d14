' Builds a per-employee open-appointments report on a Windows form. On load it fills the combo box
' with employees, and on Generate it drops and recreates the rptEmployeeOpenAppointments scratch
' table. It then copies the chosen employee's qualifying appointments into that table one INSERT
' at a time, fills the dataset from it and refreshes the viewer. Every run rebuilds the table, so
' the drop, create, write and fill steps depend on that order.
Option Strict Off

Imports System.Reflection


Public Class OpenAppointments

    ''' <summary>
    ''' Set from the selected item's Value when the selection changes; the report query filters on
    ''' the combo box text instead.
    ''' </summary>
    Dim intCombobox1ID As Integer
    ''' <summary>
    ''' Formats short date strings for the #-delimited date literals built into the SQL text.
    ''' </summary>
    Private TranslateDates As New renveNix.TranslateDates
    Dim ConnectionString As String

    Private Sub OpenAppointments_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    End Sub

    ''' <summary>
    ''' The initials go into the shared PublicVars, where GetIcon reads them during Load, so they
    ''' must be set here before the form is shown.
    ''' </summary>
    Public Sub New(ByVal classConnectionString As String, ByVal classAppInitials As String)
        InitializeComponent()

        ConnectionString = classConnectionString
        PublicVars.AppInitials = classAppInitials

    End Sub

    Private Sub OpenAppointments_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GetIcon()

        ReportViewer1.RefreshReport()

        ' Pressing Escape now triggers btnClose, which closes the form.
        CancelButton = btnClose

        ComboBox1.Text = ""
        ReportViewer1.Clear()
        PopulateCombos()
        ReportViewer1.RefreshReport()

    End Sub

    ''' <summary>
    ''' Looks for a file named from the initials, such as "AB.ico" for "AB", relative to the working
    ''' directory; any failure is ignored and the default icon stays.
    ''' </summary>
    Private Sub GetIcon()
        Try
            Me.Icon = New Icon(PublicVars.AppInitials & ".ico")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub btnGenerateReport_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        Try
            ' If the selected item is not a VDPair, for example nothing is selected, the cast
            ' throws and the previous ID is kept.
            intCombobox1ID = CType(ComboBox1.SelectedItem, VDPair).Value
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Items are ordered by FullName, and each one pairs the employee ID with the display name;
    ''' errors are logged rather than shown.
    ''' </summary>
    Private Sub PopulateCombos()
        ComboBox1.Items.Clear()
        Try
            Dim SqlString As String = "select ID, FullName from EmployeesMain order by FullName"

            Dim myConnection As System.Data.OleDb.OleDbConnection
            Dim myCommand As System.Data.OleDb.OleDbCommand

            myConnection = New System.Data.OleDb.OleDbConnection(ConnectionString)
            myConnection.Open()
            myCommand = New System.Data.OleDb.OleDbCommand(SqlString, myConnection)

            Dim myReader As System.Data.OleDb.OleDbDataReader = myCommand.ExecuteReader()
            While myReader.Read()
                ' Concatenating with "" turns a DBNull name into an empty string instead of
                ' throwing.
                ComboBox1.Items.Add(New VDPair(myReader("ID"), "" & myReader("FullName")))
            End While
            myReader.Close()

            myConnection.Close()
        Catch ex As Exception
            Dim objErr As New renveNix.ErrorLogging
            ' The name logged as the form name is the assembly name.
            Dim FormName As String = Assembly.GetExecutingAssembly().GetName().Name
            Dim MethodName As String = MethodInfo.GetCurrentMethod.Name
            objErr.LogError(FormName, MethodName, ex.Message)
        End Try
    End Sub


    Private Sub btnGenerate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGenerate.Click
        ' Dropping first keeps CreateTables from failing on an existing table and leaves each
        ' report holding only this run's rows.
        Dim objDropTables As New renveNix.DBGetSetCommon(ConnectionString)
        objDropTables.PublicDropTable("rptEmployeeOpenAppointments")

        CreateTables()
        PauseTime(1)
        UpdateData()
        PauseTime(1)

        ReportViewer1.LocalReport.EnableExternalImages = True

        ' Points the adapter at the same database the rows were just written to.
        rptEmployeeOpenAppointmentsTableAdapter.Connection.ConnectionString = ConnectionString
        rptEmployeeOpenAppointmentsTableAdapter.Fill(SYSAFENAppsDataSet.rptEmployeeOpenAppointments)
        ReportViewer1.RefreshReport()

    End Sub


    Private Sub UpdateData()
        'Get the business name
        Dim objSettings As New renveNix.DBGetSetSettings(ConnectionString)
        Dim BusinessName As String = objSettings.BusinessName

        ' Keeps appointments not deleted, not in service and not arrived, with StartDate after
        ' yesterday; run on the 10th, the literal holds the 9th, so date-only values from the 10th
        ' on qualify.
        Dim SQLString As String = "select " & _
                        "StartDate, " & _
                        "StartTime, " & _
                        "CustomerName, " & _
                        "Service1Name " & _
                    "from AppointmentsMain where EmployeeName=? and CustomerInService=False and Deleted=False and CustomerArrived=False and StartDate > #" & TranslateDates.MakeUSDate(Date.Now.AddDays(-1).ToShortDateString) & "# order by StartDate"

        Dim myConnection As System.Data.OleDb.OleDbConnection = Nothing
        Dim myCommand As System.Data.OleDb.OleDbCommand
        Dim myReader As System.Data.OleDb.OleDbDataReader = Nothing

        Try
            myConnection = New System.Data.OleDb.OleDbConnection(ConnectionString)
            myConnection.Open()
            myCommand = New System.Data.OleDb.OleDbCommand(SQLString, myConnection)
            ' OleDb binds ? markers by position, so the parameter name is only a label; a typed-in
            ' name that matches no item still filters.
            myCommand.Parameters.AddWithValue("@EmployeeName", ComboBox1.Text)
            myReader = myCommand.ExecuteReader()

            While myReader.Read()
                ' StartTime is formatted with the short-time pattern, and Option Strict Off
                ' converts that string back into the Date parameter; Logo1 is always written
                ' empty.
                WriteReportInfo(myReader("StartDate"), _
                                Format(myReader("StartTime"), "t"), _
                                "" & myReader("CustomerName"), _
                                "" & myReader("Service1Name"), _
                                BusinessName, "")
            End While
            myReader.Close()

            myConnection.Close()
        Catch ex As Exception
            Dim objErr As New renveNix.ErrorLogging
            Dim FormName As String = Assembly.GetExecutingAssembly().GetName().Name
            Dim MethodName As String = MethodInfo.GetCurrentMethod.Name
            objErr.LogError(FormName, MethodName, ex.Message)
        Finally
            ' Runs after success or failure, and closing again after the Try block's own Close
            ' calls does no harm.
            If myReader IsNot Nothing AndAlso Not myReader.IsClosed Then myReader.Close()
            If myConnection IsNot Nothing Then myConnection.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Builds a literal INSERT in which each quote inside a text value is doubled, so "Jo's"
    ''' becomes "Jo''s", and the date goes between # delimiters.
    ''' </summary>
    Private Sub WriteReportInfo(ByVal NoShowDate As Date, ByVal NoShowTime As Date, ByVal FullName As String, ByVal Services As String, ByVal BusinessName As String, ByVal Logo1 As String)
        Dim strsql As String = "Insert into rptEmployeeOpenAppointments ("
        strsql += "NoShowDate, "
        strsql += "NoShowTime, "
        strsql += "FullName, "
        strsql += "Services, "
        strsql += "BusinessName,"
        strsql += "Logo1"
        strsql += ") Values ( "
        strsql += "#" & TranslateDates.MakeUSDate(NoShowDate.ToShortDateString) & "#,"
        strsql += "'" & CStr(NoShowTime) & "',"
        strsql += "'" & Replace(FullName, "'", "''") & "',"
        strsql += "'" & Replace(Services, "'", "''") & "',"
        strsql += "'" & Replace(BusinessName, "'", "''") & "',"
        strsql += "'" & Replace(Logo1, "'", "''") & "'"
        strsql += ")"
        Dim objRunSQL As New renveNix.RunSql(ConnectionString)
        objRunSQL.RunQuery(strsql, Me.Name & ":" & MethodInfo.GetCurrentMethod.Name)
    End Sub

    ''' <summary>
    ''' Uses Access-style DDL with an AUTOINCREMENT key; the text column lengths, such as 75 for
    ''' FullName, cap the values that can be stored.
    ''' </summary>
    Public Sub CreateTables()
        Dim strsql As String

        strsql = "CREATE TABLE rptEmployeeOpenAppointments ("
        strsql += "[ID] AUTOINCREMENT PRIMARY KEY,"
        strsql += "NoShowDate datetime,"
        strsql += "NoShowTime nvarchar(50),"
        strsql += "FullName nvarchar(75),"
        strsql += "Services nvarchar(50),"
        strsql += "BusinessName nvarchar(75),"
        strsql += "Logo1 ntext"
        strsql += ")"
        Dim objRunSQL As New renveNix.RunSql(ConnectionString)
        objRunSQL.RunQuery(strsql, Me.Name & ":" & MethodInfo.GetCurrentMethod.Name)
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
