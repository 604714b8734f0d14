' Lets the user pick an Access .accdb file, shows its full path in a text box, and when the form
' closes turns that path into an ACE OLE DB connection string. That string goes into the shared
' PublicConnectionString, which the data access helpers read, and into the saved PathToData
' setting. Load writes the instructions and clears the box. Find fills the box from a file dialog,
' Continue closes the form so the closing handler saves, and Exit ends the application.
Imports System.IO
Public Class frmToolsSelectAccessDatabase
    Dim strDBName As String
    Dim strDBFileNameAndPath As String
    Dim strInstructions As String

    ''' <summary>
    ''' This runs on every close, including Continue and the title bar button. It saves the path the
    ''' text box holds, unless the box is empty.
    ''' </summary>
    Private Sub frmToolsSelectAccessDatabase_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If txtDatabasePath.Text.Trim() = "" Then Exit Sub
        ' Example: C:\SYSAFENApps\db\SYSAFENApps.accdb becomes
        ' "Provider=Microsoft.ACE.OLEDB.12.0;Data
        ' Source=C:\SYSAFENApps\db\SYSAFENApps.accdb;Persist Security Info=False;".
        PublicConnectionString = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & txtDatabasePath.Text & ";Persist Security Info=False;"
        ' Save writes the user settings to disk, so the connection string lasts beyond this run
        ' and not just in memory.
        My.Settings.PathToData = PublicConnectionString
        My.Settings.Save()
    End Sub

    Private Sub frmToolsSelectAccessDatabase_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "Select Database"
        strInstructions = "This window allows you to connect to a Database." & vbNewLine & vbNewLine
        strInstructions = strInstructions & "1. Click Find to choose a Database File on your" & vbNewLine
        strInstructions = strInstructions & "Local Computer or/and Network." & vbNewLine
        strInstructions = strInstructions & "2. Select the correct Database (SYSAFENApps.accdb)" & vbNewLine & vbNewLine
        strInstructions = strInstructions & "By Default it can be found here ... " & vbNewLine
        strInstructions = strInstructions & "C:\SYSAFENApps\db" & vbNewLine

        lblInstructions.Text = strInstructions
        ' Because the box starts empty, closing without using Find saves nothing and leaves the
        ' earlier setting in place.
        txtDatabasePath.Text = ""
        SetFormProperties()
    End Sub
    Private Sub SetFormProperties()
        Try
            Me.StartPosition = FormStartPosition.CenterScreen
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.BackColor = Color.White
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            ' The icon file is looked up by relative path. If it is missing, the exception is
            ' swallowed, and since this is the last step, the settings above have already taken
            ' effect.
            Me.Icon = New Icon("se.ico")

        Catch ex As Exception

        End Try
    End Sub
    Private Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click
        Dim dlgAccess As OpenFileDialog = New OpenFileDialog
        Dim strDBFullFilePath As String = ""
        Dim strDBFileName As String
        With dlgAccess
            .Filter = "Supported SYSAFEN Database|*.accdb"
            .Title = "Select Database File"
            .Multiselect = False
            ' The dialog refuses names of files that don't exist, so the path copied into the box
            ' names a real file when it is picked.
            .CheckFileExists = True
            .InitialDirectory = "C:\SYSAFENApps\db"
            ' After a cancel, any earlier path in the box is kept.
            If .ShowDialog() <> DialogResult.OK Then
                .Dispose()
                Exit Sub
            End If
            strDBFileName = Path.GetFileName(.FileName)
            strDBName = strDBFileName
            strDBFullFilePath = .FileName
            .Dispose()
        End With
        Try
            txtDatabasePath.Text = strDBFullFilePath
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub btnContinue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnContinue.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' End stops the whole application at once rather than closing only this form.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        End
    End Sub
End Class
