''' <summary>
''' A FrmCarrello started as 002's Program starts it, on a thread of its own, with its two start questions answered
''' as a user answers them. Its Load never returns: Dispose ends that thread and closes its windows.
''' </summary>
Public Class Postazione
    Implements IDisposable

    Public Stazione As FrmCarrello
    Public IO As gamon.IO.Digital.SimulIO
    Private Filo As Thread

    Public Sub New(ByVal Posizione As String, ByVal Pezzo As Boolean)
        Filo = New Thread(AddressOf Mostra)
        Filo.SetApartmentState(ApartmentState.STA)
        Filo.Start()
        Rispondi("OK", Posizione)
        Rispondi(If(Pezzo, "Yes", "No"))
        ' SistemaGrafica writes the hopper's count once the loop runs.
        Attendi(Function() Stazione.LblPalleInSerbatoio.Text <> "")
    End Sub

    Private Sub Mostra()
        Try
            Stazione = New FrmCarrello
            IO = Stazione.frmDigitalIO.Hardware
            Stazione.Show()
        Catch Fine As ThreadAbortException
            For Each Finestra As Form In Application.OpenForms.Cast(Of Form).ToArray()
                Finestra.Dispose()
            Next
        End Try
    End Sub

    Public Function Shuttle() As lanteto.SimulationObjects.frmShuttle
        Return Application.OpenForms.OfType(Of lanteto.SimulationObjects.frmShuttle).Single()
    End Function

    ''' <summary>The dialog in front: a visible window that is none of the station's own.</summary>
    Public Function Dialogo() As Form
        Try
            Return Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(F) F.Visible AndAlso Not (TypeOf F Is FrmCarrello OrElse
                TypeOf F Is lanteto.IO.Digital.frmDIO OrElse TypeOf F Is lanteto.SimulationObjects.frmShuttle))
        Catch Cambiata As InvalidOperationException
            Return Nothing
        End Try
    End Function

    ''' <summary>Waits for a dialog, types Testo in its text box, clicks its button Bottone and gives its title.</summary>
    Public Function Rispondi(ByVal Bottone As String, Optional ByVal Testo As String = Nothing) As String
        Dim Finestra As Form = Nothing
        Attendi(Function()
                    Finestra = Dialogo()
                    Return Finestra IsNot Nothing
                End Function)
        Finestra.Invoke(Sub()
                            For Each Campo As TextBox In Finestra.Controls.OfType(Of TextBox)()
                                Campo.Text = Testo
                            Next
                            Finestra.Controls.OfType(Of Button).Single(Function(B) B.Text = Bottone).PerformClick()
                        End Sub)
        Attendi(Function() Not Finestra.Visible)
        Return Finestra.Text
    End Function

    ''' <summary>Clicks a button of the window as a user does: its handler runs on the window's own thread.</summary>
    Public Sub Premi(ByVal Bottone As Button)
        Stazione.BeginInvoke(New Action(AddressOf Bottone.PerformClick))
    End Sub

    ''' <summary>Ticks "Uscita su porta Parallela" and answers its question.</summary>
    Public Sub Parallela(ByVal Risposta As String)
        Stazione.BeginInvoke(New Action(Sub() Stazione.chkParallela.Checked = True))
        Rispondi(Risposta)
    End Sub

    Public Shared Sub Attendi(ByVal Condizione As Func(Of Boolean), Optional ByVal Secondi As Double = 10)
        Dim Orologio As Stopwatch = Stopwatch.StartNew()
        Do Until Condizione()
            Assert.True(Orologio.Elapsed.TotalSeconds < Secondi, "Tempo scaduto")
            Thread.Sleep(20)
        Loop
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Filo.Abort()
        Filo.Join()
    End Sub
End Class
