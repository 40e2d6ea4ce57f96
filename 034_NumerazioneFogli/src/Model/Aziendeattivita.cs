using Libreria;
using System;

namespace NumerazioneFogli.Model
{
    /// <summary>
    /// An accounting activity of a company, with the registry id of bridator office.
    /// </summary>
    public class Aziendeattivita : ZENRELORModel
    {
        public Int32 Id { get; set; }
        public byte Codice { get; set; }
        public string Descrizione { get; set; }
        public Int32 IdAnagraficaSede { get; set; }
        public Aziendeattivita() { }
    }
}
