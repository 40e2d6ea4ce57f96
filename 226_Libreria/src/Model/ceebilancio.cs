/*
 * Groups the data of one bilancio for an azienda and Esercizio, with an optional profilini link,
 * and owns its ceebilancioni and ceebilanciovalori child rows.
 */
using System;
using System.Collections.Generic;

namespace Libreria.Model
{
    public partial class ceebilancio
    {
        /// <summary>
        /// Both child lists start empty rather than null, so children can be added straight away.
        /// </summary>
        public ceebilancio()
        {
            this.ceebilancioni = new List<ceebilancioni>();
            this.ceebilanciovalori = new List<ceebilanciovalori>();
        }

        public int Id { get; set; }
        public short IdAzienda { get; set; }
        public int Esercizio { get; set; }
        public string TipoBilancio { get; set; }
        /// <summary>
        /// Nullable, so the profilini navigation may be absent for a given bilancio.
        /// </summary>
        public Nullable<int> IdProfiloNi { get; set; }
        public virtual aziende aziende { get; set; }
        public virtual profilini profilini { get; set; }
        public virtual List<ceebilancioni> ceebilancioni { get; set; }
        public virtual List<ceebilanciovalori> ceebilanciovalori { get; set; }
    }
}
