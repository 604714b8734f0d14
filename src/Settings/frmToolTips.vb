' Lets the user mark every row of the ToolTipsMain table as disabled or enabled in one step, after
' a Yes/No confirmation. The constructor stores the connection string and app initials. Load
' applies the window settings and maps Escape to the Close button. Both buttons go through one
' helper that builds the UPDATE and passes it to RunSql.
Option Explicit On
Imports renveNix

Public Class frmToolTips

#Region " Fields, Properties, and Constructors "

    Private Property ConnectionString() As String
    Private Property AppInitials() As String

    Public Sub New(ByVal classConnectionString As String, ByVal classAppInitials As String)

        InitializeComponent()
        Me.ConnectionString = classConnectionString
        Me.AppInitials = classAppInitials

    End Sub
#End Region

#Region " Form Events "
    Private Sub frmToolTips_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        SetFormProperties()
        ' Setting CancelButton makes the Escape key act as a click on btnClose.
        Me.CancelButton = Me.btnClose

    End Sub
#End Region

#Region " Private Methods "
    Private Sub SetFormProperties()

        Try

            Me.StartPosition = FormStartPosition.CenterScreen
            Me.BackColor = System.Drawing.Color.White
            Me.FormBorderStyle = FormBorderStyle.Sizable
            ' The icon file name comes from the app initials, so "ABC" gives "ABC.ico", looked up
            ' relative to the current directory. If loading fails, the Catch block leaves the
            ' default icon in place.
            Me.Icon = New System.Drawing.Icon(Me.AppInitials & ".ico")

        Catch ex As System.Exception

        End Try

    End Sub

#End Region

#Region " Control Events "
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click

        Me.Close()

    End Sub
    Private Sub btnDisableAllToolTips_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDisableAllToolTips.Click

        Dim answer As System.Windows.Forms.DialogResult
        Dim msg As String = "Disable all ToolTips?" & vbCrLf
        answer = MessageBox.Show(msg, "", MessageBoxButtons.YesNo)

        ' Only a Yes answer writes anything; No leaves the table as it is.
        If answer.Equals(Windows.Forms.DialogResult.Yes) Then
            DisableEnableAllToolTips(True)

        End If

    End Sub
    ''' <summary>
    ''' The Boolean is joined into the text, so True gives "Update ToolTipsMain SET Disable=True".
    ''' With no WHERE clause, every row gets the value. "ToolTipsSettings" is passed to RunQuery as
    ''' its second argument.
    ''' </summary>
    Private Sub DisableEnableAllToolTips(ByVal disable As Boolean)

        Dim strSql As String = String.Empty

        strSql = "Update ToolTipsMain SET "
        strSql &= "Disable=" & disable & ""

        Dim run As New RunSql(Me.ConnectionString)
        run.RunQuery(strSql, "ToolTipsSettings")


    End Sub

    Private Sub btnEnableAllToolTips_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnableAllToolTips.Click

        Dim answer As System.Windows.Forms.DialogResult
        Dim msg As String = "Enable all ToolTips?" & vbCrLf
        answer = MessageBox.Show(msg, "", MessageBoxButtons.YesNo)

        If answer.Equals(Windows.Forms.DialogResult.Yes) Then
            DisableEnableAllToolTips(False)

        End If

    End Sub
#End Region

End Class
