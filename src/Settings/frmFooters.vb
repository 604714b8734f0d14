' Edits one footer text stored in the SettingsMain table, with the footer chosen by the integer
' type passed to the constructor. On load the type sets the caption and label, then ReadData
' copies the matching column of the first row into the text box, and last the window style and
' icon are applied. Save and Close writes the text back to that same column with an UPDATE that
' has no WHERE clause, so every row of SettingsMain receives it. The strSQL field is shared by
' ReadData and the save handler, and the same seven type-to-column pairs appear in both Select
' Case blocks, so they must be kept in step.
Imports System.Data.OleDb
Imports renveNix
Imports System.Reflection


Public Class frmFooters
    ''' <summary>
    ''' ReadData sets this to the SELECT and the save handler overwrites it with an UPDATE; if
    ''' FooterType matches no case, the save handler passes the SELECT left here to RunQuery.
    ''' </summary>
    Private strSQL As String

    Private Property ConnectionString() As String
    ''' <summary>
    ''' Compared against Enums.FooterTypes members to pick both the caption and the database column;
    ''' a value matching none leaves the designer caption and an empty text box.
    ''' </summary>
    Private Property FooterType() As Integer
    Private Property AppInitials() As String


    ''' <summary>
    ''' Values are only stored here; nothing is read from the database until the Load event fires.
    ''' </summary>
    Public Sub New(ByVal classFooterType As Integer, ByVal classConnectionString As String,
                   ByVal classAppInitials As String)
        InitializeComponent()
        FooterType = classFooterType
        ConnectionString = classConnectionString
        AppInitials = classAppInitials
    End Sub

    Private Sub frmFooters_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Pressing Escape triggers btnClose, which closes the form without saving.
        Me.CancelButton = Me.btnClose
        SetupCaption()
        ReadData()
        SetFormProperties()
    End Sub

    Private Sub SetFormProperties()
        Try
            Me.StartPosition = FormStartPosition.CenterScreen
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.BackColor = Color.White
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            ' The icon is read from a file named after AppInitials in the current directory, for
            ' example AB gives AB.ico; if it cannot be opened the empty Catch ignores it and the
            ' properties set above stay in effect.
            Me.Icon = New Icon(AppInitials & ".ico")
        Catch ex As Exception

        End Try

    End Sub

    Private Sub SetupCaption()
        ' Text is the window title and lblFooter repeats it inside the form.
        Select Case FooterType
            Case Enums.FooterTypes.PayReceipt
                Text = "Pay Receipt Footer"
                lblFooter.Text = "Pay Receipt Footer"
            Case Enums.FooterTypes.ReturnFooter
                Text = "Return Footer"
                lblFooter.Text = "Return Footer"
            Case Enums.FooterTypes.Estimate
                Text = "Estimate Footer"
                lblFooter.Text = "Estimate Footer"
            Case Enums.FooterTypes.Invoice
                Text = "Invoice Footer"
                lblFooter.Text = "Invoice Footer"
            Case Enums.FooterTypes.CustomerStatement
                Text = "Customer Statement Footer"
                lblFooter.Text = "Customer Statement Footer"
            Case Enums.FooterTypes.RepairOrder
                Text = "Repair Order Footer"
                lblFooter.Text = "Repair Order Footer"
            Case Enums.FooterTypes.RepairOrder2
                Text = "Repair Order 2 Footer"
                lblFooter.Text = "Repair Order 2 Footer"
        End Select
    End Sub

    Private Sub ReadData()
        Try
            strSQL = "SELECT * from SettingsMain"
            Using conn As New OleDbConnection(ConnectionString)
                conn.Open()
                Dim command As New OleDbCommand(strSQL, conn)
                Using reader As OleDbDataReader = command.ExecuteReader
                    ' Only the first row returned is read; an empty table leaves the text box
                    ' empty while Save and Close stays enabled.
                    If reader.Read Then
                        Select Case FooterType
                            Case Enums.FooterTypes.PayReceipt
                                ' Prefixing an empty string turns a DBNull column into empty text
                                ' rather than raising an exception; the same holds for each case
                                ' below.
                                txtFooter.Text = "" & reader("PaymentReceiptFooter")
                            Case Enums.FooterTypes.ReturnFooter
                                txtFooter.Text = "" & reader("ReturnFooter")
                            Case Enums.FooterTypes.Estimate
                                txtFooter.Text = "" & reader("EstimateFooter")
                            Case Enums.FooterTypes.Invoice
                                txtFooter.Text = "" & reader("InvoiceFooter")
                            Case Enums.FooterTypes.CustomerStatement
                                txtFooter.Text = "" & reader("CustomerStatementFooter")
                            Case Enums.FooterTypes.RepairOrder
                                txtFooter.Text = "" & reader("RepairOrderFooter")
                            Case Enums.FooterTypes.RepairOrder2
                                txtFooter.Text = "" & reader("RepairOrder2Footer")
                        End Select
                    End If
                    reader.Close()
                End Using
                conn.Close()
            End Using
        Catch ex As Exception
            ' On a read error the text box stays empty, and Save and Close is disabled so that
            ' empty text cannot be stored over the existing footer.
            btnSaveAndClose.Enabled = False
            Dim ErrFile As New ErrorLogging
            Dim AppName As String = Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim ProcName As String = MethodBase.GetCurrentMethod.Name
            ErrFile.LogError(AppName, ProcName, ex.Message)
        End Try
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnSaveAndClose_Click(sender As Object, e As EventArgs) Handles btnSaveAndClose.Click
        ' Each single quote is doubled so the text stays within the quoted SQL literal, for
        ' example Don't becomes Don''t.
        Dim noSingleQuoteReplace As String = Replace(txtFooter.Text, "'", "''")
        Select Case FooterType
            Case Enums.FooterTypes.PayReceipt
                ' With no WHERE clause the footer is written to every row of SettingsMain.
                strSQL = "Update SettingsMain SET PaymentReceiptFooter='" & noSingleQuoteReplace & "'"
            Case Enums.FooterTypes.ReturnFooter
                strSQL = "Update SettingsMain SET ReturnFooter='" & noSingleQuoteReplace & "'"
            Case Enums.FooterTypes.Estimate
                strSQL = "Update SettingsMain SET EstimateFooter='" & noSingleQuoteReplace & "'"
            Case Enums.FooterTypes.Invoice
                strSQL = "Update SettingsMain SET InvoiceFooter='" & noSingleQuoteReplace & "'"
            Case Enums.FooterTypes.CustomerStatement
                strSQL = "Update SettingsMain SET CustomerStatementFooter='" & noSingleQuoteReplace & "'"
            Case Enums.FooterTypes.RepairOrder
                strSQL = "Update SettingsMain SET RepairOrderFooter='" & noSingleQuoteReplace & "'"
            Case Enums.FooterTypes.RepairOrder2
                strSQL = "Update SettingsMain SET RepairOrder2Footer='" & noSingleQuoteReplace & "'"
        End Select
        Dim runSqlC As New RunSql(ConnectionString)
        ' The label passed with the statement is built by reflection as
        ' frmFooters:btnSaveAndClose_Click, and the form closes once RunQuery returns.
        runSqlC.RunQuery(strSQL, MethodBase.GetCurrentMethod.DeclaringType.Name & ":" & MethodBase.GetCurrentMethod.Name)
        Me.Close()
    End Sub
End Class
