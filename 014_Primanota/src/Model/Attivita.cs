/*
 * Plain data holder: an Int32 Id, a byte Codice and a description.
 */
using System;

namespace Primanota.Model
{
    public class Attivita
    {
        public Int32 Id { get; set; }
        public byte Codice { get; set; }
        public string Descrizione { get; set; }
    }
}
