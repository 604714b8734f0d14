' Loads and updates ResourcesMain rows and keeps their NotebookSortOrder numbering in step with
' the names. GetInfo fills the public properties from one row. WriteData updates the row, writes a
' matching record through DBGetSetAppointmentProviders, and then calls UpdateSortOrder, which
' renumbers alphabetically every resource included in the appointment notebook. GetInfo logs and
' rethrows errors, while UpdateSortOrder logs and swallows them.
Imports Tools
Imports System.Data
Imports System.Data.SqlClient
Imports Tools.DateAndTimeValues
Imports Tools.Entities

Public Class DBGetSetResources

    Public Sub New(ByVal classConnectionString As String)
        ConnectionString = classConnectionString
    End Sub
    Private Property ConnectionString() As String
        Get
            Return _ConnectionString
        End Get
        Set(value As String)
            _ConnectionString = value
        End Set
    End Property
    Private _ConnectionString As String

    Public Property ResourceName() As String
        Get
            Return _ResourceName
        End Get
        Set(value As String)
            _ResourceName = value
        End Set
    End Property
    Private _ResourceName As String
    Public Property Notes() As String
        Get
            Return _Notes
        End Get
        Set(value As String)
            _Notes = value
        End Set
    End Property
    Private _Notes As String

    Public Property NotebookSortOrder() As Integer
        Get
            Return _NotebookSortOrder
        End Get
        Set(value As Integer)
            _NotebookSortOrder = value
        End Set
    End Property
    Private _NotebookSortOrder As Integer
    Public Property ResourceType() As Integer
        Get
            Return _ResourceType
        End Get
        Set(value As Integer)
            _ResourceType = value
        End Set
    End Property
    Private _ResourceType As Integer

    Public Property IncludeInApptNotebook() As Boolean
        Get
            Return _IncludeInApptNotebook
        End Get
        Set(value As Boolean)
            _IncludeInApptNotebook = value
        End Set
    End Property
    Private _IncludeInApptNotebook As Boolean
    ''' <summary>
    ''' Copies the matching row into the properties. With no match, they keep their earlier values.
    ''' </summary>
    Public Sub GetInfo(ByVal id_1 As Integer)
        Dim mySQL As String = "Select * from ResourcesMain where ID=" & id_1

        Try
            Dim myData As GetData = New GetData(ConnectionString)
            Dim ds As DataSet = New DataSet()
            ds = myData.ReadData(mySQL)
            Dim dr As DataRow

            For Each dr In ds.Tables(0).Rows

                ResourceName = "" & dr("ResourceName")
                Notes = "" & dr("Notes")
                ' Null numeric columns become 0 through the "" & and Val pair.
                NotebookSortOrder = Val("" & dr("NotebookSortOrder"))
                ResourceType = Val("" & dr("ResourceType"))
                ' A null IncludeInApptNotebook throws, is logged and is passed on to the caller. The
                ' fields above keep the values already taken from this row.
                IncludeInApptNotebook = dr("IncludeInApptNotebook")

            Next
        Catch ex As Exception
            Dim ErrorReport As ErrorLogging = New ErrorLogging()
            Dim strApplicationName As String = Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim strRoutineName As String = (System.Reflection.MethodInfo.GetCurrentMethod()).Name

            ErrorReport.LogError(strApplicationName, strRoutineName, ex.Message)
            ' A bare Throw passes the same exception on with its original stack trace after
            ' logging.
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' loginID_1 is not stored on the resource. It is only used to look up the provider record
    ''' written after the update.
    ''' </summary>
    Public Sub WriteData(ByVal iD_1 As Integer, ByVal resourceName_1 As String, ByVal notes_1 As String, ByVal resourceType_1 As Integer, ByVal includeInApptNotebook_1 As Boolean, ByVal loginID_1 As String)
        'Typically called when updating a resource, not adding a new one
        'so not including header ID

        'notebook sort order will be handled separately
        Dim mySQL As String = "Update ResourcesMain SET "
        mySQL &= "ResourceName='" & Replace(resourceName_1, "'", "''") & "', "
        mySQL &= "Notes='" & Replace(notes_1, "'", "''") & "', "
        mySQL &= "ResourceType=" & resourceType_1 & ", "
        ' A Boolean concatenates as True or False.
        mySQL &= "IncludeInApptNotebook=" & includeInApptNotebook_1 & " "
        mySQL &= " where ID=" & iD_1

        Dim myAction As RunSql = New RunSql(ConnectionString)
        myAction.RunQuery(mySQL, System.Reflection.MethodInfo.GetCurrentMethod().DeclaringType.Name & ":" & (System.Reflection.MethodInfo.GetCurrentMethod()).Name)
        'not writing to security settings, just appointment providers from the appointment types tabs

        Dim myAppointmentProviders As New DBGetSetAppointmentProviders(ConnectionString)
        Dim myCommon As New DBGetSetCommon(ConnectionString)
        ' Passes the table name, column name and login ID to GetMainID and uses whatever ID it
        ' returns as the provider record to write.
        Dim myProviderID = myCommon.GetMainID("AppointmentProviders", "ProviderName", loginID_1)
        ' Passes the resource's new name and type together with its ID, so the provider record
        ' matches what was just saved.
        myAppointmentProviders.WriteData(myProviderID, resourceName_1, resourceType_1, iD_1)
        ' Runs after the update because the renumbering sorts by ResourceName and filters on
        ' IncludeInApptNotebook, so a rename or a changed flag is picked up.
        UpdateSortOrder()
    End Sub
    ''' <summary>
    ''' Numbers every included resource from 1 in name order. For example, resources named Bay,
    ''' Alpha and Cart get 2, 1 and 3.
    ''' </summary>
    Public Sub UpdateSortOrder()
        Dim myAction As New RunSql(ConnectionString)
        Dim mySortOrder As Integer = 1
        ' Resources not included in the notebook are not selected, so they keep whatever sort
        ' order they had.
        Dim mySQL As String = "select ID, ResourceName from ResourcesMain where IncludeInApptNotebook=" & True _
            & " order by ResourceName"
        Dim myUpdateSQL = String.Empty

        Try
            Dim myData As GetData = New GetData(ConnectionString)
            Dim ds As DataSet = New DataSet()
            ds = myData.ReadData(mySQL)
            Dim dr As DataRow

            For Each dr In ds.Tables(0).Rows
                ' One UPDATE is issued per resource, through the single RunSql created at the top.
                myUpdateSQL = "Update ResourcesMain SET " _
                    & "NotebookSortOrder=" & mySortOrder _
                    & " where ID=" & Val("" & dr("ID"))
                myAction.RunQuery(myUpdateSQL, System.Reflection.MethodInfo.GetCurrentMethod().DeclaringType.Name & ":" & (System.Reflection.MethodInfo.GetCurrentMethod()).Name)
                mySortOrder = mySortOrder + 1
            Next
        Catch ex As Exception
            ' A failure partway through is logged and not rethrown, and rows already renumbered
            ' keep their new values.
            Dim ErrorReport As ErrorLogging = New ErrorLogging()
            Dim strApplicationName As String = Reflection.Assembly.GetExecutingAssembly().GetName().Name
            Dim strRoutineName As String = (System.Reflection.MethodInfo.GetCurrentMethod()).Name

            ErrorReport.LogError(strApplicationName, strRoutineName, ex.Message)
        End Try

    End Sub

    Private Sub UpdateSecuritySettingsLogin(ByVal resourceID_1 As Integer, ByVal loginID_1 As String)
    End Sub
End Class
