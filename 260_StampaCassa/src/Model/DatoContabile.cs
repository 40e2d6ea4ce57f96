/*
 * Collects, for one document identified by IdCassa, Sezionale, type, date and number, a set of
 * mostly nullable amount columns together with a list of DatiIncassi rows. The constructor creates
 * that list, so callers can add to it at once. Every other property starts at its default value.
 */
using System;
using System.Collections.ObjectModel;
namespace StampaCassa.Model
{
    public class DatoContabile
    {
        public int IdCassa { get; set; }
        public int Sezionale { get; set; }
        public string TipoDocumento { get; set; }
        public Nullable<DateTime> DataDocumento { get; set; }
        public string NumeroDocumento { get; set; }
        public string Descrizione { get; set; }
        public string Camera { get; set; }
        public Nullable<decimal> Anticipi { get; set; }
        public Nullable<decimal> RicavoSoggiorno { get; set; }
        public Nullable<decimal> RicavoServizi { get; set; }
        public Nullable<decimal> AccontiStornati { get; set; }
        public Nullable<decimal> TotaleDocumento { get; set; }
        public string CodiceIva { get; set; }
        public Nullable<bool> swOmaggio { get; set; }
        public Nullable<decimal> Imponibile { get; set; }
        public Nullable<decimal> Imposta { get; set; }
        public string TipoIncasso { get; set; }
        public Nullable<decimal> Pagamento { get; set; }
        public Nullable<decimal> TassaSoggiorno { get; set; }
        public Nullable<decimal> Sconto { get; set; }
        public Nullable<decimal> Entrate { get; set; }
        public Nullable<decimal> Uscite { get; set; }
        public Nullable<decimal> CorrispettivoNonPagato { get; set; }
        /// <summary>
        /// This amount is non-nullable, unlike the neighbouring ones, so it reads 0 rather than
        /// null when never set.
        /// </summary>
        public decimal ImportoSospeso { get; set; }

        /// <summary>
        /// The setter is public, so the instance made in the constructor can be replaced, including
        /// by null.
        /// </summary>
        public ObservableCollection<DatiIncassi> ListaIncassi { get; set; }

        public Nullable<decimal> ScontoCassa { get; set; }

        public DatoContabile()
        {
            // Created empty here so that ListaIncassi is non-null on every new object and Add
            // needs no check.
            ListaIncassi = new ObservableCollection<DatiIncassi>();
        }
    }
}
