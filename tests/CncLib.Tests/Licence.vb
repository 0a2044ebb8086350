Imports Xunit

''' <summary>
''' The licence round trip that each controller type keeps in its own memory.
''' </summary>
Friend Module Licence
    Sub AssertKept(ByVal nc As CncLib.CNC.CNC)
        nc.Licenza = -5
        nc.LicenzaScaduta = True
        Assert.Equal(-5, nc.Licenza)
        Assert.True(nc.LicenzaScaduta)
        nc.LicenzaScaduta = False
        Assert.False(nc.LicenzaScaduta)
    End Sub
End Module
