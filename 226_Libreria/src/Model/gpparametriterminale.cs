/*
 * Holds a Posizione and Lunghezza pair for each field (azienda, badge, giorno, mese, anno, ora,
 * minuti, verso, terminale), all nullable. It also holds an export path and the text marking an
 * entry direction. The dgpresenze list starts empty in the constructor.
 */
using System;
using System.Collections.Generic;

namespace Libreria.Model
{
    public class gpparametriterminale
    {
        public gpparametriterminale()
        {
            this.dgpresenze = new List<dgpresenze>();
        }
    
        public int Id { get; set; }
        public string Descrizione { get; set; }
        /// <summary>
        /// Each field is described by a start position and a length; for example, position 10 with
        /// length 5 spans five characters. Nothing here states whether positions count from 0 or
        /// from 1, or checks that a field fits.
        /// </summary>
        public Nullable<int> AziendaPosizione { get; set; }
        public Nullable<int> AziendaLunghezza { get; set; }
        public Nullable<int> BadgePosizione { get; set; }
        public Nullable<int> BadgeLunghezza { get; set; }
        public Nullable<int> GiornoPosizione { get; set; }
        public Nullable<int> GiornoLunghezza { get; set; }
        public Nullable<int> MesePosizione { get; set; }
        public Nullable<int> MeseLunghezza { get; set; }
        public Nullable<int> AnnoPosizione { get; set; }
        public Nullable<int> AnnoLunghezza { get; set; }
        public Nullable<int> OraPosizione { get; set; }
        public Nullable<int> OraLunghezza { get; set; }
        public Nullable<int> MinutiPosizione { get; set; }
        public Nullable<int> MinutiLunghezza { get; set; }
        public Nullable<int> VersoPosizione { get; set; }
        public Nullable<int> VersoLunghezza { get; set; }
        public Nullable<int> TerminalePosizione { get; set; }
        public Nullable<int> TerminaleLunghezza { get; set; }
        /// <summary>
        /// PathEsportaFile is a plain string with no check that the path exists.
        /// </summary>
        public string PathEsportaFile { get; set; }
        /// <summary>
        /// VersoCarattereIngresso is a string rather than a char, so it can hold more than one
        /// character.
        /// </summary>
        public string VersoCarattereIngresso { get; set; }
    
        public virtual List<dgpresenze> dgpresenze { get; set; }
    }
}
