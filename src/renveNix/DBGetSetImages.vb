' Reads and updates ImagesMain rows, each of which ties a location, title and notes to a RefID and
' a numeric image type. The four loading methods differ only in their filter: ID; ID plus RefID
' and type; RefID and type; or RefID and type limited to the main image. Each copies the last
' returned row into the shared properties and leaves them untouched when nothing matches.
' GetMainImageLocation returns a location string, falling back to GetInfoByRefIDAndImageType,
' which overwrites the properties as a side effect. WriteData takes every column as a parameter
' and sends one UPDATE through RunSql.RunQuery, while read errors are caught and logged through
' ErrorLogging.
Imports System.Reflection
Public Class DBGetSetImages
    Private _ConnectionString As String
    Private Property ConnectionString() As String
        Get
            Return _ConnectionString
        End Get
        Set(ByVal value As String)
            _ConnectionString = value
        End Set
    End Property
    Private _ImageType As Integer
    Public Property ImageType() As Integer
        Get
            Return _ImageType
        End Get
        Set(ByVal value As Integer)
            _ImageType = value
        End Set
    End Property
    Private _RefID As Integer
    Public Property RefID() As Integer
        Get
            Return _RefID
        End Get
        Set(ByVal value As Integer)
            _RefID = value
        End Set
    End Property
    Private _Location As String
    Public Property Location() As String
        Get
            Return _Location
        End Get
        Set(ByVal value As String)
            _Location = value
        End Set
    End Property
    Private _ImageTitle As String
    Public Property ImageTitle() As String
        Get
            Return _ImageTitle
        End Get
        Set(ByVal value As String)
            _ImageTitle = value
        End Set
    End Property
    Private _Notes As String
    Public Property Notes() As String
        Get
            Return _Notes
        End Get
        Set(ByVal value As String)
            _Notes = value
        End Set
    End Property
    Private _IsMainImage As Boolean
    Public Property IsMainImage() As Boolean
        Get
            Return _IsMainImage
        End Get
        Set(ByVal value As Boolean)
            _IsMainImage = value
        End Set
    End Property
    Public Sub New(ByVal classConnectionString As String)
        'Sets the private variable of the connection string to the public connection string
        ConnectionString = classConnectionString
    End Sub
    ''' <summary>
    ''' Returns the location of the appropriate imagesmain file.
    ''' </summary>
    ''' <param name="refID_1">This is the referencing ID field.  For quotes, it is the JobID.</param>
    ''' <param name="imageType_1">Type of image it is.  1 for current quote</param>
    Public Function GetMainImageLocation(ByVal refID_1 As Integer, _
                                        ByVal imageType_1 As Integer) As String
        ' s starts empty, so an exception before any assignment makes the function return
        ' String.Empty.
        Dim s As String = String.Empty
        ' Only Location is read from this result, and only rows flagged as the main image for this
        ' RefID and type qualify.
        Dim sqlStr As String = "Select ID, Location from ImagesMain where RefID=" _
            & refID_1 _
            & " and ImageType=" & imageType_1 _
            & " and IsMainImage=true"
        Try
            Dim sysafenData As GetData = New GetData(ConnectionString)
            Dim myDS As DataSet = New DataSet
            myDS = sysafenData.ReadData(sqlStr)
            If myDS.Tables(0).Rows.Count > 0 Then
                'Always assumes only one row - will just load the final one.
                For Each thisRow As DataRow In myDS.Tables(0).Rows
                    s = "" & thisRow("Location")
                Next
            Else
                ' With no main image flagged, any image with the same RefID and type is loaded
                ' into the properties and its Location returned. If none exists either, Location
                ' still holds whatever an earlier call left, which may be Nothing.
                GetInfoByRefIDAndImageType(refID_1, imageType_1)
                s = Location
            End If
        Catch ex As Exception
            Dim myError As New ErrorLogging
            Dim appName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim methodName As String = MethodBase.GetCurrentMethod.Name
            ' An exception inside the fallback is logged by that method under its own name and
            ' does not reach this Catch.
            myError.LogError(appName, methodName, ex.Message)
        End Try
        Return s
    End Function
    ''' <summary>
    ''' Loads every column of the row with this ID; with no match the properties keep their earlier
    ''' values.
    ''' </summary>
    Public Sub GetInfoByID(ByVal dbID As Integer)
        Dim sqlStr As String = "Select * from ImagesMain where ID=" & dbID
        Try
            Dim sysafenData As GetData = New GetData(ConnectionString)
            Dim myDS As DataSet = New DataSet
            myDS = sysafenData.ReadData(sqlStr)
            'Always assumes only one row - will just load the final one.
            For Each thisRow As DataRow In myDS.Tables(0).Rows
                ' Val gives 0 for a null or non-numeric value, and its Double is rounded into the
                ' Integer property.
                ImageType = Val("" & thisRow("ImageType"))
                RefID = Val("" & thisRow("RefID"))
                Location = "" & thisRow("Location")
                ImageTitle = "" & thisRow("ImageTitle")
                Notes = "" & thisRow("Notes")
                ' IsMainImage is converted from text, so True or False works. A null becomes an
                ' empty string that cannot convert to Boolean, throwing into the Catch after the
                ' other properties were already set.
                IsMainImage = "" & thisRow("IsMainImage")
            Next
        Catch ex As Exception
            Dim myError As New ErrorLogging
            Dim appName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim methodName As String = MethodBase.GetCurrentMethod.Name
            myError.LogError(appName, methodName, ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' All three values must match, so an ID that belongs to another RefID or image type loads
    ''' nothing.
    ''' </summary>
    Public Sub GetInfo(ByVal imageID As Integer, ByVal refID_1 As Integer, ByVal imageType_1 As Integer)
        'This overload is to specify both the image, and the reference material.
        Dim sqlStr As String = "Select * from ImagesMain where ID=" _
                & imageID _
                & " and RefID=" & refID_1 _
                & " and ImageType=" & imageType_1
        Try
            Dim sysafenData As GetData = New GetData(ConnectionString)
            Dim myDS As DataSet = New DataSet
            myDS = sysafenData.ReadData(sqlStr)
            'Always assumes only one row - will just load the final one.
            For Each thisRow As DataRow In myDS.Tables(0).Rows
                ' ImageType and RefID come from the parameters, which equal the row's values
                ' because the WHERE clause filters on both.
                ImageType = imageType_1
                RefID = refID_1
                Location = "" & thisRow("Location")
                ImageTitle = "" & thisRow("ImageTitle")
                Notes = "" & thisRow("Notes")
                IsMainImage = "" & thisRow("IsMainImage")
            Next
        Catch ex As Exception
            Dim myError As New ErrorLogging
            Dim appName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim methodName As String = MethodBase.GetCurrentMethod.Name
            myError.LogError(appName, methodName, ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Several images can share a RefID and type. The query has no ORDER BY, so which image ends up
    ''' loaded depends on the order the database returns the rows.
    ''' </summary>
    Public Sub GetInfoByRefIDAndImageType(ByVal refID_1 As Integer, _
                                      ByVal imageType_1 As Integer)
        'This refers to images associated with a specific piece of reference material.
        'such as for a job, the quote images... for a client, their profile...
        'maybe for a product, etc.
        Dim sqlStr As String = "Select * from ImagesMain where RefID=" _
                & refID_1 _
                & " and ImageType=" & imageType_1
        Try
            Dim sysafenData As GetData = New GetData(ConnectionString)
            Dim myDS As DataSet = New DataSet
            myDS = sysafenData.ReadData(sqlStr)
            'Always assumes only one row - will just load the final one.
            For Each thisRow As DataRow In myDS.Tables(0).Rows
                ImageType = imageType_1
                RefID = refID_1
                Location = "" & thisRow("Location")
                ImageTitle = "" & thisRow("ImageTitle")
                Notes = "" & thisRow("Notes")
                IsMainImage = "" & thisRow("IsMainImage")
            Next
        Catch ex As Exception
            Dim myError As New ErrorLogging
            Dim appName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim methodName As String = MethodBase.GetCurrentMethod.Name
            myError.LogError(appName, methodName, ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Uses the same filter as GetMainImageLocation's first query, but loads every column into the
    ''' properties. There is no fallback, so with no main image flagged nothing changes.
    ''' </summary>
    Public Sub GetMainImage(ByVal refID_1 As Integer, _
                            ByVal imageType_1 As Integer)
        Dim sqlStr As String = "Select * from ImagesMain where" _
                & " RefID=" & refID_1 _
                & " and ImageType=" & imageType_1 _
                & " and IsMainImage=true"
        Try
            Dim sysafenData As GetData = New GetData(ConnectionString)
            Dim myDS As DataSet = New DataSet
            myDS = sysafenData.ReadData(sqlStr)
            'Always assumes only one row - will just load the final one.
            For Each thisRow As DataRow In myDS.Tables(0).Rows
                ImageType = imageType_1
                RefID = refID_1
                Location = "" & thisRow("Location")
                ImageTitle = "" & thisRow("ImageTitle")
                Notes = "" & thisRow("Notes")
                IsMainImage = "" & thisRow("IsMainImage")
            Next
        Catch ex As Exception
            Dim myError As New ErrorLogging
            Dim appName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
            Dim methodName As String = MethodBase.GetCurrentMethod.Name
            myError.LogError(appName, methodName, ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Every column is replaced, so unchanged fields must be passed with their current values.
    ''' </summary>
    Public Sub WriteData(ByVal iD_1 As Integer, _
             ByVal imageType_1 As String, _
             ByVal refID_1 As Integer, _
             ByVal location_1 As String, _
             ByVal imageTitle_1 As String, _
             ByVal notes_1 As String, _
             ByVal isMainImage_1 As Boolean)
        Dim sqlstr As String = "Update ImagesMain SET "
        ' The image type arrives as text and Val turns it into a number, so "1" writes 1 and text
        ' without leading digits writes 0.
        sqlstr = sqlstr & "ImageType=" & Val(imageType_1) & ", "
        sqlstr = sqlstr & "RefID=" & refID_1 & ", "
        sqlstr = sqlstr & "Location='" & Replace(location_1, "'", "''") & "', "
        sqlstr = sqlstr & "ImageTitle='" & Replace(imageTitle_1, "'", "''") & "', "
        sqlstr = sqlstr & "Notes='" & Replace(notes_1, "'", "''") & "', "
        ' A Boolean concatenates as the literal True or False, the same form the read queries
        ' compare against.
        sqlstr = sqlstr & "IsMainImage=" & isMainImage_1 & " "
        sqlstr = sqlstr & " where ID=" & iD_1

        Dim sysafenSql As New RunSql(ConnectionString)
        ' The label sent with the query is DBGetSetImages:WriteData, built from the declaring type
        ' and method name.
        sysafenSql.RunQuery(sqlstr, System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.Name & ":" & System.Reflection.MethodBase.GetCurrentMethod.Name)
    End Sub

End Class
