Partial Public Class ctlPeriemfEndostoElegxos

    ''' <summary>
    ''' The findings packed into the _FLAG1 column, one bit each as LoadData reads them.
    ''' </summary>
    <Flags()> _
    Private Enum EndoElegxos
        DBNull = 0
        Akeraia = 1
        TeridonikiVlavi = 2
        FerounApokatastasi = 4
        ApwleiaProsfysis = 8
        TestZwtikotitas = 16
        EndodontikaTherapevmena = 32
        PeriAlloiwsi = 64
    End Enum

End Class
