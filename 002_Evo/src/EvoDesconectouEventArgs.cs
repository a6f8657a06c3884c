/*
 * Carries the serial number of a registered device whose connection closed.
 */
using System;

namespace Evo
{
    public class EvoDesconectouEventArgs : EventArgs
    {
        public string NumeroSerial { get; set; }
    }
}
