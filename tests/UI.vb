Imports System.Windows.Forms

<Assembly: Xunit.CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the program's own forms from a test: finds their controls by name, clicks them, and answers the
''' modal forms and message boxes that the code opens while a click runs.
''' </summary>
Public Module UI

    ''' <summary>The text of every message box answered so far.</summary>
    Public ReadOnly Messages As New List(Of String)

    ''' <summary>The control of that name anywhere on the form.</summary>
    Public Function Ctl(Of T As Control)(ByVal owner As Control, ByVal name As String) As T
        Dim found As Control() = owner.Controls.Find(name, True)
        If found.Length = 0 Then Throw New ArgumentException(name & " is not on " & owner.Name)
        Return DirectCast(found(0), T)
    End Function

    Public Sub SetText(ByVal owner As Control, ByVal name As String, ByVal text As String)
        Ctl(Of Control)(owner, name).Text = text
    End Sub

    ''' <summary>
    ''' Shows the form (its Load runs) and answers what its Load opens.
    ''' </summary>
    Public Sub Open(ByVal form As Form, ByVal ParamArray onDialogs() As Action(Of Form))
        Run(Sub() form.Show(), onDialogs)
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Clicks the button. Each form that opens modally while its handler runs goes, in turn, to the next of
    ''' the actions given (which fills it in and clicks on it, or closes it); a message box is answered with
    ''' its first button ("Yes" / "OK"), or with the button whose text is given as answer, and its text kept
    ''' in Messages.
    ''' </summary>
    Public Sub Click(ByVal owner As Control, ByVal name As String, ByVal ParamArray onDialogs() As Action(Of Form))
        Run(Sub() Ctl(Of Control)(owner, name).GetType().GetMethod("PerformClick").Invoke(Ctl(Of Control)(owner, name), Nothing), onDialogs)
    End Sub

    ''' <summary>Clicks the grid's cell, as the user does: it becomes the current cell and the grid raises CellClick.</summary>
    Public Sub ClickCell(ByVal grid As DataGridView, ByVal column As Integer, ByVal row As Integer)
        grid.CurrentCell = grid(column, row)
        GetType(DataGridView).GetMethod("OnCellClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(grid, {New DataGridViewCellEventArgs(column, row)})
    End Sub

    ''' <summary>Picks the file in an open-file dialog: types the name into its editable combo box and clicks Open.</summary>
    Public Sub ChooseFile(ByVal dialog As Form, ByVal file As String)
        dialog.Controls.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = file
        dialog.Controls.OfType(Of Button)().First(Function(b) b.Text = "Open").PerformClick()
    End Sub

    ''' <summary>The answer given to the message boxes that come next ("Yes", "No", "OK", "Cancel").</summary>
    Public Answer As String = String.Empty

    Private ReadOnly pending As New Queue(Of Action(Of Form))
    Private ReadOnly seen As New HashSet(Of Form)
    Private ReadOnly appeared As New Dictionary(Of Form, Date)
    Private depth As Integer
    Private failure As Exception

    ''' <summary>
    ''' Runs the work, answering the modal forms it opens, each once it has stood its Settle time; an action that throws closes its form, and the exception is thrown when the
    ''' outermost Run ends, so a failing action fails the test instead of leaving its form open. Actions that
    ''' no form took are dropped then, so they can't answer the next test's forms.
    ''' </summary>
    Public Sub Run(ByVal work As Action, ByVal onDialogs() As Action(Of Form))
        For Each a In onDialogs
            pending.Enqueue(a)
        Next
        For Each f As Form In Application.OpenForms
            seen.Add(f)
        Next
        Dim t As New Timer With {.Interval = 30}
        AddHandler t.Tick, AddressOf Tick
        t.Start()
        depth += 1
        Try
            work()
        Finally
            t.Stop()
            t.Dispose()
            depth -= 1
        End Try
        If depth = 0 Then
            pending.Clear()
            appeared.Clear()
            ' Mono finalizes the fonts, images and back buffers that closed forms leave on a thread of its own,
            ' and libgdiplus can crash when it frees them while this thread draws: they are finalized here,
            ' while this thread waits.
            GC.Collect()
            GC.WaitForPendingFinalizers()
            Dim thrown As Exception = failure
            failure = Nothing
            If thrown IsNot Nothing Then Throw New Exception("A dialog's action failed", thrown)
        End If
    End Sub

    ''' <summary>
    ''' How long a form stands before it is answered: 100 ms, for its Load and first paint; a file dialog 1 s, to
    ''' list its folder (closed earlier, Mono's dialog deadlocks with its listing thread); a print preview 2 s, to
    ''' draw its pages (closed while it draws, Mono's preview hangs).
    ''' </summary>
    Private Function Settle(ByVal f As Form) As TimeSpan
        If TypeOf f Is PrintPreviewDialog Then Return TimeSpan.FromSeconds(2)
        If f.GetType().DeclaringType Is GetType(CommonDialog) Then Return TimeSpan.FromSeconds(1)
        Return TimeSpan.FromMilliseconds(100)
    End Function

    Private Sub Tick(ByVal sender As Object, ByVal e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If seen.Contains(f) OrElse Not f.Visible OrElse Not f.Modal Then Continue For
            If Not appeared.ContainsKey(f) Then appeared(f) = Date.Now
            If Date.Now - appeared(f) < Settle(f) Then Continue For
            seen.Add(f)
            If f.GetType().Name.Contains("MessageBox") Then
                Dim textField = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                Messages.Add(If(textField Is Nothing, f.Text, CStr(textField.GetValue(f))))
                Dim buttons = f.Controls.OfType(Of Button)().ToList()
                Dim chosen = buttons.FirstOrDefault(Function(b) Answer <> "" AndAlso b.Text.Replace("&", "") = Answer)
                If chosen Is Nothing Then chosen = buttons.OrderBy(Function(b) b.Left).FirstOrDefault()
                If chosen Is Nothing Then f.Close() Else chosen.PerformClick()
            ElseIf pending.Count > 0 Then
                Try
                    pending.Dequeue()(f)
                Catch ex As Exception
                    If failure Is Nothing Then failure = ex
                    If Not f.IsDisposed Then f.Close()
                End Try
            Else
                f.Close()
            End If
        Next
    End Sub

End Module
