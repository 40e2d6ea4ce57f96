/*
 * Holds one amount for one tassonomia entry of a ceebilancio, with free-text Annotazioni, and
 * lists the ceebilancioconti rows that break the amount down by sottoconto.
 */
using System;
using System.Collections.Generic;

namespace Libreria.Model
{
    public partial class ceebilanciovalori
    {
        /// <summary>
        /// The breakdown list starts empty, so a new row has no conti until some are added.
        /// </summary>
        public ceebilanciovalori()
        {
            this.ceebilancioconti = new List<ceebilancioconti>();
        }

        public int Id { get; set; }
        public int IdCeeBilancio { get; set; }
        public int IdTassonomia { get; set; }
        /// <summary>
        /// int?, so only whole units fit, while each child ceebilancioconti.Importo is decimal.
        /// </summary>
        public Nullable<int> Importo { get; set; }
        public string Annotazioni { get; set; }
        public virtual ceebilancio ceebilancio { get; set; }
        public virtual List<ceebilancioconti> ceebilancioconti { get; set; }
    }
}
