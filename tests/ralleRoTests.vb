Imports System.IO
Imports Xunit

''' <summary>
''' 023 ralleRo, the help program, started as 024's Help menu starts it: the topic in the login's ModuleArguments
''' row, then ralleRo.exe with the connection string and the login. Mono's --trace shows the file it hands to
''' Process.Start and the message it shows.
''' </summary>
Public Class ralleRoTests

    Private ReadOnly cs As String = TestDb.NewDatabase("ss")

    ''' <summary>Runs the program until it shows a message or ends; gives the calls it made.</summary>
    Private Shared Function Run(ByVal arguments As String) As String
        Dim start As New ProcessStartInfo("mono", "--trace=M:System.Diagnostics.Process:Start,M:Microsoft.VisualBasic.Interaction:MsgBox """ &
                                          New Uri(GetType(ralleRo.frmMain).Assembly.CodeBase).LocalPath & """ " & arguments) With {.UseShellExecute = False, .RedirectStandardOutput = True}
        Dim seen As New Text.StringBuilder
        Using program As Process = Process.Start(start), done As New Threading.ManualResetEvent(False)
            AddHandler program.OutputDataReceived, Sub(sender, e)
                                                       SyncLock seen
                                                           seen.AppendLine(e.Data)
                                                       End SyncLock
                                                       If e.Data Is Nothing OrElse e.Data.Contains("Interaction:MsgBox") Then done.Set()
                                                   End Sub
            program.BeginOutputReadLine()
            done.WaitOne(60000)
            Try
                If Not program.HasExited Then program.Kill()
            Catch ended As ComponentModel.Win32Exception
                ' It ended between the check and the kill.
            End Try
            ' The output's last line may come after the kill; it must come before done is disposed.
            program.WaitForExit()
        End Using
        Return seen.ToString()
    End Function

    Private Function RunTopic(ByVal topic As Integer) As String
        Dim arguments As New renveNix.ModuleArguments(cs, "admin", 15)
        arguments.WriteSingleIntegerItem("Option1Numeric", topic)
        Return Run(cs.Replace(" ", "~") & " admin")
    End Function

    <Fact>
    Public Sub EachManualTopicOpensItsPdfBesideTheProgram()
        For Each topic In {New With {.Code = 5, .Name = "customers.pdf"}, New With {.Code = 10, .Name = "Employees.pdf"},
                           New With {.Code = 20, .Name = "LaborServices.pdf"}, New With {.Code = 25, .Name = "PartsProducts.pdf"},
                           New With {.Code = 30, .Name = "Scheduling.pdf"}, New With {.Code = 40, .Name = "Suppliers.pdf"}}
            Dim opened As Text.RegularExpressions.Match = Text.RegularExpressions.Regex.Match(RunTopic(topic.Code), "Process:Start \(string\)\(\[STRING:[^:]*:(.*)\]\)")
            Assert.True(opened.Success, "topic " & topic.Code & " opened nothing")
            Dim pdf As String = opened.Groups(1).Value.Replace("\", "/")
            Assert.Equal(topic.Name, Path.GetFileName(pdf))
            Assert.StartsWith("%PDF", File.ReadAllText(pdf))
        Next
    End Sub

    <Fact>
    Public Sub AnUnknownTopicOpensNothing()
        Dim calls As String = RunTopic(45)
        Assert.DoesNotContain("Process:Start", calls)
        Assert.DoesNotContain("MsgBox", calls)
    End Sub

    <Fact>
    Public Sub RunWithNoArgumentsSaysItCannotBeRunDirectly()
        Dim calls As String = Run("")
        Assert.Contains("This file cannot be executed directly.", calls)
        Assert.DoesNotContain("Process:Start", calls)
    End Sub

End Class
