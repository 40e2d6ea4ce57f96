/*
 * Holds one company activity: its id, a one-byte code, a description and optional start and end
 * dates.
 */
using System;
using System.Reflection.Metadata.Ecma335;

namespace IvaPerCassa.Model
{
    public class Aziendeattivita : Libreria.ZENRELORModel
    {
        public int Id { get; set; }

        public byte Codice { get; set; }

        public string Descrizione { get; set; }

        public DateTime? DataInizioAttivita { get; set; }

        public DateTime? DataFineAttivita { get; set; }

    }
}
