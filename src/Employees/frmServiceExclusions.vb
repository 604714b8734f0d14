' Shows and edits the services an employee is excluded from. On load, and again after each add or
' delete, FillListBox rebuilds a temp table for the current login. It drops and recreates the
' table, then copies in the employee's excluded ServiceIDs with each service name looked up. It
' then reads the table back, sorted by name, into the list box as VDPair items whose value is the
' temp table's identity ID. Selecting an item stores that ID, and Delete maps it back to a
' ServiceID through the temp table before removing the matching EmployeesServiceExclusions rows.
Imports System.Reflection
Imports renveNix

Public Class frmServiceExclusions

    'Pass in the EmployeeID
    Public Sub New(ByVal classEmployeeID As Integer)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        EmployeeID = classEmployeeID

    End Sub

    Private Sub frmServiceExclusions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Pressing Escape now clicks btnClose, which closes the form.
        Me.CancelButton = Me.btnClose

        PopulateMessage()

        FillListBox()

        SetFormProperties()

    End Sub


    Private Sub SetFormProperties()

        Try
            Me.StartPosition = FormStartPosition.CenterScreen
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.BackColor = System.Drawing.Color.White
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle


            ' The icon is loaded by file name from the working folder; if it is missing, the empty
            ' Catch swallows the error, and the properties set above still apply.
            Me.Icon = New Icon(PublicAppInitials & ".ico")

        Catch ex As Exception

        End Try

    End Sub


    Private Sub PopulateMessage()

        lblMsg.Text = "This list should contain Services that" & vbCrLf
        lblMsg.Text &= "this employee does not perform." & vbCrLf

    End Sub


    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click

        Me.Close()

    End Sub


    Public Sub FillListBox()

        Dim sListString As String
        Dim IDVDPair As VDPair

        'drop the tmp table
        Dim objDB As New DBGetSetCommon(PublicConnectionString)

        ' The PublicLoginID suffix gives each login its own table, and dropping it first lets
        ' CreateTable succeed on every refill.
        objDB.PublicDropTable("tmpEmployeeServiceExclusions" & PublicLoginID)

        CreateTable()

        PopulateTable()

        Dim objUtils As New renveNix.Utils

        objUtils.PauseTime(0)

        ListBox1.Items.Clear()
        ' The list IDs are regenerated on every fill, so the old selection is cleared; otherwise
        ' Delete could use an ID that now points at a different row.
        intServiceExclusionID = 0

        sListString = "select * from tmpEmployeeServiceExclusions" & PublicLoginID & " order by ServiceName"

        Try
            Dim objGetData As New GetData(PublicConnectionString)

            Dim ds As New DataSet
            ds = objGetData.ReadData(sListString)

            For Each dr As DataRow In ds.Tables(0).Rows

                ' The value is the temp table's identity ID, not the ServiceID; Val turns an empty
                ' or non-numeric ID into 0.
                IDVDPair = New VDPair(Val("" & dr.Item("ID")), "" & dr.Item("ServiceName"))

                ListBox1.Items.Add(IDVDPair)

            Next

        Catch ex As Exception

            Dim objErrLog As New renveNix.ErrorLogging

            objErrLog.LogError(Assembly.GetExecutingAssembly.GetName.Name, System.Reflection.MethodInfo.GetCurrentMethod.Name, ex.Message)

        End Try

    End Sub


    Private Sub CreateTable()

        Dim strSql As String = String.Empty

        strSql = "CREATE TABLE tmpEmployeeServiceExclusions" & PublicLoginID & " ("

        ' IDENTITY(1,1) numbers rows 1, 2, 3 in insertion order, which follows PopulateTable's
        ' read order rather than the name order shown in the list.
        strSql &= "ID INTEGER IDENTITY(1,1) NOT NULL, "
        strSql &= " ServiceID int, "
        strSql &= " ServiceName nvarchar(50)"

        strSql &= ")"

        Dim objSQL As New RunSql(PublicConnectionString)

        objSQL.RunQuery(strSql, Reflection.MethodInfo.GetCurrentMethod.DeclaringType.Name & ":" & Reflection.MethodInfo.GetCurrentMethod.Name)

    End Sub


    Private Sub PopulateTable()

        Dim sListString As String

        sListString = "SELECT ID, ServiceID from EmployeesServiceExclusions " &
                      "where EmployeeID=" & EmployeeID

        Try
            Dim objGetData As New GetData(PublicConnectionString)

            Dim ds As New DataSet
            ds = objGetData.ReadData(sListString)

            For Each dr As DataRow In ds.Tables(0).Rows

                ' Each exclusion row becomes one insert with its own name lookup, so a ServiceID
                ' that appears twice is listed twice.
                AddToTempTable(Val("" & dr.Item("ServiceID")))

            Next

        Catch ex As Exception

            Dim objErrLog As New renveNix.ErrorLogging

            objErrLog.LogError(Assembly.GetExecutingAssembly.GetName.Name, System.Reflection.MethodInfo.GetCurrentMethod.Name, ex.Message)

        End Try

    End Sub

    Private Sub AddToTempTable(ByVal ServiceID As Integer)

        Dim strSql As String = String.Empty
        Dim objSQL As RunSql

        Dim objDB As New DBGetSetItems(PublicConnectionString)
        ' The ItemName read after this call supplies the ServiceName column.
        objDB.GetInfoByID(ServiceID)

        'Insert
        strSql = "Insert into tmpEmployeeServiceExclusions" & PublicLoginID & " ("

        strSql &= "ServiceID, "
        strSql &= "ServiceName "

        strSql &= ") Values ( "

        strSql &= "" & ServiceID & ","
        ' Single quotes are doubled so a name like O'Neil becomes O''Neil and stays inside the SQL
        ' string literal.
        strSql &= "'" & Replace("" & objDB.ItemName, "'", "''") & "'"

        strSql &= ")"

        objSQL = New RunSql(PublicConnectionString)
        objSQL.RunQuery(strSql, Reflection.MethodInfo.GetCurrentMethod.DeclaringType.Name & ":" & Reflection.MethodInfo.GetCurrentMethod.Name)

    End Sub


    Private Property intServiceExclusionID As Integer

    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        Try

            ' With no item selected, the cast yields Nothing and reading Value throws; the empty
            ' Catch then leaves the previous ID in place.
            intServiceExclusionID = CInt(CType(ListBox1.SelectedItem, VDPair).Value)

            If intServiceExclusionID > 0 Then


            End If

        Catch ex As Exception

        End Try


    End Sub


    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        'Add an Employee Exclusion Item
        Dim frm As New frmServiceExclusionsAdd(EmployeeID)
        ' ShowDialog blocks until the add form closes, so the refill below sees any exclusion it
        ' saved.
        frm.ShowDialog()

        FillListBox()
    End Sub


    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        'Delete Employee Exclusion Item

        If intServiceExclusionID = 0 Then
            ' Zero means nothing has been selected since the last fill.
            Exit Sub
        End If

        'DELETE
        Dim strSql As String
        Dim objSQL As RunSql

        ' Matching on EmployeeID and ServiceID removes every row for that service for this
        ' employee, not only one.
        strSql = "DELETE FROM EmployeesServiceExclusions " &
                 "where EmployeeID=" & EmployeeID & " " &
                 "and ServiceID=" & GetTempTableServiceID(intServiceExclusionID)

        objSQL = New RunSql(PublicConnectionString)
        objSQL.RunQuery(strSql, Reflection.MethodInfo.GetCurrentMethod.DeclaringType.Name & ":" & Reflection.MethodInfo.GetCurrentMethod.Name)

        'update list
        Dim objUtils As New renveNix.Utils

        objUtils.PauseTime(0)

        FillListBox()

    End Sub

    ''' <summary>
    ''' ID is untyped and is concatenated straight into the query text.
    ''' </summary>
    Private Function GetTempTableServiceID(ByVal ID) As Integer

        ' Returns 0 when no row matches, or when ServiceID is null, because converting the empty
        ' string throws and the Catch keeps this value; if several rows match, the last one wins.
        GetTempTableServiceID = 0
        Dim sListString As String = "SELECT ID, ServiceID from tmpEmployeeServiceExclusions" & PublicLoginID &
                                    " where ID=" & ID

        Try
            Dim objGetData As New GetData(PublicConnectionString)

            Dim ds As New DataSet
            ds = objGetData.ReadData(sListString)

            For Each dr As DataRow In ds.Tables(0).Rows

                GetTempTableServiceID = "" & dr.Item("ServiceID")

            Next

        Catch ex As Exception

            Dim objErrLog As New renveNix.ErrorLogging

            objErrLog.LogError(Assembly.GetExecutingAssembly.GetName.Name, System.Reflection.MethodInfo.GetCurrentMethod.Name, ex.Message)

        End Try

    End Function


    Private Property EmployeeID As Integer


End Class
