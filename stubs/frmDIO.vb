' Stand-in written for this project: lanteto.IO.Digital.frmDIO, the digital I/O panel of a library that cannot
' be had here. Channel n is bit (n Mod 8) of port (n \ 8) of Hardware; port 1 (channels 8-15, a parallel port's
' status register) is the input port, the other ports are outputs.
Namespace lanteto.IO.Digital
    Public Class frmDIO
        Inherits Form

        Public Structure Canale
            Public Stato As Boolean
        End Structure

        Const PortaIngressi As Short = 1
        Public Hardware As gamon.IO.Digital.SimulIO
        Public StatoCanali() As Canale
        Private Indicatori() As Label
        Private IOAvviato As Boolean

        ''' <summary>Reads the channel list at Percorso: one line a channel, its leading number, then its text.</summary>
        Public Sub New(ByVal Percorso As String, ByVal NumeroPorte As Short)
            Hardware = New gamon.IO.Digital.SimulIO(NumeroPorte)
            ReDim StatoCanali(NumeroPorte * 8 - 1)
            ReDim Indicatori(NumeroPorte * 8 - 1)
            Text = "Digital I/O"
            StartPosition = FormStartPosition.Manual
            Location = New Point(780, 80)
            For Each Riga As String In System.IO.File.ReadAllLines(Percorso)
                Dim Indicatore As New Label
                Indicatore.Text = Riga
                Indicatore.SetBounds(8, 8 + 20 * Controls.Count, 220, 18)
                Indicatori(Val(Riga)) = Indicatore
                Controls.Add(Indicatore)
            Next
            ClientSize = New Size(236, 16 + 20 * Controls.Count)
            UpdateGraphics()
        End Sub

        Public Sub CopyBit(ByVal Canale As Short, ByVal Valore As Boolean)
            StatoCanali(Canale).Stato = Valore
        End Sub

        ''' <summary>Until this is called, ReadAllInputs and WriteAllOutputs leave channels and ports alone.</summary>
        Public Sub StartI_O()
            IOAvviato = True
        End Sub

        Public Sub ReadAllInputs()
            If Not IOAvviato Then Exit Sub
            Dim Valore As Byte = Hardware.In(PortaIngressi)
            For Bit As Short = 0 To 7
                StatoCanali(PortaIngressi * 8 + Bit).Stato = ((Valore >> Bit) And 1) = 1
            Next
        End Sub

        Public Sub WriteAllOutputs()
            If Not IOAvviato Then Exit Sub
            For Porta As Short = 0 To StatoCanali.Length \ 8 - 1
                If Porta <> PortaIngressi Then
                    Dim Valore As Byte = 0
                    For Bit As Short = 0 To 7
                        If StatoCanali(Porta * 8 + Bit).Stato Then Valore = Valore Or (1 << Bit)
                    Next
                    Hardware.Out(Porta, Valore)
                End If
            Next
        End Sub

        ''' <summary>Sets the channel and writes that one bit to its port at once; the port's other bits stay.</summary>
        Public Sub AttuazioneForzata(ByVal Canale As Short, ByVal Valore As Boolean)
            CopyBit(Canale, Valore)
            Dim Porta As Short = Canale \ 8
            Dim Maschera As Byte = 1 << (Canale Mod 8)
            If Valore Then
                Hardware.Out(Porta, Hardware.In(Porta) Or Maschera)
            Else
                Hardware.Out(Porta, Hardware.In(Porta) And Not Maschera)
            End If
        End Sub

        ''' <summary>An indicator is red while its channel is on, green while it is off.</summary>
        Public Sub UpdateGraphics()
            For Canale As Integer = 0 To Indicatori.Length - 1
                If Indicatori(Canale) IsNot Nothing Then
                    Indicatori(Canale).BackColor = If(StatoCanali(Canale).Stato, Color.Red, Color.Green)
                End If
            Next
        End Sub
    End Class
End Namespace
