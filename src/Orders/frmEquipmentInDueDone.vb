' Loads six in/due/done date and time values for the order whose ID is in frmMain.intOrderID into
' date pickers, lets the user edit them, and writes them back when Save and Close is clicked. On
' load the pickers are first reset to the current moment, and only then does ReadData overwrite
' them with stored values. Null columns therefore show the current moment. ReadData and WriteData
' both build their SQL in the shared strSQL field.
Option Explicit On

Imports renveNix

Imports System.Data.SqlClient
Imports System.Reflection
Imports System.Globalization

Public Class frmEquipmentInDueDone
    ''' <summary>
    ''' Holds the most recent statement; ReadData and WriteData each overwrite it before use.
    ''' </summary>
    Dim strSQL As String

#Region "Form Stuff"
    ''' <summary>
    ''' ClearFields must run before ReadData so that any null column, or a missing row, leaves its
    ''' picker at the current moment.
    ''' </summary>
    Private Sub frmVehicleInDueDone_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFormProperties()
        SetupLabels()
        Me.CancelButton = btnClose
        ClearFields()
        ReadData()
    End Sub
    Private Sub SetupLabels()
        ' Only "sa" and "se" change the caption; any other value keeps the designer's title.
        Select Case PublicVars.PublicAppInitials
            Case "sa"
                Me.Text = "Vehicle In/Due/Done"
            Case "se"
                Me.Text = "Equipment In/Due/Done"
        End Select
    End Sub
    Private Sub SetFormProperties()
        Try
            'set form specific properites - size - location etc
            Me.StartPosition = FormStartPosition.CenterScreen
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.BackColor = Color.White
            Me.FormBorderStyle = FormBorderStyle.FixedSingle
            ' The icon file name comes from the initials, so "se" loads "se.ico" relative to the
            ' working directory; the empty Catch lets the form open without an icon when the file
            ' cannot be loaded.
            Me.Icon = New Drawing.Icon(PublicVars.PublicAppInitials & ".ico")
        Catch ex As Exception

        End Try
    End Sub
    Private Sub ClearFields()
        dtInDate.Value = Date.Now
        dtDueDate.Value = Date.Now
        dtDoneDate.Value = Date.Now
        dtInTime.Value = Date.Now
        dtDueTime.Value = Date.Now
        dtDoneTime.Value = Date.Now
    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
#End Region

#Region "Read Data"
    Private Sub ReadData()
        strSQL = "SELECT ID, EquipmentInDate, EquipmentInTime, EquipmentDueDate, EquipmentDueTime, EquipmentDoneDate, EquipmentDoneTime from OrdersMain where ID=" & frmMain.intOrderID
        Try
            Dim objGetData As New GetData(PublicConnectionString)
            Dim dsOrder As New System.Data.DataSet
            dsOrder = objGetData.ReadData(strSQL)

            ' With zero rows the pickers keep the values from ClearFields; if several rows come
            ' back, the last row's values are the ones left showing.
            For Each dr As DataRow In dsOrder.Tables(0).Rows
                ' Each column is checked on its own, so a null in one leaves only that picker at
                ' its default.
                If Not (IsDBNull(dr!EquipmentInDate)) Then
                    dtInDate.Value = dr!EquipmentInDate
                End If
                If Not (IsDBNull(dr!EquipmentDueDate)) Then
                    dtDueDate.Value = dr!EquipmentDueDate
                End If
                If Not (IsDBNull(dr!EquipmentDoneDate)) Then
                    dtDoneDate.Value = dr!EquipmentDoneDate
                End If
                If Not (IsDBNull(dr!EquipmentInTime)) Then
                    dtInTime.Value = dr!EquipmentInTime
                End If
                If Not (IsDBNull(dr!EquipmentDueTime)) Then
                    dtDueTime.Value = dr!EquipmentDueTime
                End If
                If Not (IsDBNull(dr!EquipmentDoneTime)) Then
                    dtDoneTime.Value = dr!EquipmentDoneTime
                End If
            Next
        Catch ex As Exception
            'log the error
            Dim objErrorLogging As New ErrorLogging
            ' The application and method names are passed to LogError with the message; the
            ' pickers keep whatever values they had been given before the failure.
            Dim strAppName As String
            Dim strMethodName As String
            strAppName = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            strMethodName = MethodBase.GetCurrentMethod.Name
            objErrorLogging.LogError(strAppName, strMethodName, ex.Message)
        End Try
    End Sub
#End Region

#Region "Write Data"
    Private Sub WriteData()
        strSQL = "Update OrdersMain SET "
        ' The invariant culture and fixed pattern keep the text the same under any user locale;
        ' for example, a picker at 2:07 PM gives a time part of 14:07:00.
        strSQL = strSQL & "EquipmentInDate='" & dtInDate.Value.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture) & "', "
        ' Time pickers also write a full timestamp, so the time column receives the time picker's
        ' date part as well.
        strSQL = strSQL & "EquipmentInTime='" & dtInTime.Value.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture) & "', "
        strSQL = strSQL & "EquipmentDueDate='" & dtDueDate.Value.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture) & "', "
        strSQL = strSQL & "EquipmentDueTime='" & dtDueTime.Value.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture) & "', "
        strSQL = strSQL & "EquipmentDoneDate='" & dtDoneDate.Value.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture) & "', "
        strSQL = strSQL & "EquipmentDoneTime='" & dtDoneTime.Value.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture) & "' "
        ' The same frmMain.intOrderID used by ReadData, so the save targets the loaded order.
        strSQL = strSQL & "where ID=" & frmMain.intOrderID

        Dim objRunQuery As New RunSql(PublicConnectionString)
        objRunQuery.RunQuery(strSQL, MethodBase.GetCurrentMethod.Name)
    End Sub
    Private Sub btnSaveAndClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveAndClose.Click
        ' The Close button, which is also the form's CancelButton, closes without calling
        ' WriteData.
        WriteData()
        Me.Close()
    End Sub
#End Region

End Class
