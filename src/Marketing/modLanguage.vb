Imports System.Resources
Imports System.Globalization
Imports System.Threading


Module modLanguage

    'Used to access specific key value
    Public rm As ResourceManager

    'Path to Culture resource files
    Private strResourcesPath As String = Application.StartupPath

    ''' <summary>
    ''' Changes Culture information and recreates res object
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub ChangeCulture()

        'If language information cannot be found make it english
        If frmMain.strCulture = "" Then
            ' Comparing with "" in VB also matches Nothing, so an unset culture falls back to US
            ' English too.
            frmMain.strCulture = "en-US"
        End If

        'Set ResoureManager
        SetResource(frmMain.strCulture)


    End Sub

    ''' <summary>
    ''' Sets applications Culture information
    ''' </summary>
    ''' <param name="Culture"></param>
    ''' <remarks></remarks>
    Public Sub SetCulture(ByVal Culture As String)
        'Create the new culture info
        Dim ci As New CultureInfo(Culture)

        'Apply culture info
        Thread.CurrentThread.CurrentCulture = ci
        ' Only the current thread changes. CurrentCulture drives number and date formatting,
        ' CurrentUICulture drives resource lookup. rm is not rebuilt here.
        Thread.CurrentThread.CurrentUICulture = ci
    End Sub

    ''' <summary>
    ''' Sets ResourceManager Object
    ''' </summary>
    ''' <param name="Culture"></param>
    ''' <remarks></remarks>
    Public Function SetResource(ByVal Culture As String) As Object
        'Recreate the ResourceManager
        rm = ResourceManager.CreateFileBasedResourceManager("resource." & Culture, strResourcesPath & "\", Nothing)

        ' rm reads resource.<culture>.resources from the startup folder.
        Return rm
    End Function

End Module
