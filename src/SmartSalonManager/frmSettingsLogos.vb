''' <summary>
''' Shows the two logo images whose file paths are stored in the first row of SettingsMain, and lets
''' the user pick replacements. On load, ReadData fills the two public path fields, then LoadLogo1
''' and LoadLogo2 load each file into its picture box. A file that is missing or unreadable leaves
''' its box empty. Before opening the picture add/edit dialog, the two find buttons record in a
''' shared variable which logo slot is being chosen.
''' </summary>
Public Class frmSettingsLogos

    Public strImageName1 As String
    Public strImageName2 As String
    Dim strSQL As String

    Private Sub frmSettingsLogos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Makes the Escape key close the form through btnClose.
        Me.CancelButton = btnClose
        lblMessage.Text = "Logos will be displayed on Estimates, Repair Orders, Invoices and Payment Receipts." & vbNewLine
        ReadData()
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    Private Sub ReadData()
        Try
            strSQL = "SELECT Logo1, Logo2 from SettingsMain"
            'Connect to the database
            Using db As OleDb.OleDbConnection = New OleDb.OleDbConnection(strPublicConnectionString)
                db.Open()

                Dim dbcmd As OleDb.OleDbCommand
                dbcmd = New OleDb.OleDbCommand(strSQL, db)

                Using rs As OleDb.OleDbDataReader = dbcmd.ExecuteReader
                    ' Only the first row is used; with no rows, both paths keep their previous
                    ' values.
                    If rs.Read Then
                        strImageName1 = rs("Logo1")
                        strImageName2 = rs("Logo2")
                    End If
                    rs.Close()
                End Using
                db.Close()
            End Using
        Catch ex As Exception
            ' Errors are logged rather than shown, and the logo loading below still runs with
            ' whatever paths were already set.
            LogError(Me.Name & ": " & strPublicProcedureName & ": " & ex.Message & " ")
        End Try
        LoadLogo1()
        LoadLogo2()
    End Sub

    Private Sub LoadLogo1()
        Try
            ' Any exception, such as a missing file or a null path, is swallowed so the form still
            ' opens.
            PictureBox1.Image = Image.FromFile(strImageName1)
        Catch
            'Do nothing here
        End Try
    End Sub

    Private Sub LoadLogo2()
        Try
            PictureBox2.Image = Image.FromFile("" & strImageName2)
        Catch
            'Do nothing here
        End Try
    End Sub

    Private Sub btnFindLogo1_Click(sender As Object, e As EventArgs) Handles btnFindLogo1.Click
        ' The tag differs per button ("frmLogos1" vs "frmLogos2"), so it must be set before
        ' ShowDialog.
        strPublicPictureAddEditCalledFrom = "frmLogos1"
        frmToolsPictureAddEdit.ShowDialog()
    End Sub

    Private Sub btnFindLogo2_Click(sender As Object, e As EventArgs) Handles btnFindLogo2.Click
        strPublicPictureAddEditCalledFrom = "frmLogos2"
        frmToolsPictureAddEdit.ShowDialog()
    End Sub
End Class
