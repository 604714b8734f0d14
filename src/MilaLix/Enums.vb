''' <summary>
''' Groups the EquipmentTypes enum, which numbers Vehicle as 5 and Equipment as 10.
''' </summary>
Public Class Enums
    Public Enum EquipmentTypes
        Vehicle = 5
        Equipment = 10
    End Enum
End Class
