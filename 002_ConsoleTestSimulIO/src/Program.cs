/*
 * Drives a simulated digital I/O board forever: a separate STA thread builds and shows FrmCarrello
 * and takes its SimulIO hardware, then Main alternates writing indietro and avanti to port 1, each
 * time polling port 0 until one input bit is set.
 */
using System;
using System.Threading;
using System.Windows.Forms;
using Carrello;
using gamon.IO.Digital;

namespace ConsoleTestSimulIO
{
    class Program
    {
        private static Carrello.FrmCarrello fCarrello;
        private static SimulIO IO;

        private static void Mostra()
        {
            fCarrello = new FrmCarrello();
            // Main's wait on IO ends as soon as this cast succeeds.
            IO = (SimulIO)fCarrello.frmDigitalIO.Hardware;

            fCarrello.Show();
        }


        /// <summary>
        /// Prints every byte read, so each poll leaves a console line.
        /// </summary>
        private static Byte WriteIn(Int16 porta)
        { 
            Byte r;
            r=IO.In(porta);
            Console.WriteLine(r);
            return r;

        
        }
        static void Main(string[] args)
        {
            Thread TAc = new Thread(Mostra);
            // Windows Forms needs a single-threaded apartment, so this must precede Start.
            TAc.SetApartmentState(ApartmentState.STA);
            TAc.Start();
            System.Threading.Thread.Sleep(3000);
            while (IO == null) System.Threading.Thread.Sleep(100);

            Byte indietro=24;//00011000
            Byte avanti=8;   //00001000
            Byte destra=0;
            Byte sinistra=2; //00000010
            Byte ECIndietro =1;//00000001
            Int16 portaIN=0;
            Int16 portaOUT=1;

            IO.Out(portaOUT, indietro);
         
            while (true)
            {
                WriteIn(portaIN);
           
                IO.Out(portaOUT, indietro);

                // Mask 1 tests bit 0; a read of 9 gives 9 & 1 = 1 and moves on to avanti.
                while ((WriteIn(portaIN) & ECIndietro) == 0)
                {
                    Application.DoEvents();
                }
                

                IO.Out(portaOUT, avanti);

                // Mask 2 tests bit 1; a read of 1 keeps polling, a read of 3 restarts the cycle.
                while ((WriteIn(portaIN) & sinistra) == 0)
                {
                    Application.DoEvents();
                }
               
              
               }
            
        }
    }
}
