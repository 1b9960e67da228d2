Partial Class AstheneisDataset
    Partial Public Class AstheneisDataTable

    End Class

End Class
