' Stand-in written for this project: gamon.IO.Digital.SimulIO, the parallel port (a device that cannot be had
' here). It holds its 8-bit ports in memory, so a simulation and a controller in the same process share them.
Namespace gamon.IO.Digital
    Public Class SimulIO
        Private Porte() As Byte

        Public Sub New(ByVal NumeroPorte As Short)
            ReDim Porte(NumeroPorte - 1)
        End Sub

        Public Function [In](ByVal Porta As Short) As Byte
            Return Porte(Porta)
        End Function

        Public Sub Out(ByVal Porta As Short, ByVal Valore As Byte)
            Porte(Porta) = Valore
        End Sub
    End Class
End Namespace
