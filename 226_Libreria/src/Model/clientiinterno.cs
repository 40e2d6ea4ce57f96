/*
 * Holds the contract, billing, licence and access details of one customer. It is tied to a
 * required anagrafica, an optional clifor and a tipipagamenti, and it owns nine collections of
 * related rows such as products, support, agenda, expenses, billing items, jobs, modules, serials
 * and contracts. All fields are plain stored values; no property is derived from another here.
 */
using System;
using System.Collections.Generic;

namespace Libreria.Model
{
    public partial class clientiinterno
    {
        /// <summary>
        /// Starts all nine collections as empty lists, so each can be counted or added to right
        /// after construction; nothing is loaded here.
        /// </summary>
        public clientiinterno()
        {
            this.prodottiinterno = new List<prodottiinterno>();
            this.assistenza = new List<assistenza>();
            this.agenda = new List<agenda>();
            this.notaspese = new List<notaspese>();
            this.dafatturare = new List<dafatturare>();
            this.commesse = new List<commesse>();
            this.clientimoduli = new List<clientimoduli>();
            this.clientiseriali = new List<clientiseriali>();
            this.clientictrpaghe = new List<clientictrpaghe>();
        }

        public int Id { get; set; }
        /// <summary>
        /// IdAnagrafica is required, while IdClifor is nullable, so a customer can exist with no
        /// clifor link.
        /// </summary>
        public int IdAnagrafica { get; set; }
        public Nullable<int> IdClifor { get; set; }
        public Nullable<bool> ContrattoBloccato { get; set; }
        public Nullable<System.DateTime> DataScadenzaContratto { get; set; }
        public Nullable<short> DistanzaKm { get; set; }
        public Nullable<byte> NumeroPostazioni { get; set; }
        /// <summary>
        /// LicenzaUso is short here but int in cliente, so copying a value from cliente needs an
        /// explicit cast, and any value above 32767 does not fit.
        /// </summary>
        public Nullable<short> LicenzaUso { get; set; }
        public Nullable<short> NumeroContratto { get; set; }
        public string CondizionePagamento { get; set; }
        public Nullable<bool> RientroDocumentazione { get; set; }
        public Nullable<short> AnnoVariazioneIstat { get; set; }
        public string TipoFatturazione { get; set; }
        /// <summary>
        /// Three optional byte months; the class does not check that each falls between 1 and 12.
        /// </summary>
        public Nullable<byte> MeseFatturazione01 { get; set; }
        public Nullable<byte> MeseFatturazione02 { get; set; }
        public Nullable<byte> MeseFatturazione03 { get; set; }
        public string LoginSito { get; set; }
        public string PasswordSito { get; set; }
        /// <summary>
        /// A byte, so at most 255 activations can be stored.
        /// </summary>
        public Nullable<byte> NumeroAttivazioni { get; set; }
        public Nullable<int> NumeroCedoliniAnno { get; set; }
        public Nullable<short> LicenzaUsoRivenditore { get; set; }
        public Nullable<bool> swAssistenzaEstesa { get; set; }
        public Nullable<bool> swCloud { get; set; }
        public Nullable<int> NumeroAziendeGaeDocumenti { get; set; }
        public Nullable<bool> swAssistenzaBloccata { get; set; }
        public Nullable<bool> swSoloFatturazione { get; set; }
        public string CodiceCP { get; set; }
        public Nullable<bool> swBloccoAmministrazione { get; set; }
        public virtual anagrafica anagrafica { get; set; }
        public virtual clifor clifor { get; set; }
        /// <summary>
        /// No Id-named key for tipipagamenti appears in this class, unlike anagrafica and clifor.
        /// </summary>
        public virtual tipipagamenti tipipagamenti { get; set; }
        public virtual List<prodottiinterno> prodottiinterno { get; set; }
        public virtual List<assistenza> assistenza { get; set; }
        public virtual List<agenda> agenda { get; set; }
        public virtual List<notaspese> notaspese { get; set; }
        public virtual List<dafatturare> dafatturare { get; set; }
        public virtual List<commesse> commesse { get; set; }
        public virtual List<clientimoduli> clientimoduli { get; set; }
        public virtual List<clientiseriali> clientiseriali { get; set; }
        public virtual List<clientictrpaghe> clientictrpaghe { get; set; }
    }
}
