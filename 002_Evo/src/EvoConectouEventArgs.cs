/*
 * Carries the upper-cased serial number of a device that just registered.
 */
using System;

namespace Evo
{
    public class EvoConectouEventArgs : EventArgs
    {
        public string NumeroSerial { get; set; }
    }
}
