''' <summary>
''' Fills EquipmentMakesModels with the default vehicle makes and models. A pair already in the
''' table is skipped, and custom rows are never removed.
''' </summary>
Public Class CreateEquipment
    Private Property ConnectionString As String

    ''' <summary>
    ''' One "Make,Model" entry per default vehicle.
    ''' </summary>
    Private ReadOnly DefaultMakesModels() As String = {
        "Chevrolet,Silverado", "Chevrolet,Malibu", "Chevrolet,Tahoe", "Dodge,Ram", "Dodge,Caravan",
        "Ford,F-150", "Ford,Focus", "Ford,Explorer", "Ford,Mustang", "GMC,Sierra",
        "Honda,Accord", "Honda,Civic", "Honda,CR-V", "Jeep,Wrangler", "Jeep,Grand Cherokee",
        "Nissan,Altima", "Nissan,Sentra", "Toyota,Camry", "Toyota,Corolla", "Toyota,Tacoma"}

    Public Sub New(ByVal classConnectionString As String)
        ConnectionString = classConnectionString
    End Sub

    ''' <summary>
    ''' The defaults are vehicles for every application type, so each is written with the
    ''' Vehicle equipment type.
    ''' </summary>
    Public Sub CreateEquipmentMakesAndModels(ByVal applicationType As Enums.ApplicationName)
        Dim equipment As New EquipmentProcs
        For Each makeModel As String In DefaultMakesModels
            Dim pair() As String = makeModel.Split(","c)
            equipment.CheckAddToEquipmentDB(pair(0), pair(1), Enums.EquipmentTypes.Vehicle, ConnectionString)
        Next
    End Sub
End Class
