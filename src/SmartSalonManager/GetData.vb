Public Class GetData
    Inherits SqlBase
    'Creates a separate instance of the data set each time it is issued
    'allows this class to be used in multi-threaded environments (as in a MT Server)

    Public Function ReadData(ByVal SQL As String) As DataSet
        'Returns a Data Set for reading only
        Dim recChange As Integer = 0 'Don't require calls to SaveChanges
        Dim dstTemp As New DataSet
        Try
            dstTemp = GetDataSet(SQL, strPublicConnectionString)
        Catch ex As Exception
            Throw ex
        End Try
        Return dstTemp
    End Function

    Public Function WriteData(ByVal SQL As String) As DataSet
        'Returns a Data Set, then requires manual call to SaveChanges
        Dim recChange As Integer = 0 'Don't need calls to SaveChanges
        Dim dstTemp As New DataSet
        Try
            dstTemp = GetDataSet(SQL, strPublicConnectionString)
        Catch ex As Exception
            Throw ex
        End Try
        Return dstTemp
    End Function
End Class
