''' <summary>
''' The typed DataSet of the local database: one table class per table that the adapters fill
''' </summary>
Partial Public Class MyLocalData
    Inherits DataSet

    Public Class IndexDataTable
        Inherits TypedTableBase(Of DataRow)
    End Class

    Public Class PrivateSettingsDataTable
        Inherits TypedTableBase(Of DataRow)
    End Class

    Public Class SettingsDataTable
        Inherits TypedTableBase(Of DataRow)
    End Class
End Class
