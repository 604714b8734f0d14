''' <summary>
''' Reads one NotesMain row into Subject, Details, NoteType and RefID, and writes those four columns
''' back for a given ID. Reads go through GetData, with errors logged through ErrorLogging. Writes
''' go through RunSql with an audit tag of class and method name.
''' </summary>
Public Class DBGetSetNotes

#Region "Properties"
    Private Property ConnectionString As String
    Public Property Subject As String
    Public Property Details As String
    Public Property NoteType As Integer
    Public Property RefID As Integer
#End Region

    Public Sub New(ByVal classConnectionString As String)
        ConnectionString = classConnectionString
    End Sub

    Public Sub GetInfo(noteID As Integer)
        Dim sql As String = "Select * from NotesMain where ID=" & noteID
        Dim ds As DataSet
        Try
            Dim t As New GetData(ConnectionString)
            Dim dr As DataRow
            ds = New DataSet
            ds = t.ReadData(sql)
            ' All four columns go through "" & ..., so nulls become empty text or 0; with several
            ' rows the last one wins.
            For Each dr In ds.Tables(0).Rows
                Subject = "" & dr("Subject")
                Details = "" & dr("Details")
                NoteType = Val("" & dr("NoteType"))
                RefID = Val("" & dr("RefID"))
            Next
        Catch ex As Exception
            Dim loger As New ErrorLogging
            Dim appName As String = Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim methodName As String = Reflection.MethodBase.GetCurrentMethod.Name
            loger.LogError(appName, methodName, ex.Message)
        End Try
    End Sub
    Public Sub WriteData(iD_1 As Integer, subject_1 As String, details_1 As String, noteType_1 As Integer, refID_1 As Integer)
        Dim sql As String
        sql = "Update NotesMain SET "
        ' Both free-text columns double their single quotes, so text such as it's stays one
        ' literal.
        sql = sql & "Subject='" & Replace(subject_1, "'", "''") & "', "
        sql = sql & "Details='" & Replace(details_1, "'", "''") & "', "
        sql = sql & "NoteType=" & noteType_1 & ", "
        sql = sql & "RefID=" & refID_1 & " "
        sql = sql & " where ID=" & iD_1
        Dim typeName As String = Reflection.MethodBase.GetCurrentMethod().DeclaringType.Name
        Dim methodName As String = Reflection.MethodBase.GetCurrentMethod().Name
        ' Gives RunQuery the tag DBGetSetNotes:WriteData; there is no local Try, so exceptions
        ' from it reach the caller.
        Dim auditing As String = typeName & ":" & methodName
        Dim runIt As New RunSql(ConnectionString)
        runIt.RunQuery(sql, auditing)
    End Sub
End Class
