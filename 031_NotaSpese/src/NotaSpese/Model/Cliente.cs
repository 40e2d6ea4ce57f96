/*
 * Plain customer record holding an id, a description, a place and an optional whole-number
 * distance in km.
 */
using System;

namespace NotaSpese.Model
{
    public class Cliente
    {
        public int Id { get; set; }
        public string Descrizione { get; set; }
        public string Localita { get; set; }
        public Nullable<short> DistanzaKm { get; set; }
    }
}
