' Each test runs a real FrmCarrello with its own frmDIO, SimulIO and frmShuttle. A controller's commands go to
' port 1 (bit n - 8 for channel n: 11 motor = 8, 12 toward the hopper = 16, 13 hopper gate = 32, 15 discharge
' gate = 128); the sensors come back on port 0 (0 hopper limit = 1, 1 discharge limit = 2, 2 part = 4, 3 interrupt
' = 8) while "Uscita su porta Parallela" is ticked.
Public Class CarrelloTests
    ''' <summary>
    ''' Single bits of port 1 add up to combined commands: Motore + VersoSerbatoio = 24 drives
    ''' toward the hopper, while Motore alone (8) drives toward the discharge end.
    ''' </summary>
    Const Motore As Byte = 8, VersoSerbatoio As Byte = 16, ApriSerbatoio As Byte = 32, ApriScarico As Byte = 128

    <Fact>
    Public Sub AvvioAllaPosizioneDataConIlPezzo()
        ' The two arguments answer the start questions: the cart's position as a percentage
        ' string, and whether it already carries a part.
        Using P As New Postazione("20", True)
            ' 328 * 20 % + 32 pixels.
            Assert.Equal(98, P.Stazione.Frame1.Left)
            Assert.True(P.Stazione.picPallaCarrello.Visible)
            ' A loaded cart moves forward at 0.7; an empty one moves at 1.5, as the next block
            ' checks.
            Assert.Equal(0.7F, P.Shuttle().ForwardSpeed)
        End Using
        Using P As New Postazione("", False)
            ' An empty position string puts the cart at the 0 % end, which is 32 pixels.
            Assert.Equal(32, P.Stazione.Frame1.Left)
            Assert.False(P.Stazione.picPallaCarrello.Visible)
            Assert.Equal(1.5F, P.Shuttle().ForwardSpeed)
        End Using
    End Sub

    <Fact>
    Public Sub PrimoPezzoDopo5SecondiEResetSvuotaIlSerbatoio()
        ' Timing starts before the window is built, so startup time counts too; the 4.5 to 7
        ' second range allows for that around 5 seconds.
        Dim Orologio As Stopwatch = Stopwatch.StartNew()
        Using P As New Postazione("20", False)
            Postazione.Attendi(Function() P.Stazione.LblPalleInSerbatoio.Text = "1")
            Assert.InRange(Orologio.Elapsed.TotalSeconds, 4.5, 7)
            Assert.True(P.Stazione.picPallaSerbatoio.Visible)
            P.Premi(P.Stazione.Command3)
            Postazione.Attendi(Function() P.Stazione.LblPalleInSerbatoio.Text = "0")
            ' Reset leaves the cart at 196 = 328 * 50 % + 32 pixels, the middle of the track.
            Assert.Equal(196, P.Stazione.Frame1.Left)
            Assert.False(P.Stazione.picPallaSerbatoio.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub InizioPortaIlCarrelloAiFinecorsa()
        Using P As New Postazione("50", False)
            P.Parallela("Yes")
            ' Answering "Yes" is taken as accepted once the check box turns green.
            Postazione.Attendi(Function() P.Stazione.chkParallela.ForeColor = Color.Green)
            P.Premi(P.Stazione.cmdInizio)
            P.IO.Out(1, Motore + VersoSerbatoio)
            Postazione.Attendi(Function() (P.IO.In(0) And 1) = 1)
            Postazione.Attendi(Function() P.Stazione.ShpS1.BackColor = Color.Red)
            P.IO.Out(1, Motore)
            ' And 3 = 2 means the discharge limit is on and the hopper limit is off.
            Postazione.Attendi(Function() (P.IO.In(0) And 3) = 2)
        End Using
    End Sub

    <Fact>
    Public Sub IlPezzoCadeNelCarrelloSoloAlFinecorsa()
        ' At 100 % the cart already sits at the hopper limit, so opening the gate drops the part
        ' into it.
        Using P As New Postazione("100", False)
            P.Parallela("Yes")
            P.Premi(P.Stazione.cmdInizio)
            Postazione.Attendi(Function() P.Stazione.LblPalleInSerbatoio.Text = "1")
            P.IO.Out(1, ApriSerbatoio)
            Postazione.Attendi(Function() (P.IO.In(0) And 4) = 4)
            Assert.Contains("Fornito nuovo pezzo", P.Stazione.txtLog.Text)
            ' Once the cart holds a part, it moves backward at 0.7.
            Assert.Equal(0.7F, P.Shuttle().BackwardSpeed)
        End Using
        ' At 50 % the cart is away from the hopper, so opening the gate gives the error dialog
        ' instead of a part in the cart.
        Using P As New Postazione("50", False)
            P.Premi(P.Stazione.cmdInizio)
            Postazione.Attendi(Function() P.Stazione.LblPalleInSerbatoio.Text = "1")
            P.IO.Out(1, ApriSerbatoio)
            Assert.Equal("Errore", P.Rispondi("Retry"))
            Postazione.Attendi(Function() P.Stazione.txtLog.Text.Contains("ERRORE: nuovo pezzo fuori"))
            Assert.False(P.Stazione.picPallaCarrello.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub ScaricoAlFinecorsaEShuttleMostraIlLog()
        Using P As New Postazione("0", True)
            P.Parallela("Yes")
            P.Premi(P.Stazione.cmdInizio)
            ' 6 = discharge limit (2) plus part (4), both on.
            Postazione.Attendi(Function() (P.IO.In(0) And 6) = 6)
            P.IO.Out(1, ApriScarico)
            Postazione.Attendi(Function() (P.IO.In(0) And 4) = 0)
            Assert.Contains("Pezzo in scarico", P.Stazione.txtLog.Text)
            ' After the discharge the cart is empty again and runs at 1.5.
            Assert.Equal(1.5F, P.Shuttle().ForwardSpeed)
            Assert.False(P.Stazione.txtLog.Visible)
            P.Premi(P.Stazione.Command1)
            Postazione.Attendi(Function() P.Stazione.txtLog.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub InterruptForzatoSullaPortaSenzaUscitaParallela()
        Using P As New Postazione("50", False)
            P.Parallela("No")
            Postazione.Attendi(Function() Not P.Stazione.chkParallela.Checked)
            P.Premi(P.Stazione.cmdInizio)
            P.IO.Out(1, Motore + VersoSerbatoio)
            Postazione.Attendi(Function() P.Stazione.ShpS1.BackColor = Color.Red)
            ' The interrupt alone: the sensor bits never reach the port.
            Assert.Equal(8, P.IO.In(0))
        End Using
    End Sub

    <Fact>
    Public Sub RetryProsegueIgnoreTaceFinoAlReset()
        Using P As New Postazione("50", False)
            P.Premi(P.Stazione.cmdInizio)
            P.IO.Out(1, ApriScarico)
            ' Retry shows the dialog again, so a second answer is needed.
            Assert.Equal("Errore", P.Rispondi("Retry"))
            Assert.Equal("Errore", P.Rispondi("Ignore"))
            Assert.Contains("ERRORE: pezzo fuori da scarico", P.Stazione.txtLog.Text)
            ' After Ignore, a second passes with no dialog even though the gate stays open.
            Thread.Sleep(1000)
            Assert.Null(P.Dialogo())
            P.Premi(P.Stazione.Command3)
            ' Command3 turns the error dialog back on.
            Assert.Equal("Errore", P.Rispondi("Ignore"))
        End Using
    End Sub
End Class
