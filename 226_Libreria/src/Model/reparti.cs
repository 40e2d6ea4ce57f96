/*
 * Describes a department with a required byte TipoProduzione, optional accounting and warehouse
 * settings, optional Enoweb ids, and eleven child lists. The constructor fills every list with an
 * empty one, so adding children needs no null check, while deposito and schedecontabili start
 * null. IdParent is a nullable int with no matching reference here, so any tree of departments
 * must be walked by looking up that key.
 */
using System;
using System.Collections.Generic;

namespace Libreria.Model
{
    public class reparti
    {
        public reparti()
        {
            this.servizireparti = new List<servizireparti>();
            this.risorse = new List<risorse>();
            this.scontisupplementi = new List<scontisupplementi>();
            this.ctrhoteladdebiti = new List<ctrhoteladdebiti>();
            this.prenotazioniaddebiti = new List<prenotazioniaddebiti>();
            this.addebiti = new List<addebiti>();
            this.cassadettaglio = new List<cassadettaglio>();
            this.prenotazionicontireparti = new List<prenotazionicontireparti>();
            this.budgethotel = new List<budgethotel>();
            this.raccordihotelmovimenti = new List<raccordihotelmovimenti>();
            this.pacchettiaddebiti = new List<pacchettiaddebiti>();
        }
        public int Id { get; set; }
        public string Descrizione { get; set; }
        /// <summary>
        /// TipoProduzione is a required byte code; bridator meaning is fixed by the code that reads it.
        /// </summary>
        public byte TipoProduzione { get; set; }
        /// <summary>
        /// Deposito and Sottoconto are nullable ints kept next to the deposito and schedecontabili
        /// references, and the class itself does not link the values.
        /// </summary>
        public Nullable<int> Deposito { get; set; }
        public Nullable<int> Sottoconto { get; set; }
        /// <summary>
        /// ColonnaPayTV and Sezionale are nullable bytes, which limits them to 0-255 or null.
        /// </summary>
        public Nullable<byte> ColonnaPayTV { get; set; }
        public Nullable<byte> Sezionale { get; set; }
        public Nullable<int> IdParent { get; set; }
        public Nullable<bool> swRicavoMedioSoggiorno { get; set; }
        /// <summary>
        /// The three Enoweb ids are independent nullable ints, so any of them may be set without
        /// the others.
        /// </summary>
        public Nullable<int> EnowebIdListino { get; set; }
        public Nullable<int> EnowebIdDeposito { get; set; }
        public Nullable<int> EnowebIdCausale { get; set; }
        public virtual deposito deposito { get; set; }
        public virtual schedecontabili schedecontabili { get; set; }
        public virtual List<servizireparti> servizireparti { get; set; }
        public virtual List<risorse> risorse { get; set; }
        public virtual List<scontisupplementi> scontisupplementi { get; set; }
        public virtual List<ctrhoteladdebiti> ctrhoteladdebiti { get; set; }
        public virtual List<prenotazioniaddebiti> prenotazioniaddebiti { get; set; }
        public virtual List<addebiti> addebiti { get; set; }
        public virtual List<cassadettaglio> cassadettaglio { get; set; }
        public virtual List<prenotazionicontireparti> prenotazionicontireparti { get; set; }
        public virtual List<budgethotel> budgethotel { get; set; }
        public virtual List<raccordihotelmovimenti> raccordihotelmovimenti { get; set; }
        public virtual List<pacchettiaddebiti> pacchettiaddebiti { get; set; }
    }
}
