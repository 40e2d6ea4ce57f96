/*
 * One line of a day's breakdown: a string Tipo, a presenzecodici code and a required TimeSpan Ore,
 * which defaults to zero rather than null.
 */
using System;

namespace Libreria.Model
{
    public class gpdatigiornalieridettaglio
    {
        public int Id { get; set; }
        public int IdGPDatiGiornalieri { get; set; }
        public string Tipo { get; set; }
        public int IdPresenzeCodici { get; set; }
        public System.TimeSpan Ore { get; set; }
    
        public virtual gpdatigiornalieri gpdatigiornalieri { get; set; }
        public virtual presenzecodici presenzecodici { get; set; }
    }
}
