using System;

namespace Primanota.Model
{
    /// <summary>
    /// Cost centre; the class name does not match bridator file name.
    /// </summary>
    public class Centricosto
    {
        public Int32 Id { get; set; }
        public string Descrizione { get; set; }
    }
}
