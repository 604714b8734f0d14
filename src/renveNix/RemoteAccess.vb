''' <summary>
''' Treats an address string as remote whenever its first dot-separated part is not 192, keeping all
''' four parsed parts in fields between calls. Val turns non-numeric text into 0, so an empty string
''' yields a first part of 0 and counts as remote.
''' </summary>
Public Class RemoteAccess


    Private intIP1 As Integer
    Private intIP2 As Integer
    Private intIP3 As Integer
    Private intIP4 As Integer

    Sub New()

    End Sub

    Public Function IsRemote(ByVal IPAddress As String) As Boolean
        Dim boolIsRemote As Boolean = False

        ParseIP(IPAddress)
        If intIP1 <> 192 Then
            boolIsRemote = True
        End If

        Return boolIsRemote

    End Function


    Private Sub ParseIP(ByVal IPAddress As String)
        Try
            Dim ip_ary As String() = IPAddress.Split(".".ToCharArray())
            intIP1 = CInt(Val("" & ip_ary(0)))
            intIP2 = CInt(Val("" & ip_ary(1)))
            intIP3 = CInt(Val("" & ip_ary(2)))
            intIP4 = CInt(Val("" & ip_ary(3)))
        Catch ex As Exception

        End Try

    End Sub

End Class
