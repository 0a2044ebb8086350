Namespace CNC

    'COnsente di avere un oggetto GLOBALE da richiamare in tutto il progetto
    Public Class Runtime
        Public Shared NC As CNC ' Variabile accessibile a tutte le sub e function dell'interro progeto!!!

        'Crea Istanza controllo numerico

        'metodo statico create nc
        Public Shared Sub CreateNC(ByVal tipoNC As CNC.NcType, ByVal ipTarget As String, ByVal ipPort As String)
            ' A failing constructor leaves NC unset and reaches the caller as an NcException.
            Try
                ' DEMO, the one NcType not listed, leaves NC unchanged. SIEMENS takes no address.
                Select Case tipoNC
                    Case CNC.NcType.FANUC
                        NC = New FANUC(FANUC.ConnectionType.Ethernet, ipTarget, ipPort, "0")
                    Case CNC.NcType.OSAI_OPEN
                        NC = New OSAI_OPEN(ipTarget)
                    Case CNC.NcType.OSAI_CNDEX
                        NC = New OSAI(ipTarget)
                    Case CNC.NcType.SIEMENS
                        NC = New SIEMENS()
                End Select

            Catch ex As Exception
                NC = Nothing
                Throw New NcException("ERR CreateNC " & ex.Message, ex)
            End Try
        End Sub

    End Class

End Namespace
