/*
 * Represents one cassa document. It has header fields such as TipoDocumento, DataDocumento,
 * NumeroDocumento, Sezionale and NumeroCassa. It also has links to the parties, booking, event,
 * card and datife record it concerns, plus eleven lists of rows that point back to it. Amounts are
 * stored side by side with no code that derives one from another, so totals, percentages and
 * detail rows must be kept consistent by whatever writes them. The constructor fills every list
 * with an empty one before any data is set.
 */
namespace Libreria.Model
{
    using System;
    using System.Collections.Generic;
    
    public class cassa
    {
        public int Id { get; set; }
        public string TipoDocumento { get; set; }
        public System.DateTime DataDocumento { get; set; }
        /// <summary>
        /// NumeroDocumento, Sezionale and NumeroCassa are non-nullable, and Sezionale and
        /// NumeroCassa are bytes, so they range only from 0 to 255.
        /// </summary>
        public int NumeroDocumento { get; set; }
        public byte Sezionale { get; set; }
        public byte NumeroCassa { get; set; }
        public Nullable<int> IdAnagraficaIntestatario { get; set; }
        public Nullable<int> IdAnagraficaReferente { get; set; }
        public Nullable<int> IdCliente { get; set; }
        /// <summary>
        /// swDifferito is paired with ImportoDifferito and with the cassadettaglio_IdCassaDifferita
        /// list, but the class does not tie the flag to the amount.
        /// </summary>
        public Nullable<bool> swDifferito { get; set; }
        public Nullable<decimal> ImportoDifferito { get; set; }
        public string Camera { get; set; }
        public Nullable<short> NumeroOspiti { get; set; }
        public string TipoFatturazione { get; set; }
        public string NumeroFiscale { get; set; }
        public string TipoCalcolo { get; set; }
        public string Utente { get; set; }
        public System.DateTime DataRegistrazione { get; set; }
        public Nullable<byte> NumeroGratuita { get; set; }
        public Nullable<decimal> Sconto { get; set; }
        /// <summary>
        /// TotaleDocumento is stored, not computed, so adding or changing cassadettaglio or
        /// cassaiva rows leaves it unchanged.
        /// </summary>
        public Nullable<decimal> TotaleDocumento { get; set; }
        public Nullable<decimal> ScontoCassa { get; set; }
        public Nullable<decimal> CorrispettivoNonPagato { get; set; }
        public Nullable<System.DateTime> DataArrivo { get; set; }
        public Nullable<System.DateTime> DataPartenza { get; set; }
        public Nullable<byte> ContoAcconto { get; set; }
        public string Note { get; set; }
        /// <summary>
        /// TassaSoggiorno holds a single amount while cassatassasoggiorno holds separate rows, and
        /// the class does not sum the rows into this field.
        /// </summary>
        public Nullable<decimal> TassaSoggiorno { get; set; }
        public int IdStrutturaRicettiva { get; set; }
        public string Provenienza { get; set; }
        public Nullable<int> IdPrenotazioni { get; set; }
        public string Descrizione { get; set; }
        public Nullable<int> IdComponentePagante { get; set; }
        /// <summary>
        /// Service and discount each keep a percentage and an amount in separate fields, for
        /// example ServizioPercentuale 10 beside Servizio 5, and neither field is calculated from
        /// the other here.
        /// </summary>
        public Nullable<decimal> ServizioPercentuale { get; set; }
        public Nullable<decimal> Servizio { get; set; }
        public Nullable<decimal> ScontoPercentuale { get; set; }
        public Nullable<int> CopertiNumero { get; set; }
        public Nullable<decimal> CopertiImporto { get; set; }
        public Nullable<System.DateTime> DataModifica { get; set; }
        public string UtenteModifica { get; set; }
        public Nullable<int> IdEvento { get; set; }
        public Nullable<System.DateTime> DataAcquisizione { get; set; }
        public Nullable<int> IdCarta { get; set; }
        public Nullable<int> IdDatiFe { get; set; }
        public string NumeroDocumentoFornitore { get; set; }
        public Nullable<int> NumeroScontrino { get; set; }
        public Nullable<int> NumeroChiusuraRegCassa { get; set; }
        public string MatricolaRegCassa { get; set; }
        /// <summary>
        /// swAnnullato has three states, and NumeroFiscaleAnnullato is stored apart from
        /// NumeroFiscale.
        /// </summary>
        public Nullable<bool> swAnnullato { get; set; }
        public string NumeroFiscaleAnnullato { get; set; }
        public string CodiceBonus { get; set; }
        public Nullable<decimal> ImportoBonus { get; set; }
        public string CodiceLotteria { get; set; }

        /// <summary>
        /// anagrafica and anagrafica_IdAnagraficaReferente share one type, so only the suffix tells
        /// them apart; the unsuffixed reference carries no key name.
        /// </summary>
        public virtual anagrafica anagrafica { get; set; }
        public virtual anagrafica anagrafica_IdAnagraficaReferente { get; set; }
        public virtual clifor clifor { get; set; }
        public virtual strutturericettive strutturericettive { get; set; }
        public virtual prenotazioni prenotazioni { get; set; }
        public virtual prenotazionicomponenti prenotazionicomponenti { get; set; }
        public virtual matrimonieventi matrimonieventi { get; set; }
        public virtual carteaddebito carteaddebito { get; set; }
        public virtual datife datife { get; set; }
        public virtual List<addebiti> addebiti { get; set; }
        public virtual List<cassaincassi> cassaincassi { get; set; }
        public virtual List<cassaiva> cassaiva { get; set; }
        /// <summary>
        /// A cassadettaglio row points to a cassa twice, through IdCassa and IdCassaDifferita, so
        /// one document can own rows in one list and be the deferred target of rows in the other.
        /// </summary>
        public virtual List<cassadettaglio> cassadettaglio { get; set; }
        public virtual List<cassadettaglio> cassadettaglio_IdCassaDifferita { get; set; }
        public virtual List<partite> partite { get; set; }
        public virtual List<partiteincassi> partiteincassi { get; set; }
        public virtual List<cassaacconti> cassaacconti { get; set; }
        public virtual List<gestionepuntiaddebito> gestionepuntiaddebito { get; set; }
        public virtual List<cassatassasoggiorno> cassatassasoggiorno { get; set; }
        public virtual List<prenotazionipenali> prenotazionipenali { get; set; }

        /// <summary>
        /// All eleven lists start empty so rows can be added to a new document at once; the public
        /// setters still allow null later.
        /// </summary>
        public cassa()
        {
            this.addebiti = new List<addebiti>();
            this.cassaincassi = new List<cassaincassi>();
            this.cassaiva = new List<cassaiva>();
            this.cassadettaglio = new List<cassadettaglio>();
            this.cassadettaglio_IdCassaDifferita = new List<cassadettaglio>();
            this.partite = new List<partite>();
            this.partiteincassi = new List<partiteincassi>();
            this.cassaacconti = new List<cassaacconti>();
            this.gestionepuntiaddebito = new List<gestionepuntiaddebito>();
            this.cassatassasoggiorno = new List<cassatassasoggiorno>();
            this.prenotazionipenali = new List<prenotazionipenali>();
        }
    }
}
