''' <summary>
''' A dialog for adding a new expense or editing an existing one. On load it styles the form and
''' fills the category list from the categories already stored in ExpensesMain. It then checks
''' frmMain.strButtonClicked: for "Edit" it loads the record for ExpenseID, and otherwise it
''' replaces ExpenseID with the ID that GetMainID returns. Saving checks the name, writes the
''' expense under ExpenseID, records a transaction for the amount, and closes the form.
''' </summary>
Public Class frmMod
    Private booPassValidations As Boolean
    Public strImageName As String
    Public strContactPhone As String
    Private strSQL As String
    Private FormattingProcs As New renveNix.FormattingProcs
    Private TranslateDates As New renveNix.TranslateDates
    Private Property ConnectionString As String
    Private Property AppInitials As String
    Private Property LoginID As String
    ''' <summary>
    ''' Comes from the constructor, but in add mode the load handler overwrites it before ReadData
    ''' or WriteData can use it.
    ''' </summary>
    Private Property ExpenseID As Integer

    Sub New(ByVal classConnectionString As String, ByVal classAppInitials As String, ByVal classLoginID As String, ByVal classExpenseID As Integer)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ConnectionString = classConnectionString
        AppInitials = classAppInitials
        LoginID = classLoginID
        ExpenseID = classExpenseID
    End Sub

    Private Sub frmMod_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        SetFormProperties()
        Me.CancelButton = btnClose
        PopulateCombos()
        'Are we adding a new Expense or Modifying an existing one?
        If frmMain.strButtonClicked = "Edit" Then
            'Modify Existing Expense
            Me.Text = "Edit Expense"
            ReadData()
        Else
            'Adding New Expense
            Me.Text = "Add Expense"
            Dim GetMainID As New renveNix.DBGetSetCommon(ConnectionString)
            ' The record that WriteData saves later in add mode is keyed by the ID returned here,
            ' not by the one passed to the constructor.
            ExpenseID = GetMainID.GetMainID("ExpensesMain", "ExpenseName", LoginID)
        End If
        ' The admin login skips the permission check, so Save stays enabled for it.
        If LoginID <> "admin" Then
            ' This only changes whether Save is enabled when GetValidateLogin is true; otherwise
            ' the button keeps its designer state.
            ValidateSecurity()
        End If
    End Sub

    Private Sub SetFormProperties()
        Try
            Me.StartPosition = FormStartPosition.CenterScreen
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.BackColor = Color.White
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            ' The icon is loaded from a file named after AppInitials and is set last, so if it
            ' fails the Catch keeps the properties already applied.
            Me.Icon = New Icon(AppInitials & ".ico")
        Catch ex As Exception
            'Do Nothing
        End Try
    End Sub

    Private Sub PopulateCombos()
        strSQL = "SELECT DISTINCT(Category) from ExpensesMain order by Category"
        Try
            Dim MyDAL As New renveNix.GetData(ConnectionString)
            Dim MyDS As New DataSet
            Dim Row As DataRow
            MyDS = MyDAL.ReadData(strSQL)
            For Each Row In MyDS.Tables(0).Rows
                ' Joining with "" makes every item a string, so a null category is added as an
                ' empty entry.
                cmbCategory.Items.Add("" & Row.Item("Category"))
            Next
        Catch ex As Exception
            Dim ErrorLogging As New renveNix.ErrorLogging
            Dim AssemblyName As String = Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim MethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            ' When the read fails, the error is logged and the list keeps only the items added
            ' before the failure.
            ErrorLogging.LogError(AssemblyName, MethodName, ex.Message)
        End Try
    End Sub

    Private Sub ReadData()
        Dim MyGetterSetter As New renveNix.DBGetSetExpenses(ConnectionString)
        MyGetterSetter.GetInfo(ExpenseID)
        cmbCategory.Text = MyGetterSetter.Category
        txtAmountPaid.Text = FormattingProcs.FormatNumber2(MyGetterSetter.AmountPaid)
        txtExpenseName.Text = MyGetterSetter.ExpenseName
        txtNotes.Text = MyGetterSetter.Notes
        dtDatePaid.Value = MyGetterSetter.DatePaid
    End Sub

    Private Function PassValidations() As Boolean
        'Are we good to save?
        PassValidations = True

        ' Only the name is checked, and it must not be blank after trimming; the amount is not
        ' checked here, and Val turns text that is not a number into 0.
        If Trim(txtExpenseName.Text) = "" Then
            PassValidations = False
            MsgBox("Invalid Expense Name.")
        End If
    End Function

    Private Sub WriteData()
        Dim MyGetterSetter As New renveNix.DBGetSetExpenses(ConnectionString)
        'Saving the new or edited Expense
        MyGetterSetter.WriteData(ExpenseID, txtExpenseName.Text, cmbCategory.Text, txtNotes.Text, dtDatePaid.Value, Val(txtAmountPaid.Text), 0, 0, 0)

        'Record a transaction for the saved Expense
        Dim MyTransactionGetterSetter As New renveNix.DBGetSetTransactions(ConnectionString)
        Dim dblTransactionAmount As Double
        ' Val reads only the leading numeric part of the text, so "12.50abc" gives 12.5, "1,234"
        ' gives 1 and "abc" gives 0.
        dblTransactionAmount = Val(txtAmountPaid.Text)
        ' A transaction is recorded on every save, including edits, and it is stamped with the
        ' current time rather than dtDatePaid.
        MyTransactionGetterSetter.ProcessTransaction(Date.Now, ExpenseID, renveNix.Enums.TransactionTypes.Expenses, dblTransactionAmount, 0, 0, LoginID)
    End Sub

    Private Sub btnClose_Click_1(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnSaveAndClose_Click(sender As Object, e As EventArgs) Handles btnSaveAndClose.Click
        ' When validation fails the form stays open, so the user can correct the entry.
        If PassValidations() = True Then
            WriteData()
            Me.Close()
        End If
    End Sub

    Private Sub txtAmountPaid_LostFocus(sender As Object, e As System.EventArgs) Handles txtAmountPaid.LostFocus
        ' Leaving the box reformats the text as a number, so text that is not a number becomes a
        ' formatted 0.
        txtAmountPaid.Text = FormattingProcs.FormatNumber2(Val(txtAmountPaid.Text))
    End Sub

    Private Sub ValidateSecurity()
        Dim MySecurity As New renveNix.Security(ConnectionString)

        If MySecurity.GetValidateLogin = True Then
            'Allow the user to edit data only if they have edit permission to this program
            If MySecurity.AllowModify("Expenses", LoginID) Then btnSaveAndClose.Enabled = True Else btnSaveAndClose.Enabled = False
        End If
    End Sub

End Class
