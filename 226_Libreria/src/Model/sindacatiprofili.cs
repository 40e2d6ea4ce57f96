/*
 * Profile under a sindacati row, keyed by IdSindacato, with an int TipoCalcolo and a non-nullable
 * decimal Valore that are zero until set; the rapportilavoro list that refers to it starts empty.
 */
using System;
using System.Collections.Generic;

namespace Libreria.Model
{
    public class sindacatiprofili
    {
        public int Id { get; set; }
        public int IdSindacato { get; set; }
        public string Descrizione { get; set; }
        public int TipoCalcolo { get; set; }
        public decimal Valore { get; set; }
        public Nullable<bool> swForzaMensilitaAggiuntive { get; set; }

        public virtual sindacati sindacati { get; set; }
        public virtual List<rapportilavoro> rapportilavoro { get; set; }

        public sindacatiprofili()
        {
            this.rapportilavoro = new List<rapportilavoro>();
        }
    }
}
