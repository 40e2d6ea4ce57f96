/*
 * Holds one anagrafica attached to a prenotazionidettaglio. It carries check-in and check-out
 * stamps, tax values and flags. It also holds sixteen collections of dependent rows, which the
 * constructor creates as empty lists. As a result, a new or loaded instance can take children
 * without null checks.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella prenotazionicomponenti
    /// </summary>
    public class prenotazionicomponenti
    {
        public int Id { get; set; }
        /// <summary>
        /// Both parent ids are plain int, so each row always carries a value for them. A new
        /// instance starts at 0 for both until they are assigned.
        /// </summary>
        public int IdPrenotazioniDettaglio { get; set; }
        public int IdAnagrafica { get; set; }
        /// <summary>
        /// This is a nullable decimal, so null is distinct from an amount of 0.
        /// </summary>
        public decimal? TassaSoggiornoEffettuata { get; set; }
        public bool? swPresente { get; set; }
        public string CodiceResidenzaIstat { get; set; }
        /// <summary>
        /// Check-out and check-in are each stored as a nullable date-time paired with a user
        /// string. A null date-time means no value is stored for that event.
        /// </summary>
        public DateTime? DataOraCheckout { get; set; }
        public string UtenteCheckout { get; set; }
        public bool? swBloccoAddebiti { get; set; }
        public string EsenzioneTassaSoggiorno { get; set; }
        public bool? swPermessoZtl { get; set; }
        public DateTime? DataOraPermessoZtl { get; set; }
        public string UtenteCheckin { get; set; }
        public DateTime? DataOraCheckin { get; set; }
        /// <summary>
        /// The collections are virtual so Entity Framework proxies can override them for lazy
        /// loading when that is enabled. The ? allows null, but the constructor always assigns a
        /// list.
        /// </summary>
        public virtual List<cassa>? cassa { get; set; }
        public virtual List<dgristo>? dgristo { get; set; }
        public virtual List<cassaacconti>? cassaacconti { get; set; }
        public virtual prenotazionidettaglio prenotazionidettaglio { get; set; }
        public virtual anagrafica anagrafica { get; set; }
        public virtual List<prenotazioni>? prenotazioni { get; set; }
        public virtual List<prenotazionicomponentirisorse>? prenotazionicomponentirisorse { get; set; }
        public virtual List<addebiti>? addebiti { get; set; }
        public virtual List<schedeps>? schedeps { get; set; }
        public virtual List<messaggihotel>? messaggihotel { get; set; }
        public virtual List<gestionepuntiaddebito>? gestionepuntiaddebito { get; set; }
        public virtual List<cassatassasoggiorno>? cassatassasoggiorno { get; set; }
        public virtual List<ospitiparcheggio>? ospitiparcheggio { get; set; }
        public virtual List<carteaddebito>? carteaddebito { get; set; }
        public virtual List<richiestaserviziapp>? richiestaserviziapp { get; set; }
        public virtual List<prenotazionidocumenti>? prenotazionidocumenti { get; set; }
        public virtual List<puntiaddebitopresenze>? puntiaddebitopresenze { get; set; }
        public virtual List<prenotazioniattivita>? prenotazioniattivita { get; set; }

        /// <summary>
        /// Creates all sixteen lists up front. Entity Framework calls this parameterless
        /// constructor when it builds loaded entities, so related items are added into existing
        /// lists rather than into null.
        /// </summary>
        public prenotazionicomponenti()
        {
            this.cassa = new List<cassa>();
            this.dgristo = new List<dgristo>();
            this.cassaacconti = new List<cassaacconti>();
            this.prenotazioni = new List<prenotazioni>();
            this.prenotazionicomponentirisorse = new List<prenotazionicomponentirisorse>();
            this.addebiti = new List<addebiti>();
            this.schedeps = new List<schedeps>();
            this.messaggihotel = new List<messaggihotel>();
            this.gestionepuntiaddebito = new List<gestionepuntiaddebito>();
            this.cassatassasoggiorno = new List<cassatassasoggiorno>();
            this.ospitiparcheggio = new List<ospitiparcheggio>();
            this.carteaddebito = new List<carteaddebito>();
            this.richiestaserviziapp = new List<richiestaserviziapp>();
            this.prenotazionidocumenti = new List<prenotazionidocumenti>();
            this.puntiaddebitopresenze = new List<puntiaddebitopresenze>();
            this.prenotazioniattivita = new List<prenotazioniattivita>();
        }
    }
}
