Partial Class ctlIstorikoPerio
    Inherits MeldeRio.ctlIstorikoBase

End Class
