Imports System.Data.OleDb

''' <summary>
''' The notes of one owner, kept in NotesMain under the note type and the owner's ID (RefID): a
''' customer's general notes (type 10) from Customers' frmMod. Pick a note to read or change it, or
''' New to write another.
''' </summary>
Public Class frmNotes
    Private Property ConnectionString As String
    Private Property NoteType As Integer
    Private Property RefID As Integer
    ''' <summary>The note shown, or 0 for a new one.</summary>
    Private Property NoteID As Integer

    Public Sub New(ByVal connectionString As String, ByVal appInitials As String, ByVal noteType As Integer, ByVal refID As Integer)
        InitializeComponent()
        Me.ConnectionString = connectionString
        Me.NoteType = noteType
        Me.RefID = refID
        Me.CancelButton = btnClose
        Try
            Me.StartPosition = FormStartPosition.CenterScreen
            Me.BackColor = Color.White
            Me.Icon = New Icon(appInitials & ".ico")
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The list is filled on Load rather than in the constructor, after NoteType and RefID have
    ''' been stored.
    ''' </summary>
    Private Sub frmNotes_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FillListBox()
    End Sub

    ''' <summary>
    ''' The list is cleared before reading, so after a failed read it stays empty and the error is
    ''' logged under the assembly and method names.
    ''' </summary>
    Private Sub FillListBox()
        ListBox1.Items.Clear()
        Try
            Using connection As New OleDbConnection(ConnectionString)
                connection.Open()
                ' OLE DB matches ? markers by position, not by name, so the parameters must be
                ' added in the same order as the markers appear.
                Dim command As New OleDbCommand("select ID, Subject from NotesMain where NoteType=? and RefID=? order by ID", connection)
                command.Parameters.AddWithValue("NoteType", NoteType)
                command.Parameters.AddWithValue("RefID", RefID)
                Dim reader As OleDbDataReader = command.ExecuteReader()
                While reader.Read()
                    ' Each item shows the Subject and carries the note ID as its value.
                    ' Concatenating with "" turns a null Subject into empty text.
                    ListBox1.Items.Add(New VDPair(reader("ID"), "" & reader("Subject")))
                End While
                reader.Close()
            End Using
        Catch ex As Exception
            Dim errorLog As New renveNix.ErrorLogging
            errorLog.LogError(Reflection.Assembly.GetExecutingAssembly.GetName.Name, Reflection.MethodBase.GetCurrentMethod.Name, ex.Message)
        End Try
    End Sub

    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        ' ListBox1.ClearSelected in btnNew_Click also raises this event with no item selected.
        ' This guard stops that event from loading a note.
        If ListBox1.SelectedItem Is Nothing Then Exit Sub
        ' The chosen ID becomes NoteID, so a later Save updates this note instead of adding
        ' another.
        NoteID = CInt(CType(ListBox1.SelectedItem, VDPair).Value)
        Dim note As New renveNix.DBGetSetNotes(ConnectionString)
        note.GetInfo(NoteID)
        txtSubject.Text = note.Subject
        txtDetails.Text = note.Details
    End Sub

    Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
        ListBox1.ClearSelected()
        NoteID = 0
        txtSubject.Text = ""
        txtDetails.Text = ""
        txtSubject.Focus()
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If txtSubject.Text.Trim = "" Then
            MsgBox("Invalid Subject.")
            Exit Sub
        End If
        ' A NoteID of 0 inserts a new row under this form's NoteType and RefID. Any other value
        ' rewrites the shown note through DBGetSetNotes.
        If NoteID = 0 Then
            Try
                Using connection As New OleDbConnection(ConnectionString)
                    connection.Open()
                    Dim command As New OleDbCommand("Insert into NotesMain (Subject, Details, NoteType, RefID) Values (?, ?, ?, ?)", connection)
                    command.Parameters.AddWithValue("Subject", txtSubject.Text)
                    command.Parameters.AddWithValue("Details", txtDetails.Text)
                    command.Parameters.AddWithValue("NoteType", NoteType)
                    command.Parameters.AddWithValue("RefID", RefID)
                    command.ExecuteNonQuery()
                End Using
            Catch ex As Exception
                Dim errorLog As New renveNix.ErrorLogging
                errorLog.LogError(Reflection.Assembly.GetExecutingAssembly.GetName.Name, Reflection.MethodBase.GetCurrentMethod.Name, ex.Message)
            End Try
        Else
            Dim note As New renveNix.DBGetSetNotes(ConnectionString)
            note.WriteData(NoteID, txtSubject.Text, txtDetails.Text, NoteType, RefID)
        End If
        ' The list is refreshed first, then New clears both boxes and resets NoteID to 0, so the
        ' next Save adds a note instead of overwriting the one just saved.
        FillListBox()
        btnNew.PerformClick()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
