Imports System.Globalization
Imports System.Resources
Imports System.Threading

Module Language

    'Set new RM for the current thread CultureInfo

    Public rm As ResourceManager

    Dim strResourcesPath As String = System.Windows.Forms.Application.StartupPath

    ''' <summary>
    ''' A Nothing culture also equals "" in VB, so it falls back to en-US too. The default is stored
    ''' back for later calls.
    ''' </summary>
    Public Sub ChangeCulture()

        'If we did not specify a startup culture then use en-US

        If PublicVars.strPublicCulture = "" Then

            PublicVars.strPublicCulture = "en-US"

        End If

        SetResource(PublicVars.strPublicCulture)

    End Sub

    ''' <summary>
    ''' Both cultures are set so that formatting and resource lookup follow the same culture. An
    ''' unknown name throws CultureNotFoundException.
    ''' </summary>
    Sub SetCulture(ByVal Culture As String)


        'Declare the requested culture
        Dim frCulture As New System.Globalization.CultureInfo(Culture)

        'Change the culture of the current Thread Culture and UI Culture

        Thread.CurrentThread.CurrentCulture = frCulture
        Thread.CurrentThread.CurrentUICulture = frCulture

    End Sub

    ''' <summary>
    ''' The base name comes from the Culture argument. For example, en-US gives base name
    ''' resource.en-US, looked up in the startup folder.
    ''' </summary>
    Function SetResource(ByVal Culture As String)

        'Make the resource manager

        rm = ResourceManager.CreateFileBasedResourceManager("resource." & Culture, strResourcesPath & "\", Nothing)

        Return rm

    End Function

End Module
