/*
 * Staff member row built on an anagrafica entry, with type, initials, an optional till number, a
 * notification string and an optional end-of-use date. Most of the class is reverse collections
 * listing the rows in assistenza, agenda, commesse, housekeeping, memorandum, deposito and other
 * tables that point to this member. The constructor gives every one of those collections an empty
 * list, so a fresh instance can be filled without null checks, while the single anagrafica
 * reference stays null until it is set.
 */
using System;
using System.Collections.Generic;

namespace Libreria.Model
{
    public class tecnici
    {
        public int Id { get; set; }
        public int IdAnagrafica { get; set; }
        public int Tipo { get; set; }
        public string Sigla { get; set; }
        /// <summary>
        /// NumeroCassa is byte?, so it is limited to 0 through 255, or null.
        /// </summary>
        public byte? NumeroCassa { get; set; }
        /// <summary>
        /// AbilitazioniNotifiche is one string; any structure inside it is not parsed by this
        /// class.
        /// </summary>
        public string AbilitazioniNotifiche { get; set; }
        /// <summary>
        /// Nullable: null stores no end date at all.
        /// </summary>
        public DateTime? DataFineUtilizzo { get; set; }
        /// <summary>
        /// Single reference, not a collection, so the constructor does not set it.
        /// </summary>
        public virtual anagrafica anagrafica { get; set; }
        public virtual List<assistenza> assistenza { get; set; }
        public virtual List<interventi> interventi { get; set; }
        public virtual List<agenda> agenda { get; set; }
        public virtual List<comunicazioni> comunicazioni { get; set; }
        public virtual List<commesse> commesse { get; set; }
        public virtual List<assegnazioni> assegnazioni { get; set; }
        public virtual List<trattative> trattative { get; set; }
        public virtual List<contatti> contatti { get; set; }
        public virtual List<movimentimagazzinoarticoli> movimentimagazzinoarticoli { get; set; }
        public virtual List<camerierepiani> camerierepiani { get; set; }
        public virtual List<movimentiparcellazione> movimentiparcellazione { get; set; }
        public virtual List<gestionepuntiaddebito> gestionepuntiaddebito { get; set; }
        /// <summary>
        /// tecnicirisorse is the join to risorse, one row per linked resource with its own default
        /// flag.
        /// </summary>
        public virtual List<tecnicirisorse> tecnicirisorse { get; set; }
        /// <summary>
        /// housekeeping is referenced twice, through the default key and through
        /// IdTecnicoDestinatario; each needs bridator own mapping.
        /// </summary>
        public virtual List<housekeeping> housekeeping { get; set; }
        public virtual List<housekeeping> housekeeping_IdTecnicoDestinatario { get; set; }
        public virtual List<housekeepingdettaglio> housekeepingdettaglio { get; set; }
        public virtual List<housekeepingsettoricameriere> housekeepingsettoricameriere { get; set; }
        public virtual List<comunicazioniletture> comunicazioniletture { get; set; }
        public virtual List<memorandum> memorandum { get; set; }
        public virtual List<memorandumletture> memorandumletture { get; set; }
        public virtual List<memorandumnotaspese> memorandumnotaspese { get; set; }
        public virtual List<depositotemperature> depositotemperature { get; set; }
        public virtual List<depositosanificazioni> depositosanificazioni { get; set; }
        public virtual List<articolimanutenzioni> articolimanutenzioni { get; set; }

        /// <summary>
        /// Twenty-four collections are assigned here, one for each list property declared above; a
        /// new list property needs its own line here too or it stays null on new instances.
        /// </summary>
        public tecnici()
        {
            this.assistenza = new List<assistenza>();
            this.interventi = new List<interventi>();
            this.agenda = new List<agenda>();
            this.comunicazioni = new List<comunicazioni>();
            this.commesse = new List<commesse>();
            this.assegnazioni = new List<assegnazioni>();
            this.trattative = new List<trattative>();
            this.contatti = new List<contatti>();
            this.movimentimagazzinoarticoli = new List<movimentimagazzinoarticoli>();
            this.camerierepiani = new List<camerierepiani>();
            this.movimentiparcellazione = new List<movimentiparcellazione>();
            this.gestionepuntiaddebito = new List<gestionepuntiaddebito>();
            this.tecnicirisorse = new List<tecnicirisorse>();
            this.housekeeping = new List<housekeeping>();
            this.housekeeping_IdTecnicoDestinatario = new List<housekeeping>();
            this.housekeepingdettaglio = new List<housekeepingdettaglio>();
            this.housekeepingsettoricameriere = new List<housekeepingsettoricameriere>();
            this.comunicazioniletture = new List<comunicazioniletture>();
            this.memorandum = new List<memorandum>();
            this.memorandumletture = new List<memorandumletture>();
            this.memorandumnotaspese = new List<memorandumnotaspese>();
            this.depositotemperature = new List<depositotemperature>();
            this.depositosanificazioni = new List<depositosanificazioni>();
            this.articolimanutenzioni = new List<articolimanutenzioni>();


        }

    }
}
