''' <summary>
''' Holds the SQL Server connection string for the online activations database.
''' </summary>
Module PublicConstants
   Public Const PublicActivationsOnlineConnectionString As String = "Data Source=sql1100.shared-servers.com,1089;Initial Catalog=ZennoVoTechActivations;User Id=<DB_USER>;Password=<DB_PASSWORD>;"
End Module
