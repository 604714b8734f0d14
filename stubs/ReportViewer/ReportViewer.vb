' Stand-in for Microsoft.Reporting.WinForms, the report viewer that no package registry serves. It is
' no renderer and reads no .rdlc: it shows what the code hands the viewer, the report's name and the
' rows of each data source (subreports' sources included) in a grid. Only the members the suite calls.
Imports System.Collections.ObjectModel

Public Enum DisplayMode
    Normal
    PrintLayout
End Enum

Public Class ReportDataSource
    Public Property Name As String
    ''' <summary>A DataTable or a BindingSource over one.</summary>
    Public Property Value As Object

    Public Sub New()
    End Sub

    Public Sub New(ByVal name As String, ByVal dataSourceValue As Object)
        Me.Name = name
        Value = dataSourceValue
    End Sub
End Class

Public Class ReportDataSourceCollection
    Inherits Collection(Of ReportDataSource)
End Class

Public Class SubreportProcessingEventArgs
    Inherits EventArgs
    Public ReadOnly Property DataSources As New ReportDataSourceCollection
End Class

Public Delegate Sub SubreportProcessingEventHandler(ByVal sender As Object, ByVal e As SubreportProcessingEventArgs)

Public Class LocalReport
    Public Property ReportEmbeddedResource As String
    Public Property EnableExternalImages As Boolean
    Public ReadOnly Property DataSources As New ReportDataSourceCollection
    Public Event SubreportProcessing As SubreportProcessingEventHandler

    ''' <summary>The sources that the subreport handlers hand in, asked for once a refresh.</summary>
    Friend Function SubreportDataSources() As ReportDataSourceCollection
        Dim e As New SubreportProcessingEventArgs
        RaiseEvent SubreportProcessing(Me, e)
        Return e.DataSources
    End Function
End Class

Public Class ReportViewer
    Inherits UserControl

    Public ReadOnly Property LocalReport As New LocalReport
    Private mode As DisplayMode

    Public Sub SetDisplayMode(ByVal displayMode As DisplayMode)
        mode = displayMode
    End Sub

    Public Sub Clear()
        Controls.Clear()
    End Sub

    ''' <summary>Shows the report's name, then one titled grid per data source, top to bottom.</summary>
    Public Sub RefreshReport()
        Clear()
        AutoScroll = True
        Stack(New Label With {.Name = "ReportName", .Text = LocalReport.ReportEmbeddedResource, .Height = 24,
                              .Font = New Font(Font, FontStyle.Bold)})
        For Each source In LocalReport.DataSources.Concat(LocalReport.SubreportDataSources())
            Dim grid As New DataGridView With {.Name = source.Name, .DataSource = source.Value, .ReadOnly = True,
                .AllowUserToAddRows = False, .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells}
            Dim rows As Integer = If(TypeOf source.Value Is DataTable, CType(source.Value, DataTable).Rows.Count,
                                     CType(source.Value, BindingSource).Count)
            Stack(New Label With {.Text = source.Name & ": " & rows & " rows", .Height = 20})
            grid.Height = (Math.Min(rows, 10) + 2) * 22
            Stack(grid)
        Next
    End Sub

    Private Sub Stack(ByVal item As Control)
        item.Dock = DockStyle.Top
        Controls.Add(item)
        item.BringToFront()
    End Sub
End Class
