''' <summary>
''' The appointment book's day grid: one row per time slot, one column per employee. The page
''' fills it (frmMainPage1.RefreshGrid); each cell of an appointment keeps the appointment's ID in
''' its Tag.
''' </summary>
Public Class Schedule
    Inherits DataGridView

    Private intPrintRow As Integer

    Public Sub New()
        AllowUserToAddRows = False
        AllowUserToDeleteRows = False
        AllowUserToResizeRows = False
        Me.ReadOnly = True
        MultiSelect = False
        RowHeadersWidth = 80
        AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
    End Sub

    ''' <summary>
    ''' Shows the grid as it stands in a print preview: the employees across, one line per time
    ''' slot, as many pages as the slots need.
    ''' </summary>
    Public Sub GoPreview()
        Dim doc As New Printing.PrintDocument
        AddHandler doc.BeginPrint, Sub() intPrintRow = 0
        AddHandler doc.PrintPage, AddressOf PrintPage
        Dim preview As New PrintPreviewDialog
        preview.Document = doc
        preview.ShowDialog()
    End Sub

    Private Sub PrintPage(ByVal sender As Object, ByVal e As Printing.PrintPageEventArgs)
        Dim area As Rectangle = e.MarginBounds
        Dim lineHeight As Integer = CInt(Font.GetHeight(e.Graphics)) + 6
        Dim colWidth As Integer = area.Width \ (ColumnCount + 1)
        Dim y As Integer = area.Top
        For c As Integer = 0 To ColumnCount - 1
            e.Graphics.DrawString(Columns(c).HeaderText, Font, Brushes.Black, New RectangleF(area.Left + (c + 1) * colWidth, y, colWidth, lineHeight))
        Next
        y += lineHeight
        Do While intPrintRow < RowCount AndAlso y + lineHeight <= area.Bottom
            e.Graphics.DrawString(CStr(Rows(intPrintRow).HeaderCell.Value), Font, Brushes.Black, area.Left, y)
            For c As Integer = 0 To ColumnCount - 1
                Dim cell As Rectangle = New Rectangle(area.Left + (c + 1) * colWidth, y, colWidth, lineHeight)
                If Rows(intPrintRow).Cells(c).Tag IsNot Nothing Then e.Graphics.FillRectangle(New SolidBrush(Rows(intPrintRow).Cells(c).Style.BackColor), cell)
                e.Graphics.DrawRectangle(Pens.Gray, cell)
                e.Graphics.DrawString("" & CStr(Rows(intPrintRow).Cells(c).Value), Font, Brushes.Black, cell)
            Next
            y += lineHeight
            intPrintRow += 1
        Loop
        e.HasMorePages = intPrintRow < RowCount
    End Sub
End Class
