/*
 * Pairs two anagrafica entries, IdAnagrafica and IdReferente, with two optional flags. The
 * constructor starts both movement lists empty, so neither is null on a new instance.
 */
using System;
using System.Collections.Generic;

namespace Libreria.Model
{
    public class referenti
    {
        public referenti()
        {
            this.movimentimagazzino = new List<movimentimagazzino>();
            this.movimentazionearticoli = new List<movimentazionearticoli>();
        }
        public int Id { get; set; }
        public int IdAnagrafica { get; set; }
        public int IdReferente { get; set; }
        public Nullable<bool> swReferenteScaricoMerce { get; set; }
        public Nullable<bool> swAbilitato { get; set; }
        public virtual anagrafica anagrafica { get; set; }
        /// <summary>
        /// The _IdReferente suffix separates this reference from anagrafica, since both have the
        /// same type.
        /// </summary>
        public virtual anagrafica anagrafica_IdReferente { get; set; }
        public virtual List<movimentimagazzino> movimentimagazzino { get; set; }
        public virtual List<movimentazionearticoli> movimentazionearticoli { get; set; }
    }
}
