/*
 * Maps a cespiti category, by Codice and Descrizione, to twelve optional schedecontabili accounts
 * used for purchase, depreciation, revaluation, write-down and gains or losses, and lists the
 * cespitivoci voci that use this mapping.
 */
using System;
using System.Collections.Generic;

namespace Libreria.Model
{
    public partial class cespitiraccordi
    {
        /// <summary>
        /// The voci list starts empty; a voce joins the mapping through its own IdCespitiRaccordi.
        /// </summary>
        public cespitiraccordi()
        {
            this.cespitivoci = new List<cespitivoci>();
        }

        public int Id { get; set; }
        public string Codice { get; set; }
        public string Descrizione { get; set; }
        /// <summary>
        /// Each of the twelve Conto fields is an optional key into schedecontabili; a null key
        /// leaves that account unset.
        /// </summary>
        public Nullable<int> ContoAcquistoBene { get; set; }
        public Nullable<int> ContoCostoAmmortamentoOrdinario { get; set; }
        public Nullable<int> ContoCostoAmmortamentoAnticipato { get; set; }
        public Nullable<int> ContoRivalutazione { get; set; }
        public Nullable<int> ContoSvalutazione { get; set; }
        public Nullable<int> ContoPlusvalenzaReinvestita { get; set; }
        public Nullable<int> ContoSpeseIncrementative { get; set; }
        public Nullable<int> ContoFondoAmmortamentoOrdinario { get; set; }
        public Nullable<int> ContoFondoAmmortamentoAnticipato { get; set; }
        public Nullable<int> ContoFondoAmmortamentoNonDeducibile { get; set; }
        public Nullable<int> ContoMinusvalenze { get; set; }
        public Nullable<int> ContoPlusvalenze { get; set; }
        /// <summary>
        /// Each navigation carries the name of the key field it goes with as a suffix, because all
        /// twelve point to the same type and cannot be told apart by type alone.
        /// </summary>
        public virtual schedecontabili schedecontabili_ContoAcquistoBene { get; set; }
        public virtual schedecontabili schedecontabili_ContoCostoAmmortamentoOrdinario { get; set; }
        public virtual schedecontabili schedecontabili_ContoCostoAmmortamentoAnticipato { get; set; }
        public virtual schedecontabili schedecontabili_ContoRivalutazione { get; set; }
        public virtual schedecontabili schedecontabili_ContoSvalutazione { get; set; }
        public virtual schedecontabili schedecontabili_ContoPlusvalenzaReinvestita { get; set; }
        public virtual schedecontabili schedecontabili_ContoSpeseIncrementative { get; set; }
        public virtual schedecontabili schedecontabili_ContoFondoAmmortamentoOrdinario { get; set; }
        public virtual schedecontabili schedecontabili_ContoFondoAmmortamentoAnticipato { get; set; }
        public virtual schedecontabili schedecontabili_ContoFondoAmmortamentoNonDeducibile { get; set; }
        public virtual schedecontabili schedecontabili_ContoMinusvalenze { get; set; }
        public virtual schedecontabili schedecontabili_ContoPlusvalenze { get; set; }
        /// <summary>
        /// Reverse side of cespitivoci.IdCespitiRaccordi; adding to this list does not set that
        /// key.
        /// </summary>
        public virtual List<cespitivoci> cespitivoci { get; set; }
    }
}
