''' <summary>
''' Lets the user tick services and service packages to exclude for one employee. The constructor
''' stores the employee ID, Load fills the checked list with VDPair entries read from ItemsMain, and
''' Add writes one EmployeesServiceExclusions row per ticked entry before closing. Close, or Escape,
''' shuts the form without writing anything.
''' </summary>
Public Class frmServiceExclusionsAdd
    ''' <summary>
    ''' Set once by the constructor; every row inserted by AddToEmployeeServicesTbl uses it for the
    ''' EmployeeID column.
    ''' </summary>
    Private Property EmployeeID As Integer

#Region "Form Load Procedures"
    Public Sub New(ByVal classEmployeeID As Integer)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        EmployeeID = classEmployeeID

    End Sub

    Private Sub frmServiceExclusionsAdd_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' With CancelButton set, pressing Escape raises btnClose's click, so the form closes
        ' without saving.
        Me.CancelButton = btnClose

        FillListBox()

        SetFormProperties()

    End Sub

    Private Sub SetFormProperties()

        ' Any failure here, such as a missing icon file, is swallowed, so the form still opens
        ' with its default look.
        Try
            Me.StartPosition = FormStartPosition.CenterScreen
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.BackColor = Color.White
            Me.FormBorderStyle = FormBorderStyle.FixedSingle

            ' The icon name is built from PublicAppInitials, e.g. "ABC" gives "ABC.ico", a
            ' relative path resolved against the current working directory.
            Me.Icon = New System.Drawing.Icon(PublicAppInitials & ".ico")
        Catch ex As Exception

        End Try
    End Sub

    Private Sub FillListBox()
        Dim sysafen As New renveNix.Utils
        sysafen.PauseTime(0.0)
        ' Clearing first keeps a repeated fill from duplicating entries.
        CheckedListBox1.Items.Clear()

        ' Services come first, then service packages, each sorted by name; the separate Try
        ' blocks let one group load when the other query fails.
        Dim strSQL As String = ("select ID, ItemName from ItemsMain where ItemType=" & renveNix.Enums.ItemTypes.Labor & " order by ItemName")
        Try
            Dim data As New renveNix.GetData(PublicConnectionString)
            Dim ds As New DataSet
            ds = data.ReadData(strSQL)

            For Each dr As DataRow In ds.Tables(0).Rows
                ' The ID goes into Value for the insert later. Prefixing "" makes a null name show
                ' as an empty entry instead of failing the add.
                CheckedListBox1.Items.Add(New VDPair(dr.Item("ID"), "" & dr.Item("ItemName")))
            Next
        Catch ex As Exception
            ' A failed query is logged with the assembly and method names, and the list keeps
            ' whatever was already added.
            Dim el As New renveNix.ErrorLogging
            el.LogError(Reflection.Assembly.GetExecutingAssembly.GetName.Name, _
                        System.Reflection.MethodInfo.GetCurrentMethod.Name, _
                        ex.Message)

        End Try
        ' Packages are appended after the services, so they appear below them in the list.
        strSQL = ("select ID, ItemName from ItemsMain where ItemType=" & renveNix.Enums.ItemTypes.LaborPackages & " order by ItemName")
        Try
            Dim data As New renveNix.GetData(PublicConnectionString)
            Dim ds As New DataSet
            ds = data.ReadData(strSQL)

            For Each dr As DataRow In ds.Tables(0).Rows
                CheckedListBox1.Items.Add(New VDPair(dr.Item("ID"), "" & dr.Item("ItemName")))
            Next
        Catch ex As Exception
            Dim el As New renveNix.ErrorLogging
            el.LogError(Reflection.Assembly.GetExecutingAssembly.GetName.Name, _
                        System.Reflection.MethodInfo.GetCurrentMethod.Name, _
                        ex.Message)

        End Try

    End Sub

#End Region
    Private Sub WriteData()

        For Each i In CheckedListBox1.CheckedIndices

            CheckedListBox1.Items(i).ToString()
        Next

    End Sub


#Region "Database Transactions"

    ''' <summary>
    ''' For EmployeeID 12 and ServiceID 40 the statement becomes "Insert into
    ''' EmployeesServiceExclusions (EmployeeID, ServiceID ) Values ( 12,40)".
    ''' </summary>
    Private Sub AddToEmployeeServicesTbl(ByVal ServiceID As Integer)
        Dim strSQL As String = String.Empty
        strSQL = ("Insert into EmployeesServiceExclusions (")
        strSQL &= "EmployeeID, "
        strSQL &= "ServiceID "
        strSQL &= ") Values ( "

        strSQL &= "" & EmployeeID & ","
        strSQL &= "" & ServiceID & ")" 'make sure that you pass the id of the selected service

        Dim sqlWrite As New renveNix.RunSql(PublicConnectionString)

        ' The second argument tags the call as "frmServiceExclusionsAdd:AddToEmployeeServicesTbl".
        sqlWrite.RunQuery(strSQL, Reflection.MethodInfo.GetCurrentMethod.DeclaringType.Name & ":" & Reflection.MethodInfo.GetCurrentMethod.Name)

    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        ' Each ticked entry runs its own insert, so earlier rows are already written if a later
        ' one fails.
        For Each i In CheckedListBox1.CheckedIndices
            ' The list entry's Value is the service's ItemsMain ID.
            AddToEmployeeServicesTbl(CType(CheckedListBox1.Items(i), VDPair).Value)
        Next
        ' Closes even when nothing was ticked, in which case no rows are written.
        Me.Close()
    End Sub

#End Region

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
