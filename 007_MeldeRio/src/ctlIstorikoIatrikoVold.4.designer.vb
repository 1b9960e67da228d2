Partial Class ctlIstorikoIatrikoVold
    Inherits MeldeRio.ctlIstorikoBase

End Class
