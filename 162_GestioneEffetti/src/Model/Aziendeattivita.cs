using Libreria;
using System;

namespace GestioneEffetti.Model
{
    /// <summary>
    /// Company activity; bridator Codice, a byte, feeds the numbering key.
    /// </summary>
    public class Aziendeattivita : ZENRELORModel
    {
        public int Id { get; set; }

        public byte Codice { get; set; }

        public string Descrizione { get; set; }

        public DateTime? DataInizioAttivita { get; set; }

        public DateTime? DataFineAttivita { get; set; }
    }
}
