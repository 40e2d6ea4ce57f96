/*
 * Joins an annotazioni row to a housekeepingtabelle row by their two ids, adding an optional
 * Quantita and an exception type and value.
 */
using System;

namespace Libreria.Model
{
    public class annotazionipreparazionecamere
    {
        public int Id { get; set; }
        public int IdAnnotazioni { get; set; }
        public int IdHousekeppingtabelle { get; set; }
        public Nullable<int> Quantita { get; set; }
        public string TipoEccezione { get; set; }
        public Nullable<int> Eccezione { get; set; }
        public virtual annotazioni annotazioni { get; set; }
        public virtual housekeepingtabelle housekeepingtabelle { get; set; }
    }
}
