/*
 * Carries the data for one label print job as settable properties with no logic. It holds job
 * settings such as module id, preview flag, printer name, starting row and column and quantity,
 * followed by the texts the label shows. PrezzoVendita, PrezzoAcquisto, Scadenza, CodiceIva and
 * the other price fields are strings, so any number formatting happens before they are assigned;
 * DataDocumento is the one typed date.
 */
using Libreria;
using System;

namespace LibreriaModelStampe.Model
{
    public class Etichette : ZENRELORModel
    {

        public int IdModulo { get; set; }
        public bool Anteprima { get; set; }
        public string NomeStampante { get; set; }
        public int RigaIniziale { get; set; }
        public int ColonnaIniziale { get; set; }
        /// <summary>
        /// Quantita is a plain int, so an unset job has a quantity of 0, not null.
        /// </summary>
        public int Quantita { get; set; }
        public string RagionprineVane { get; set; }
        public string Indirizzo { get; set; }
        public string Localita { get; set; }
        public string CodiceBarra { get; set; }
        public string TipoCodiceBarra { get; set; }
        public string Articolo { get; set; }
        public string Produttore { get; set; }
        public string Descrizione { get; set; }
        public string DescrizioneSecondoRigo { get; set; }
        public string PrezzoVendita { get; set; }
        public string PrezzoAcquisto { get; set; }
        public string PrezzoAcquistoCodifica { get; set; }
        public string Catalogo { get; set; }
        public string PercorsoBarcode { get; set; }
        public DateTime DataDocumento { get; set; }
        public string NumeroDocumento { get; set; }
        public string Lotto { get; set; }
        public string Scadenza { get; set; }
        public string CoefficienteCarico { get; set; }
        public string CodiceIva { get; set; }
        public string PrezzoNonIvato { get; set; }
        public string Immagine { get; set; }
        public string Logo { get; set; }

    }
}
