/*
 * Holds one company activity: a numeric id, a byte code, a description, optional start and end
 * dates, and an observable list of per-year records, on the library model base.
 */
using System;
using System.Collections.ObjectModel;

namespace Intrastat.Model
{
    public class Aziendeattivita : Libreria.ZENRELORModel
    {
        public int Id { get; set; }
        public byte Codice { get; set; }
        public string Descrizione { get; set; }
        public DateTime? DataInizioAttivita { get; set; }
        public DateTime? DataFineAttivita { get; set; }
        public ObservableCollection<Aziendeattivitadatiannuali> ListaEsercizi { get; set; }
    }
}
