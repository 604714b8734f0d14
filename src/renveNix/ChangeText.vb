''' <summary>
''' Maps application initials to a label. "sa" gives "Vehicles" and "se" gives "Equipment". Any
''' other value, including Nothing, returns an empty string.
''' </summary>
Public Class ChangeText

    Public Function EquipmentOrVehicles(ByVal applicationInitials As String) As String

        Dim SwapEquipmentVehicles As String = String.Empty

        If applicationInitials = "sa" Then
            SwapEquipmentVehicles = "Vehicles"
        Else
            If applicationInitials = "se" Then SwapEquipmentVehicles = "Equipment"
        End If

        Return SwapEquipmentVehicles

    End Function

End Class
