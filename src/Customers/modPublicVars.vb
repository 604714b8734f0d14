''' <summary>
''' VDPair pairs any value with display text, and ToString returns the text, so anything that shows
''' it through ToString sees the description while Value is kept.
''' </summary>
Public Class VDPair
    Public Value As Object
    Public Description As String
    Public Sub New(ByVal NewValue As Object, ByVal NewDescription As String)
        Value = NewValue
        Description = NewDescription
    End Sub

    Public Overrides Function ToString() As String
        Return Description
    End Function

End Class

''' <summary>
''' Globals shared by all forms; for example, PublicPictureAddEditCalledFrom picks the picture slot
''' and PublicAppInitials names the icon file.
''' </summary>
Module modPublicVars
    Public PublicConnectionString As String
    Public PublicLoginID As String
    Public PublicEquipmentType As Integer
    Public PublicApplicationEnumID As Integer
    Public PublicEquipmentOrVehicleText As String
    Public PublicAppTitle As String
    Public PublicAppInitials As String
    Public PublicPictureAddEditCalledFrom As String
    Public PublicFrmNotesCalledFrom As String
    Public PublicCustomerApptMsg As String
    Public PublicNoteType As Integer
    Public PublicSoftwareType As Integer
    Public PublicValidateLogin As Boolean
End Module
