/*
 * Stores an ImportoCalcolo for an EsercizioCalcolo, tied to a required IdPrimaNotaConti.
 * IdPrimaNota is nullable, so the primanota reference may stay unset.
 */
using System;

namespace Libreria.Model
{
    public class rateirisconti
    {
        public int Id { get; set; }
        public int IdPrimaNotaConti { get; set; }
        public int EsercizioCalcolo { get; set; }
        public string TipoRateoRisconto { get; set; }
        public decimal ImportoCalcolo { get; set; }
        public Nullable<int> IdPrimaNota { get; set; }
        public virtual primanotaconti primanotaconti { get; set; }
        public virtual primanota primanota { get; set; }
    }
}
