/*
 * Plain property classes with no logic: types keyed by a 16-bit Id, entries that point to a type
 * through IdTipitabelle, and two further classes of string and nullable int fields.
 */
using System;

namespace GestioneTabelle.Model
{
    public class Tipitabelle
    {
        public Int16 Id { get; set; }
        public string Tipo { get; set; }
        public string Descrizione { get; set; }
    }
    public class Tabelle
    {
        public Int32 Id { get; set; }    
        /// <summary>
        /// Holds a Tipitabelle.Id, so both stay Int16. The provider selects a type's entries by
        /// comparing the two.
        /// </summary>
        public Int16 IdTipitabelle { get; set; }
        public string Codice { get; set; }
        public string Descrizione  { get; set; }
    }
    public class ContrattiUniemens
    {
        public string Codice { get; set; }
        public string Descrizione { get; set; }
        public string Settore { get; set; }
        public string CodiceCNEL { get; set; }
        public string SettoreCNEL { get; set; }
        public string MeseAttivazione { get; set; }
        public string Riferimenti { get; set; }
    }

    public class Contratticnel
    {
        public string Codice { get; set; }
        public string Descrizione { get; set; }
        public string Area { get; set; }
        public string Contraenti { get; set; }
        public int? MeseIniziale { get; set; }
        public int? MeseFinale { get; set; }
        public string UltimaVersione { get; set; }
        public string Note { get; set; }
    }

}
