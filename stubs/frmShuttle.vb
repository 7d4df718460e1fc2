' Stand-in written for this project: lanteto.SimulationObjects.frmShuttle, a library's cart on a straight track
' that cannot be had here. The cart runs in real time between 0 and Lenght and the window shows where it is.
Namespace lanteto.SimulationObjects
    Public Class frmShuttle
        Inherits Form

        Public Event NotifyAbort As EventHandler
        Public Event NotifyLimit As EventHandler
        Public Event NotifyOut As EventHandler

        Public Lenght As Single
        ' Units per second.
        Public ForwardSpeed As Single
        Public BackwardSpeed As Single
        ' Random +/- percent of the speed on each step.
        Public SpeedVariability As Single
        Public PosInfSensor As Single
        Public PosSupSensor As Single
        Public SensorType As String
        Public ErrorNotification As Boolean
        Public Position As Single

        Private Log As TextBox
        Private Orologio As New Stopwatch
        Private WithEvents Aggiornamento As New Timer
        Private Carro As New Label
        Private Scritta As New Label

        Public Sub New()
            Carro.BackColor = Color.Blue
            Carro.SetBounds(10, 10, 20, 20)
            Scritta.SetBounds(10, 40, 320, 20)
            Controls.Add(Carro)
            Controls.Add(Scritta)
            ClientSize = New Size(340, 70)
            Aggiornamento.Enabled = True
        End Sub

        Public WriteOnly Property IniPercentPos() As Single
            Set(ByVal Value As Single)
                PercentPosition = Value
            End Set
        End Property

        Public Property PercentPosition() As Single
            Get
                Return Position * 100 / Lenght
            End Get
            Set(ByVal Value As Single)
                Position = Value * Lenght / 100
            End Set
        End Property

        Public WriteOnly Property AssignLogControl() As TextBox
            Set(ByVal Value As TextBox)
                Log = Value
            End Set
        End Property

        ''' <summary>Milliseconds between two refreshes of the window.</summary>
        Public Property DisplayUpdateTime() As Integer
            Get
                Return Aggiornamento.Interval
            End Get
            Set(ByVal Value As Integer)
                Aggiornamento.Interval = Value
            End Set
        End Property

        Public ReadOnly Property InfSensorValue() As Boolean
            Get
                Return Position <= PosInfSensor
            End Get
        End Property

        Public ReadOnly Property SupSensorValue() As Boolean
            Get
                Return Position >= PosSupSensor
            End Get
        End Property

        ''' <summary>
        ''' Moves the cart toward Lenght (Forward) or toward 0 (Backward) by its speed times the seconds since the
        ''' previous call; the first call does not move it.
        ''' </summary>
        Public Sub AdvanceStatus(ByVal Forward As Boolean, ByVal Backward As Boolean)
            Dim Secondi As Double = Orologio.Elapsed.TotalSeconds
            Orologio.Restart()
            If Forward Then
                Muovi(ForwardSpeed * Secondi, Lenght)
            ElseIf Backward Then
                Muovi(-BackwardSpeed * Secondi, 0)
            End If
        End Sub

        ' The cart stops at Fondo. Driven further against it, it raises NotifyOut and, while ErrorNotification is on,
        ' logs it and asks: Abort raises NotifyAbort, Ignore turns the dialogs off.
        Private Sub Muovi(ByVal Passo As Single, ByVal Fondo As Single)
            If Passo = 0 Then Exit Sub
            If Position = Fondo Then
                RaiseEvent NotifyOut(Me, EventArgs.Empty)
                If Not ErrorNotification Then Exit Sub
                Log.Text = Log.Text & "ERRORE: carrello oltre il fine corsa" & vbCrLf
                Select Case MsgBox("Carrello oltre il fine corsa", MsgBoxStyle.Critical + MsgBoxStyle.AbortRetryIgnore, Text)
                    Case MsgBoxResult.Abort
                        RaiseEvent NotifyAbort(Me, EventArgs.Empty)
                    Case MsgBoxResult.Ignore
                        ErrorNotification = False
                End Select
                Exit Sub
            End If
            Position = Position + Passo * (1 + (2 * Rnd() - 1) * SpeedVariability / 100)
            If (Passo > 0 And Position >= Fondo) Or (Passo < 0 And Position <= Fondo) Then
                Position = Fondo
                RaiseEvent NotifyLimit(Me, EventArgs.Empty)
            End If
        End Sub

        Private Sub Aggiornamento_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Aggiornamento.Tick
            Carro.Left = 10 + 300 * Position / Lenght
            Scritta.Text = String.Format("Posizione {0:0.00} di {1} ({2:0} %)", Position, Lenght, PercentPosition)
        End Sub
    End Class
End Namespace
