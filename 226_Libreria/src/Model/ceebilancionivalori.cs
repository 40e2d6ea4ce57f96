/*
 * Stores one ordered row of ceebilancioni data as sixteen optional whole-number values, ten
 * description strings and one optional date. The link to the parent goes through IdCeeBilancioNI
 * and the ceebilancioni navigation. Nothing in the class ties a Valore field to the Descrizione
 * with the same number; the pairing, if any, rests on the code that reads and writes them.
 */
using System;

namespace Libreria.Model
{
    public partial class ceebilancionivalori
    {
        public int Id { get; set; }
        /// <summary>
        /// Holds the key of the parent ceebilancioni row, not of ceebilancio.
        /// </summary>
        public int IdCeeBilancioNI { get; set; }
        /// <summary>
        /// Ordine is a plain int with no uniqueness check here, so two rows of the same parent can
        /// share a position.
        /// </summary>
        public int Ordine { get; set; }
        /// <summary>
        /// int?, so only whole numbers fit; a value such as 1234.56 must be rounded or scaled
        /// before it is stored.
        /// </summary>
        public Nullable<int> Valore01 { get; set; }
        public Nullable<int> Valore02 { get; set; }
        public Nullable<int> Valore03 { get; set; }
        public Nullable<int> Valore04 { get; set; }
        public Nullable<int> Valore05 { get; set; }
        public Nullable<int> Valore06 { get; set; }
        public Nullable<int> Valore07 { get; set; }
        public Nullable<int> Valore08 { get; set; }
        public Nullable<int> Valore09 { get; set; }
        public Nullable<int> Valore10 { get; set; }
        public string Descrizione01 { get; set; }
        public string Descrizione02 { get; set; }
        public string Descrizione03 { get; set; }
        public string Descrizione04 { get; set; }
        public string Descrizione05 { get; set; }
        public string Descrizione06 { get; set; }
        public string Descrizione07 { get; set; }
        public string Descrizione08 { get; set; }
        public string Descrizione09 { get; set; }
        public string Descrizione10 { get; set; }
        /// <summary>
        /// Valore11 to Valore16 and Data01 follow the description fields, and Data01 sits between
        /// Valore15 and Valore16; declaration order has no effect on how the class behaves.
        /// </summary>
        public Nullable<int> Valore11 { get; set; }
        public Nullable<int> Valore12 { get; set; }
        public Nullable<int> Valore13 { get; set; }
        public Nullable<int> Valore14 { get; set; }
        public Nullable<int> Valore15 { get; set; }
        public Nullable<System.DateTime> Data01 { get; set; }
        public Nullable<int> Valore16 { get; set; }
        public virtual ceebilancioni ceebilancioni { get; set; }
    }
}
