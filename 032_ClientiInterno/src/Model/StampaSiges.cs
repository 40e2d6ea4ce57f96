/*
 * Row of thirteen client fields, each tagged with Libreria.OrdineClasse. The tag's Valore runs
 * from 1 to 13 without gaps, in the same order as the declarations.
 */
namespace ClientiInterno.Model
{
    public class StampaSiges
    {
        //OrdineClasse e' stato riempito in ordine di attributo, con questo si puo fare in modo pigro
        #region PROPRIETA
        [Libreria.OrdineClasse(Valore = 1)]
        public string RagionprineVane { get; set; }
        [Libreria.OrdineClasse(Valore = 2)]
        public string Indirizzo { get; set; }
        [Libreria.OrdineClasse(Valore = 3)]
        public string PartitaIVA { get; set; }
        [Libreria.OrdineClasse(Valore = 4)]
        public string PartitaIVACollegata { get; set; }
        [Libreria.OrdineClasse(Valore = 5)]
        public string CodiceFiscale { get; set; }
        [Libreria.OrdineClasse(Valore = 6)]
        public string Localita { get; set; }
        [Libreria.OrdineClasse(Valore = 7)]
        public string Cap { get; set; }
        [Libreria.OrdineClasse(Valore = 8)]
        public string provincia { get; set; }
        /// <summary>
        /// swSoloAttive is held as a string, not as a bool.
        /// </summary>
        [Libreria.OrdineClasse(Valore = 9)]
        public string swSoloAttive { get; set; }
        /// <summary>
        /// Nrdocumenti is the only field that is not a string.
        /// </summary>
        [Libreria.OrdineClasse(Valore = 10)]
        public int Nrdocumenti { get; set; }
        [Libreria.OrdineClasse(Valore = 11)]
        public string Email { get; set; }
        [Libreria.OrdineClasse(Valore = 12)]
        public string Pec { get; set; }
        /// <summary>
        /// Telefono closes the sequence at 13, so a field added after it would take 14.
        /// </summary>
        [Libreria.OrdineClasse(Valore = 13)]
        public string Telefono { get; set; }
        #endregion 
    }
}
