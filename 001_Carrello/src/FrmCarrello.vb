' Simulates a shuttle that carries one piece from a tank outlet to a discharge gate. Its motor and
' gate commands come from channel states of a digital-I/O form, and it writes limit, presence and
' interrupt bits back to that form. Load builds the shuttle and polls until the start button sets
' Via. It then runs an endless loop: read channels, advance the shuttle, copy sensors onto inputs,
' handle drops and discharge, raise a one-pass interrupt on input edges, redraw, and write outputs
' to the parallel port when enabled. A timer adds pieces to the tank, and SistemaGrafica re-arms
' each drop.
Imports System.Drawing.Color

Public Class FrmCarrello

    'DIGITAL INPUT
    '0     I    Finecorsa Vasca terra
    '1     I    Finecorsa Vasca scarico
    '2     I    Presenza pezzo in vasca 
    '3     I    Interrupt da finecorsa

    '(DIGITAL OUTPUT)
    '11    O    Motore vasca ON
    '12    O    Direzione moto ritorno al serbatoio
    '13    O    Apri paratia serbatoio
    '15    O    Apri vasca scarico

    Public frmDigitalIO As New lanteto.IO.Digital.frmDIO(".\carrello.dio", 3)

    'Dichiarazione delle costanti esterne
    Dim velocitàVuoto As Single = 1.5, velocitàPieno As Single = 0.7
    ''' <summary>
    ''' Channel indices into frmDigitalIO.StatoCanali, matching the I/O table above.
    ''' </summary>
    Const FinecorsaContainer As Short = 0
    Const FinecorsaScarico As Short = 1
    Const PresenzaPezzo As Short = 2
    Const Interrupt As Short = 3
    Const MotoreON As Short = 11
    Const VersoSerbatoio As Short = 12
    Const ApriSerbatoio As Short = 13
    Const ApriParatia As Short = 15
    ''' <summary>
    ''' Pixel range of the shuttle frame: RightFinecorsa equals LeftFinecorsa plus DistanzaInPixel
    ''' (32 + 328 = 360).
    ''' </summary>
    Const LeftFinecorsa As Short = 32
    Const RightFinecorsa As Short = 360
    Const DistanzaInPixel As Single = 328
    ''' <summary>
    ''' Milliseconds; TimerPalle_Tick spreads arrivals by up to VariabilitaArrivoPalle either side
    ''' of this mean.
    ''' </summary>
    Const TempoMedioFraPalle As Short = 18000
    Const VariabilitaArrivoPalle As Short = 5000

    ''' <summary>
    ''' Re-armed by SistemaGrafica while the tank gate is closed, so each opening of the gate drops
    ''' at most one piece.
    ''' </summary>
    Dim DeveAncoraCadere As Boolean
    Dim pPallaInCarrello As Boolean

    Dim PalleInSerbatoio As Short
    Dim WithEvents Carrello As lanteto.SimulationObjects.frmShuttle

    'Errori
    Dim IgnoraErrori As Boolean
    Dim Via As Boolean

    Public Sub Errore(ByRef Stringa As String)
        ' Once Ignore is chosen, every later error is silent until Command3 clears the flag.
        If IgnoraErrori Then Exit Sub

        Select Case MsgBox(Stringa, MsgBoxStyle.Critical + MsgBoxStyle.AbortRetryIgnore + MsgBoxStyle.Question, "Errore")
            Case MsgBoxResult.Abort
                EndTutto()
            ' Retry only returns, so the caller carries on and may call Errore again on its next
            ' pass.
            Case MsgBoxResult.Retry
            Case MsgBoxResult.Ignore
                IgnoraErrori = True
        End Select
    End Sub

    Public Sub EndTutto()
        End
    End Sub


    Private Sub cmdInizio_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdInizio.Click
        Via = True
        cmdInizio.Visible = False
        frmDigitalIO.Show()
        frmDigitalIO.StartI_O()
    End Sub


    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        txtLog.Visible = True
    End Sub


    Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
        End
    End Sub


    Private Sub Command3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command3.Click
        ' Resets the simulation: shuttle to mid-travel, tank emptied, and error dialogs shown
        ' again.
        Carrello.PercentPosition = 50
        PalleInSerbatoio = 0
        IgnoraErrori = False
        Carrello.ErrorNotification = True

    End Sub
    Dim NonMeNeroAccorto As Boolean = True
    Private Sub FrmCarrello_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        ' The first piece arrives after 5 s; each tick then sets its own next interval.
        TimerPalle.Interval = 5000
        DeveAncoraCadere = True
        PalleInSerbatoio = 0
        TimerPalle.Enabled = True

        Dim Colore As System.Drawing.Color
        Colore = System.Drawing.ColorTranslator.FromOle(14734326)
        Shape5.BackColor = Colore
        Shape6.BackColor = Colore

        frmDigitalIO.Show()
        ' Under Mono a form's window maps only once its Load returns, and this Load never returns: hidden first,
        ' the form is mapped by Show at once.
        Me.Hide()
        Me.Show()

        '====================Inizializzazione mocchine===============================
        If chkParallela.Checked Then frmDigitalIO.WriteAllOutputs()
        Windows.Forms.Application.DoEvents()
        Carrello = New lanteto.SimulationObjects.frmShuttle
        With Carrello
            .Text = "Posizione Carrello"
            .Lenght = 5
            .ForwardSpeed = velocitàVuoto
            .BackwardSpeed = velocitàPieno
            .SpeedVariability = 20
            .PosInfSensor = 0.3
            .PosSupSensor = 4.7
            .SensorType = "proximity"
            ' Val returns 0 for empty or non-numeric text, which puts the shuttle at 0 %.
            .IniPercentPos = Val(InputBox("Posizione iniziale in %"))
            .AssignLogControl = txtLog
            .ErrorNotification = True
        End With
        ' Must come after Carrello is created, because the PallaInCarrello setter writes the
        ' shuttle's speeds.
        If MsgBox("Pezzo presente inizialmente?", MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then
            PallaInCarrello = True
        Else
            PallaInCarrello = False
        End If
        Carrello.Show()
        Carrello.Location = New Point(Me.Location.X, Me.Location.Y + Me.Size.Height)
        Carrello.DisplayUpdateTime = 300

        'AVVIO MACCHINA CARRELLO
        Via = False

        ' Before start only inputs and graphics refresh; AdvanceStatus is not called, so the
        ' shuttle stays put until cmdInizio sets Via.
        Do
            frmDigitalIO.ReadAllInputs()
            frmDigitalIO.UpdateGraphics()

            SistemaGrafica()
            Windows.Forms.Application.DoEvents()
        Loop While (Not Via)

        Dim InterruptMacchina As Boolean = False
        Dim acceleraComandata As Boolean
        Dim acceleraEmergenza As Boolean

        Dim EraContainer, EraScarico, EraPresenzaPezzo As Boolean
        Dim ParallelaModificato As Boolean

        Do
            frmDigitalIO.ReadAllInputs()
            Windows.Forms.Application.DoEvents()
            ' Both flags need the motor on; the direction output selects which one is True, and at
            ' most one is True on any pass.
            acceleraComandata = (frmDigitalIO.StatoCanali(VersoSerbatoio).Stato And frmDigitalIO.StatoCanali(MotoreON).Stato)
            acceleraEmergenza = (Not frmDigitalIO.StatoCanali(VersoSerbatoio).Stato And frmDigitalIO.StatoCanali(MotoreON).Stato)
            Carrello.AdvanceStatus(acceleraComandata, acceleraEmergenza)

            ' The sensor at 0.3 drives the discharge limit and the one at 4.7 drives the container
            ' limit. The container end is therefore at the high end of Position.
            frmDigitalIO.CopyBit(FinecorsaScarico, Carrello.InfSensorValue)
            frmDigitalIO.CopyBit(FinecorsaContainer, Carrello.SupSensorValue)

            ' A piece drops only when the tank holds one, the tank gate is open, and no piece has
            ' dropped during this opening. The count goes down even when the shuttle is not at the
            ' container limit and the piece is lost.
            If PalleInSerbatoio > 0 And frmDigitalIO.StatoCanali(ApriSerbatoio).Stato And DeveAncoraCadere Then
                PalleInSerbatoio = PalleInSerbatoio - 1
                DeveAncoraCadere = False
                txtLog.Text = txtLog.Text & "Fornito nuovo pezzo" & vbCrLf
                ' Moves the selection to the end of the log after each append.
                txtLog.Select(txtLog.TextLength - 1, 1)
                If frmDigitalIO.StatoCanali(FinecorsaContainer).Stato Then
                    PallaInCarrello = True
                Else
                    Errore("ERRORE: nuovo pezzo caduto fuori")
                    txtLog.Text = txtLog.Text & "ERRORE: nuovo pezzo fuori" & vbCrLf
                    txtLog.Select(txtLog.TextLength - 1, 1)
                End If

            End If

            ' With the discharge gate open at the discharge limit, the piece is cleared. Away from
            ' it, Errore runs on every pass while the gate stays open. NonMeNeroAccorto limits the
            ' log line to one per opening.
            If frmDigitalIO.StatoCanali(ApriParatia).Stato Then
                If frmDigitalIO.StatoCanali(FinecorsaScarico).Stato Then
                    PallaInCarrello = False
                    If NonMeNeroAccorto Then
                        txtLog.Text = txtLog.Text & "Pezzo in scarico" & vbCrLf
                        txtLog.Select(txtLog.TextLength - 1, 1)
                        NonMeNeroAccorto = False
                    End If
                Else
                    Errore("ERRORE: pezzo fuori dallo scarico")
                    If NonMeNeroAccorto Then
                        txtLog.Text = txtLog.Text & "ERRORE: pezzo fuori da scarico" & vbCrLf
                        txtLog.Select(txtLog.TextLength - 1, 1)
                        NonMeNeroAccorto = False
                    End If
                End If
            Else
                NonMeNeroAccorto = True
            End If

            frmDigitalIO.CopyBit(PresenzaPezzo, PallaInCarrello)

            ' And binds tighter than Or, so this reads as: rising edge of input 0, or rising edge
            ' of input 1, or any change of input 2. Example: EraContainer False and input 0 now True
            ' gives True; input 0 going True to False gives False.
            ParallelaModificato = ((EraContainer <> frmDigitalIO.StatoCanali(FinecorsaContainer).Stato) And Not EraContainer) Or (EraScarico <> frmDigitalIO.StatoCanali(FinecorsaScarico).Stato) And Not EraScarico Or (EraPresenzaPezzo <> frmDigitalIO.StatoCanali(PresenzaPezzo).Stato)

            ' The Era values start False, so an input already True on the first pass counts as a
            ' rising edge.
            EraContainer = frmDigitalIO.StatoCanali(FinecorsaContainer).Stato
            EraScarico = frmDigitalIO.StatoCanali(FinecorsaScarico).Stato
            EraPresenzaPezzo = frmDigitalIO.StatoCanali(PresenzaPezzo).Stato
            ' The interrupt lasts exactly one pass. The pass after a pulse always clears it, and
            ' an edge seen on that clearing pass raises no new pulse, because the Era values are
            ' still updated.
            If Not InterruptMacchina Then
                If ParallelaModificato Then
                    InterruptMacchina = True
                    picInterrupt.Image = picLEDrossoON.Image
                    frmDigitalIO.AttuazioneForzata(Interrupt, True)
                End If
            Else
                InterruptMacchina = False
                picInterrupt.Image = picLEDverdeON.Image
            End If
            frmDigitalIO.CopyBit(Interrupt, InterruptMacchina)
            SistemaGrafica()
            Windows.Forms.Application.DoEvents()
            frmDigitalIO.UpdateGraphics()
            If chkParallela.Checked Then frmDigitalIO.WriteAllOutputs()
        Loop While (True)

    End Sub

    Public Sub SistemaGrafica()
        ' Maps shuttle position to pixels. With Lenght 5, Position 0 gives 32, Position 2.5 gives
        ' 164 + 32 = 196, and Position 5 gives 360.
        Frame1.Left = DistanzaInPixel * (Carrello.Position / Carrello.Lenght) + LeftFinecorsa
        If PalleInSerbatoio > 0 Then
            picPallaSerbatoio.Visible = True
        Else
            picPallaSerbatoio.Visible = False
        End If
        LblPalleInSerbatoio.Text = PalleInSerbatoio
        If PallaInCarrello Then
            picPallaCarrello.Visible = True
        Else
            picPallaCarrello.Visible = False
        End If
        If frmDigitalIO.StatoCanali(VersoSerbatoio).Stato Then
            ImgMovement.Image = Frecce_0.Image
        Else
            ImgMovement.Image = Frecce_1.Image
        End If
        If frmDigitalIO.StatoCanali(MotoreON).Stato Then
            ImgMovement.Visible = True
        Else
            ImgMovement.Visible = False
        End If
        If frmDigitalIO.StatoCanali(FinecorsaContainer).Stato Then
            ShpS1.BackColor = System.Drawing.Color.Red
        Else
            ShpS1.BackColor = System.Drawing.Color.Green
        End If
        If frmDigitalIO.StatoCanali(FinecorsaScarico).Stato Then
            ShpS2.BackColor = System.Drawing.Color.Red
        Else
            ShpS2.BackColor = System.Drawing.Color.Green
        End If
        If frmDigitalIO.StatoCanali(PresenzaPezzo).Stato Then
            ShpS3.BackColor = System.Drawing.Color.Red
        Else
            ShpS3.BackColor = System.Drawing.Color.Green
        End If
        If frmDigitalIO.StatoCanali(ApriSerbatoio).Stato Then
            ShpSerbatoio.BackColor = System.Drawing.Color.White
        Else
            ShpSerbatoio.BackColor = System.Drawing.Color.Black
            ' Re-arms the next drop as soon as the tank gate output is off; the main loop depends
            ' on this call for DeveAncoraCadere.
            DeveAncoraCadere = True
        End If
        If frmDigitalIO.StatoCanali(ApriParatia).Stato Then
            ShpParatia.BackColor = System.Drawing.Color.White
        Else
            ShpParatia.BackColor = System.Drawing.Color.Black
        End If
    End Sub

    Private Sub TimerPalle_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TimerPalle.Tick
        Dim TempoFraPalle As Integer
        ' Rnd is in [0, 1), so the value is 18000 + [0, 10000) − 5000, that is 13000 to just under
        ' 23000 ms. For example, Rnd 0.25 gives 15500.
        TempoFraPalle = TempoMedioFraPalle + 2 * Rnd() * VariabilitaArrivoPalle - VariabilitaArrivoPalle
        If TempoFraPalle > 0 Then
            TimerPalle.Interval = TempoFraPalle
            PalleInSerbatoio = PalleInSerbatoio + 1
        End If
    End Sub

    Private Sub FineDaUtente(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Carrello.NotifyAbort
        End
    End Sub

    Private Sub CarrelloInFondo(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Carrello.NotifyLimit

    End Sub

    Private Sub CarrelloFuori(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Carrello.NotifyOut

    End Sub

    Private Sub chkParallela_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkParallela.CheckedChanged
        If chkParallela.Checked = True Then
            ' Answering No unchecks the box, which raises CheckedChanged again and takes the
            ' unchecked path.
            If (MessageBox.Show("Attenzione: verranno modificate le uscite hardware della porta parallela" & vbCrLf & "Se la stampante è collegata è meglio spegnerla!" & vbCrLf & "Devo attivare la porta parallela?", "Attenzione", MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = DialogResult.No) Then
                chkParallela.Checked = False
            End If

        End If
        If chkParallela.Checked = True Then
            chkParallela.ForeColor = Green
        Else
            chkParallela.ForeColor = Red
        End If
    End Sub
    ''' <summary>
    ''' Setting the flag also changes both shuttle speeds: velocitàPieno (0.7) when loaded,
    ''' velocitàVuoto (1.5) when empty. Carrello must therefore exist before any assignment.
    ''' </summary>
    Public Property PallaInCarrello() As Boolean
        Get
            PallaInCarrello = pPallaInCarrello
        End Get
        Set(ByVal Value As Boolean)
            If Value Then
                Carrello.ForwardSpeed = velocitàPieno
                Carrello.BackwardSpeed = velocitàPieno
            Else
                Carrello.ForwardSpeed = velocitàVuoto
                Carrello.BackwardSpeed = velocitàVuoto
            End If
            pPallaInCarrello = Value
        End Set
    End Property

End Class
