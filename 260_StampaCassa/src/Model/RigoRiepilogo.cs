/*
 * Declares two plain row types with no logic: RigoRiepilogo with a description and two pairs of
 * nullable Entrate and Uscite, and Incasso with a type id, a description and two non-nullable
 * values.
 */
using System;

namespace StampaCassa.Model
{
    public class RigoRiepilogo
    {
        public string Descrizione { get; set; }
        public Nullable<decimal> Entrate { get; set; }
        public Nullable<decimal> Uscite { get; set; }
        public Nullable<decimal> EntrateAP { get; set; }
        public Nullable<decimal> UsciteAP { get; set; }
    }

    public class Incasso
    {
        public int IdTipoIncasso { get; set; }
        public string Descrizione { get; set; }
        public decimal Valore { get; set; }
        public decimal ValoreAP { get; set; }
    }
}
