/*
 * Describes one risorse row that belongs to a required reparti and a required strutturericettive.
 * It has optional annotazioni, tipologierisorse and ctrhotel links, plus code, description, date,
 * ordering, grid and colour fields and ImportoCoperto and PercentualeServizio amounts. Many tables
 * point at it, so it carries nineteen collections, including two of interfacciamenti and two of
 * camerierepiani kept apart by suffix. The constructor starts every collection as an empty list.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella risorse
    /// </summary>
    public class risorse
    {
        public int Id { get; set; }
        public int? IdAnnotazioni { get; set; }
        /// <summary>
        /// IdReparto and IdStrutturaRicettiva are non-nullable, so each row stores both; unset,
        /// they are 0.
        /// </summary>
        public int IdReparto { get; set; }
        public int IdStrutturaRicettiva { get; set; }
        public int? IdTipologieRisorse { get; set; }
        public int? IdCtrhotel { get; set; }
        /// <summary>
        /// ImportoCoperto and PercentualeServizio are decimal?, so an unset value is null, not 0.
        /// Arithmetic on them yields null unless coalesced first.
        /// </summary>
        public decimal? ImportoCoperto { get; set; }
        public decimal? PercentualeServizio { get; set; }
        /// <summary>
        /// The short? fields hold only -32768 to 32767 or null, and the byte? Raggruppamento holds
        /// only 0 to 255 or null.
        /// </summary>
        public short? DimensioneOrizzontaleGriglia { get; set; }
        /// <summary>
        /// DataInizio and DataFine are independent nullable dates, and this class applies no
        /// ordering between them.
        /// </summary>
        public DateTime? DataInizio { get; set; }
        public string Codice { get; set; }
        public DateTime? DataFine { get; set; }
        public bool? swDaRifare { get; set; }
        public byte? Raggruppamento { get; set; }
        public string Descrizione { get; set; }
        public short? Ordine { get; set; }
        public int? Piano { get; set; }
        public short? OrdinePlanning { get; set; }
        public string Colore { get; set; }
        public virtual annotazioni annotazioni { get; set; }
        public virtual List<tecnicirisorse>? tecnicirisorse { get; set; }
        public virtual List<matrimonieventi>? matrimonieventi { get; set; }
        public virtual List<preventiviimpegno>? preventiviimpegno { get; set; }
        public virtual List<raccordihotelmovimenti>? raccordihotelmovimenti { get; set; }
        public virtual List<housekeepingsettoririsorse>? housekeepingsettoririsorse { get; set; }
        public virtual reparti reparti { get; set; }
        public virtual strutturericettive strutturericettive { get; set; }
        public virtual List<matrimonicontatti>? matrimonicontatti { get; set; }
        public virtual List<prenotazionirisorse>? prenotazionirisorse { get; set; }
        public virtual tipologierisorse tipologierisorse { get; set; }
        public virtual List<puntiaddebito>? puntiaddebito { get; set; }
        public virtual List<rapportopiani>? rapportopiani { get; set; }
        public virtual List<risorsecaratteristiche>? risorsecaratteristiche { get; set; }
        public virtual List<interfacciamenti>? interfacciamenti { get; set; }
        /// <summary>
        /// Two collections of interfacciamenti point at this resource through different keys; the
        /// suffixed one follows IdAltraRisorsa. Adding a row to one list does not put it in the
        /// other.
        /// </summary>
        public virtual List<interfacciamenti>? interfacciamenti_IdAltraRisorsa { get; set; }
        public virtual ctrhotel ctrhotel { get; set; }
        public virtual List<stampantiruoli>? stampantiruoli { get; set; }
        /// <summary>
        /// The two camerierepiani lists separate rows whose IdCameraInizio is this resource from
        /// those whose IdCameraFine is this resource. A row can appear in both when both keys name
        /// the same risorse.
        /// </summary>
        public virtual List<camerierepiani>? camerierepiani_IdCameraInizio { get; set; }
        public virtual List<camerierepiani>? camerierepiani_IdCameraFine { get; set; }
        public virtual List<articoli>? articoli { get; set; }
        public virtual List<interni>? interni { get; set; }
        public virtual List<ospitiparcheggio>? ospitiparcheggio { get; set; }
        public virtual List<housekeeping>? housekeeping { get; set; }

        /// <summary>
        /// Starts all nineteen collections as empty lists so code can add or iterate without null
        /// checks. Entity Framework adds loaded rows into these same lists.
        /// </summary>
        public risorse()
        {
            this.tecnicirisorse = new List<tecnicirisorse>();
            this.matrimonieventi = new List<matrimonieventi>();
            this.preventiviimpegno = new List<preventiviimpegno>();
            this.raccordihotelmovimenti = new List<raccordihotelmovimenti>();
            this.housekeepingsettoririsorse = new List<housekeepingsettoririsorse>();
            this.matrimonicontatti = new List<matrimonicontatti>();
            this.prenotazionirisorse = new List<prenotazionirisorse>();
            this.puntiaddebito = new List<puntiaddebito>();
            this.rapportopiani = new List<rapportopiani>();
            this.risorsecaratteristiche = new List<risorsecaratteristiche>();
            this.interfacciamenti = new List<interfacciamenti>();
            this.interfacciamenti_IdAltraRisorsa = new List<interfacciamenti>();
            this.stampantiruoli = new List<stampantiruoli>();
            this.camerierepiani_IdCameraInizio = new List<camerierepiani>();
            this.camerierepiani_IdCameraFine = new List<camerierepiani>();
            this.articoli = new List<articoli>();
            this.interni = new List<interni>();
            this.ospitiparcheggio = new List<ospitiparcheggio>();
            this.housekeeping = new List<housekeeping>();
        }
    }
}
