/*
 * Pulses the DTR and RTS lines of a serial port for a given time, then optionally waits. Up to
 * three positional arguments fill, in order, the exposure in seconds, the COM port number and the
 * pause in seconds, and -1 marks each one as not yet given. With port 0, or no port given, COM1 to
 * COM39 are probed and the first that opens is used. The lines are raised after the port opens,
 * held during a blocking sleep, then lowered before it closes.
 */
using System;
using System.IO.Ports;		// SerialPort

namespace Click {
    class Program {
        /// <summary>
        /// -1 means not given; 0 requests the automatic search.
        /// </summary>
        static int nPort = -1;
        /// <summary>
        /// Holds seconds after parsing and milliseconds after the conversion before the pulse.
        /// </summary>
        static double dExposureMSec = -1;
        static int nPause = -1;

        static void Main(string[] args)
        {
            string sNumber;

            // Each argument fills the first value still unset; arguments beyond the third are
            // ignored.
            foreach (string sPara in args)
            {
                // "?" prints usage and exits with code 1, wherever it appears among the arguments.
                if (sPara == "?")
                {
                    Console.WriteLine("");
                    Console.WriteLine("  Program Click                             10.11.2015");
                    Console.WriteLine("  Aufruf: click [sec [Port(0=auto) [Pause(4)]]]");
                    Console.WriteLine("");
                    Console.WriteLine("  Schaltet DTR und RTS für sec Sekunden, mindestens aber 500 msec");
                    System.Environment.Exit(1);
                }
                if (dExposureMSec < 0)      // noch nicht belegt?
                {
                    // A comma is accepted as the decimal separator, so "2,5" parses as 2.5 under
                    // the invariant culture.
                    sNumber = sPara.Replace(',', '.');      // Umwandeln
                    dExposureMSec = Convert.ToDouble(sNumber, System.Globalization.CultureInfo.InvariantCulture);
                }
                else if (nPort == -1)       // noch nicht belegt?
                {
                    nPort = Convert.ToInt32(sPara);
                }
                else if (nPause == -1)       // noch nicht belegt?
                {
                    nPause = Convert.ToInt32(sPara);
                }
            }
      
            if (nPort == -1)
            {
                nPort = 0;                      // autom. suchen
            }
            if (nPause == -1)
            {
                nPause = 4;
            }

            if (nPort == 0)     // auto?
            {
                string sPort;
                SerialPort m_serialPort = new SerialPort();
                // The loop stops once nPort turns positive; if no port opens, nPort stays 0 and
                // the not-found message follows.
                for (int i = 1; (i < 40) && (nPort <= 0); ++i)   // maximal bis COM39
                {
                    sPort = "COM" + i.ToString();
                    m_serialPort.PortName = sPort;
                    try
                    {
                        // A port counts as found only if Open succeeds; any caught exception moves
                        // on to the next number.
                        m_serialPort.Open();
                        m_serialPort.Close();
                        nPort = i;          // gefunden
                        i = 99;
                    }
                    catch (System.TypeAccessException)
                    {
                        Console.WriteLine("AccessException");
                    }
                    catch (System.UnauthorizedAccessException)
                    {
                    }
                    catch (System.SystemException)
                    {
                        // any caught exception subclass: IOException, InvalidOperationException...
                    }
                }
            }

            if (nPort > 0)  // ist Port belegt?
            {
                dExposureMSec *= 1000;              // sec to Millisec
                // With no argument the value stays -1, giving -1000 here, so the 500 ms default
                // applies.
                if (dExposureMSec <= 0)
                {
                    dExposureMSec = 500;            // msec
                }
                // Example: 2.5 s gives 2500 ms, shown truncated as "2 sec"; 0.3 s gives 300 ms,
                // shown as "300 msec".
                if (dExposureMSec > 1900)
                {
                    Console.Write("Aufnahme auf COM" + nPort.ToString() + " mit " + ((int)(dExposureMSec/1000)).ToString() + " sec ..");
                }
                else
                {
                    Console.Write("Aufnahme auf COM" + nPort.ToString() + " mit " + dExposureMSec.ToString() + " msec ..");
                }
                SerialPort m_serialPort = new SerialPort();
                m_serialPort.PortName = "COM" + nPort.ToString();
                // Lines are set low before Open so the pulse starts only when they are raised
                // afterward.
                m_serialPort.RtsEnable = false;
                m_serialPort.DtrEnable = false;
                try {
                    m_serialPort.Open();
                    m_serialPort.RtsEnable = true;
                    m_serialPort.DtrEnable = true;
                    System.Threading.Thread.Sleep((int)dExposureMSec);
                    m_serialPort.RtsEnable = false;
                    m_serialPort.DtrEnable = false;
                    m_serialPort.Close();
                    if (nPause > 0)
                    {
                        // Three backspaces overwrite the trailing " .." on the same console line.
                        Console.Write("\b\b\b, Pause ..");
                        System.Threading.Thread.Sleep(nPause * 1000);
                    }
                    Console.WriteLine("");
                }
                catch (Exception ) {
                    // Any failure while opening or pulsing lands here, and the pause is then
                    // skipped.
                    Console.WriteLine("Fehler COM-Port");
                }
            }
            else
            {
                Console.WriteLine("keinen COM-Port gefunden!");
            }
        }
    }
}
