' Gathers shared helpers for text cleanup, email and image checks, image resizing, permission
' lookups, client lookup, help launching, database backup and storing transaction response rows.
' The permission checks return nothing: they read the shared strPublicLoginID and
' strPublicConnectionString and set booPublicSecurityAllowView or booPublicSecurityAllowModify,
' which callers read after the call. Each database helper opens and closes its own OleDb
' connection per call. Failures inside the Try blocks are logged or dropped, so callers see only
' the default result.
Imports System.IO

Module modUtils2


    ''' <summary>
    ''' Strips each listed punctuation character in turn, alternating between two holders so each
    ''' Replace works on the previous result. Letters, digits, spaces, hyphens, underscores and
    ''' double quotes survive; "O'Brien, J." loses the comma, then the period, then the apostrophe,
    ''' giving "OBrien J". The result comes back typed as Object.
    ''' </summary>
    Public Function RemoveIllegalCharacters(ByVal strString As String) As Object
        Dim anyString As Object

        Dim anyString1 As Object

        anyString1 = strString
        anyString = Replace(anyString1, ",", "")
        anyString1 = Replace(anyString, ".", "")
        anyString = Replace(anyString1, "<", "")
        anyString1 = Replace(anyString, ">", "")
        anyString = Replace(anyString1, "?", "")
        anyString1 = Replace(anyString, "/", "")
        anyString = Replace(anyString1, ";", "")
        anyString1 = Replace(anyString, ":", "")
        anyString = Replace(anyString1, "'", "")
        anyString1 = Replace(anyString, "{", "")
        anyString = Replace(anyString1, "[", "")
        anyString1 = Replace(anyString, "]", "")
        anyString = Replace(anyString1, "}", "")
        anyString1 = Replace(anyString, "|", "")
        anyString = Replace(anyString1, "\", "")
        anyString1 = Replace(anyString, "=", "")
        anyString = Replace(anyString1, "+", "")
        anyString1 = Replace(anyString, "`", "")
        anyString = Replace(anyString1, "~", "")
        anyString1 = Replace(anyString, "!", "")
        anyString = Replace(anyString1, "@", "")
        anyString1 = Replace(anyString, "#", "")
        anyString = Replace(anyString1, "$", "")
        anyString1 = Replace(anyString, "%", "")
        anyString = Replace(anyString1, "^", "")
        anyString1 = Replace(anyString, "&", "")
        anyString = Replace(anyString1, "*", "")
        anyString1 = Replace(anyString, "(", "")
        anyString = Replace(anyString1, ")", "")
        Return anyString
    End Function
    Public Function ValidEmailAddress(ByVal EmailAddress As String) As Boolean
        Dim booValidEmailAddress As Boolean = True
        Dim strEmailPattern As String = "^[a-zA-Z][\w\.-]*[a-zA-Z0-9]@[a-zA-Z0-9][\w\.-]*[a-zA-Z0-9]\.[a-zA-Z][a-zA-Z\.]*[a-zA-Z]$"
        ' A Nothing address makes Regex.Match throw, and nothing here catches it.
        Dim emailAddressMatch As System.Text.RegularExpressions.Match = System.Text.RegularExpressions.Regex.Match(EmailAddress, strEmailPattern)
        If emailAddressMatch.Success Then
            booValidEmailAddress = True
            'success
        Else
            booValidEmailAddress = False
        End If
        Return booValidEmailAddress
    End Function
    ''' <summary>
    ''' Stretches the whole source onto a Width by Height canvas without keeping the aspect ratio,
    ''' so a 400x200 image drawn at 100x100 shrinks fourfold across and twofold down. Output is
    ''' always BMP, whatever extension TargetImageName has, and any failure, including a missing
    ''' source, ends in the empty outer Catch.
    ''' </summary>
    Public Sub ResizeImage(ByVal SourceImageName As String, ByVal TargetImageName As String, ByVal Width As Integer, ByVal Height As Integer)
        Try


            Dim imgNewImage As System.Drawing.Bitmap = Nothing
            Dim graImageObject As System.Drawing.Graphics
            Dim imgSourceImage As New System.Drawing.Bitmap(SourceImageName)
            Try
                imgNewImage = New System.Drawing.Bitmap(Width, Height)
                graImageObject = System.Drawing.Graphics.FromImage(imgNewImage)

                graImageObject.InterpolationMode = System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic
                graImageObject.DrawImage(imgSourceImage, New System.Drawing.Rectangle(0, 0, Width, Height), New System.Drawing.Rectangle(0, 0, imgSourceImage.Width, imgSourceImage.Height), System.Drawing.GraphicsUnit.Pixel)
                ' The Graphics is released before saving; the bitmap itself is disposed in Finally
                ' whether or not Save succeeds.
                graImageObject.Dispose()
                imgNewImage.Save(TargetImageName, System.Drawing.Imaging.ImageFormat.Bmp)
            Finally
                ' A Bitmap built from a file path keeps that file locked until disposed, so this
                ' release must run even when drawing fails.
                imgSourceImage.Dispose()
                If imgNewImage IsNot Nothing Then imgNewImage.Dispose()
            End Try
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Only checks that the file exists; the content is never opened, so any existing file passes.
    ''' </summary>
    Public Function ValidateImage(ByVal FileName As String) As Boolean
        Dim booRetVal As Boolean = True

        If Not System.IO.File.Exists(FileName) Then
            booRetVal = False
        End If

        Return booRetVal
    End Function
    Public Function ParseSuffix(ByVal DataToParse As String, ByVal CharactersToParse As Integer) As String
        Dim strSuffix As String = ""
        ' Right returns the last CharactersToParse characters, or the whole string when it is
        ' shorter; ("photo.jpg", 3) gives "jpg".
        strSuffix = Right(DataToParse, CharactersToParse)
        Return strSuffix
    End Function
    Public Sub LiteVersionMessage()
        Const ConstTitle As String = "Smart Salon Manager Free Lite Version"
        Dim strMsg As String = "This feature is unavailable in the free Lite version of Smart Salon Manager" + ControlChars.NewLine
        strMsg = strMsg + "Please contact upgrades.example to obtain an upgrade."
        MsgBox(strMsg, vbInformation, ConstTitle)
    End Sub
    Public Function FormatNumber2(ByVal Number As Double)
        ' Two decimals, leading zero on (-1), no parentheses and no digit grouping (0), so 1234.5
        ' gives "1234.50" and -0.5 gives "-0.50". With no As clause the result is typed Object.
        Return FormatNumber(Number, 2, -1, 0, 0)
    End Function

    ''' <summary>
    ''' The view flag is reset to False first, so a missing row, a False column or any error leaves
    ''' view denied. The column read is the module name plus "View", so "Clients" reads ClientsView.
    ''' There is no admin shortcut here, unlike the modify check.
    ''' </summary>
    Public Sub SecurityViewCheck(ByVal strSecurityViewCheckModuleName)
        ' Stores this method's name in shared state so the log line below can name it.
        strPublicProcedureName = System.Reflection.MethodBase.GetCurrentMethod.Name
        booPublicSecurityAllowView = False

        Try

            Dim strSQL As String
            strSQL = "Select * from SecuritySettings where LoginID=?"
            Using cn As New OleDb.OleDbConnection(strPublicConnectionString)
                cn.Open()
                Dim cmd As New OleDb.OleDbCommand(strSQL, cn)
                ' OleDb binds ? placeholders by position, so "@LoginID" is only a label; a Nothing
                ' login binds as an empty string.
                cmd.Parameters.AddWithValue("@LoginID", If(strPublicLoginID, ""))
                Using dr As OleDb.OleDbDataReader = cmd.ExecuteReader()
                    If (dr.Read()) = True Then
                        ' Only the first matching row counts. A column name not in the table
                        ' throws, is caught below and leaves view denied.
                        If (dr.Item(strSecurityViewCheckModuleName & "View") = True) Then
                            booPublicSecurityAllowView = True
                        End If
                    End If
                    dr.Close()
                End Using
                cn.Close()
            End Using
        Catch ex As Exception
            LogError("modUtils2: " & strPublicProcedureName & ": " & ex.Message() & " ")
        End Try

    End Sub
    ''' <summary>
    ''' Same flow as the view check but against SecuritySettingsMain, reading the module name plus
    ''' "Modify".
    ''' </summary>
    Public Sub SecurityModifyCheck(ByVal SecurityModifyCheckModuleName As String)
        strPublicProcedureName = System.Reflection.MethodBase.GetCurrentMethod.Name

        booPublicSecurityAllowModify = False


        'if the user is the admin lets skip the check and give them full control
        If LCase(strPublicLoginID) = "admin" Then
            booPublicSecurityAllowModify = True
        Else

            Try

                Dim strSQL As String
                strSQL = "Select * from SecuritySettingsMain where LoginID=?"
                Using cn As New OleDb.OleDbConnection(strPublicConnectionString)
                    cn.Open()
                    Dim cmd As New OleDb.OleDbCommand(strSQL, cn)
                    cmd.Parameters.AddWithValue("@LoginID", If(strPublicLoginID, ""))
                    Using dr As OleDb.OleDbDataReader = cmd.ExecuteReader()
                        If (dr.Read()) = True Then
                            If (dr(SecurityModifyCheckModuleName & "Modify") = True) Then
                                booPublicSecurityAllowModify = True
                            End If
                        End If
                        dr.Close()
                    End Using
                    cn.Close()
                End Using
            Catch ex As Exception
                LogError("modUtils:" & strPublicProcedureName & ": " & ex.Message() & " ")
            End Try

        End If

    End Sub
    ''' <summary>
    ''' Exact match on FullName; any matching row returns True, while no row or an error returns
    ''' False.
    ''' </summary>
    Public Function IsAClient(ByVal ClientName As String) As Boolean
        Dim booRetval As Boolean = False
        Try
            Dim strSQL As String
            strSQL = "Select ID from CustomersMain where FullName=?"
            Using cn As New OleDb.OleDbConnection(strPublicConnectionString)
                cn.Open()
                Dim cmd As New OleDb.OleDbCommand(strSQL, cn)
                cmd.Parameters.AddWithValue("@FullName", If(ClientName, ""))
                Using dr As OleDb.OleDbDataReader = cmd.ExecuteReader()
                    If (dr.Read()) Then
                        booRetval = True
                    End If
                    dr.Close()
                End Using
                cn.Close()
            End Using
        Catch ex As Exception
            LogError("modUtils2: " & strPublicProcedureName & ": " & ex.Message() & " ")
        End Try
        Return booRetval
    End Function
    Public Sub DisplayHelp(ByVal HelpFile As String)
        Dim strPath As String

        ' The help file is resolved against the folder holding the running assembly, not the
        ' current directory.
        strPath = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.Location)

        'Open the help file
        RunExternalProgram(strPath & "\" & HelpFile)

    End Sub
    ''' <summary>
    ''' Copies the database file named by the connection string's Data Source into the backup folder
    ''' under a time-stamped name, keeping the source extension.
    ''' </summary>
    Public Sub AutoBackup()
        Dim strLocation As String

        Dim strBackupFromFileName As String
        Dim strBackupToFileName As String
        Dim strDateStamp As String
        Try
            strLocation = GetStringSetting("SettingsMain", "AutoBackupLocation")

            ' An empty setting falls back to a fixed folder.
            If strLocation.Trim = "" Then
                strLocation = "C:\SYSAFENApps\db\"
            End If

            ' The time becomes text in the current culture's format. Slashes become hyphens and
            ' spaces and colons are removed so the stamp fits in a file name; other separators
            ' pass through unchanged.
            strDateStamp = DateTime.Now()
            strDateStamp = strDateStamp.Replace("/", "-")
            strDateStamp = strDateStamp.Replace(" ", "")

            strDateStamp = strDateStamp.Replace(":", "")

            ' The database in use is the connection string's Data Source.
            Dim dataSource As New System.Data.Common.DbConnectionStringBuilder With {.ConnectionString = strPublicConnectionString}
            strBackupFromFileName = CStr(dataSource("Data Source")).Replace("\"c, Path.DirectorySeparatorChar)
            ' Backslashes are converted to the platform separator in both paths.
            strBackupToFileName = (strLocation & "\SYSAFENAppsBackup" & strDateStamp & Path.GetExtension(strBackupFromFileName)).Replace("\"c, Path.DirectorySeparatorChar)
            ' A missing database file is skipped without notice.
            If File.Exists(strBackupFromFileName) Then
                ' File.Copy does not overwrite, so two backups within the same second throw, and
                ' the empty Catch drops the error.
                File.Copy(strBackupFromFileName, strBackupToFileName)
            End If

        Catch ex As Exception
            'no need to output errors right now, as the most likely error is because the backup folder does not exist
        End Try

    End Sub
    ''' <summary>
    ''' Builds the INSERT as literal SQL text, not parameters. Column order and value order must
    ''' stay paired one for one.
    ''' </summary>
    Public Sub WritePaymoverResponses(ByVal DateTimeStamp As DateTime, ByVal OrderID As Integer, ByVal PaymoverOrderID As String, ByVal TransactionType As String, ByVal ResponseCode As String, ByVal ResponseCodeText As String, ByVal BankApprovalCode As String, ByVal ReferenceID As String)
        Dim strSQL As String
        strSQL = "Insert into PaymoverResponses ("
        strSQL = strSQL & "DateTimeStamp, "
        strSQL = strSQL & "OrderID, "
        strSQL = strSQL & "TransactionType, "
        strSQL = strSQL & "PaymoverOrderID, "
        strSQL = strSQL & "ResponseCode, "
        strSQL = strSQL & "ResponseCodeText, "
        strSQL = strSQL & "BankApprovalCode, "
        strSQL = strSQL & "ReferenceID "
        strSQL = strSQL & ") Values ( "
        ' The timestamp is written in the current culture's format inside quotes.
        strSQL = strSQL & "'" & DateTimeStamp & "',"
        strSQL = strSQL & "" & OrderID & ","
        ' Single quotes are doubled so text stays inside its literal: O'Neil becomes 'O''Neil'.
        strSQL = strSQL & "'" & Replace(TransactionType, "'", "''") & "',"
        strSQL = strSQL & "'" & Replace(PaymoverOrderID, "'", "''") & "',"
        strSQL = strSQL & "'" & Replace(ResponseCode, "'", "''") & "',"
        ' ResponseCodeText has quotes removed rather than doubled, so "can't" is stored as "cant".
        strSQL = strSQL & "'" & Replace(ResponseCodeText, "'", "") & "',"
        strSQL = strSQL & "'" & Replace(BankApprovalCode, "'", "''") & "',"
        strSQL = strSQL & "'" & Replace(ReferenceID, "'", "''") & "'"
        strSQL = strSQL & ")"
        RunSQLNoError(strSQL, "modUtilsAppts:" & System.Reflection.MethodBase.GetCurrentMethod.Name)
    End Sub

End Module
