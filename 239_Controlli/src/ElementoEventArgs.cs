/*
 * Event arguments carrying a single untyped object in Elemento.
 */
using System;

namespace Controlli
{
    public class ElementoEventArgs : EventArgs
    {
        public object Elemento { get; set; }
    }
}
