/*
 * Holds year-based settings for one subject, selected by AnnoDecorrenza. It consists mostly of
 * nullable flags plus a few amounts, and keeps a list of anagraficacarichi rows that point back
 * through IdDatAnnuali.
 */
using System;
using System.Collections.Generic;

namespace Libreria.Model
{
    public class anagraficadatiannuali
    {
        public int Id { get; set; }
        public int IdAnagrafica { get; set; }
        public int AnnoDecorrenza { get; set; }
        /// <summary>
        /// Each sw flag is Nullable&lt;bool&gt;, so null (not set) is distinct from false, and
        /// callers must decide how to treat null.
        /// </summary>
        public Nullable<bool> swDetrazioniPerMesi { get; set; }
        public Nullable<decimal> AlqFiscaleFissa { get; set; }
        public Nullable<bool> swAlqFissaConguaglio { get; set; }
        public Nullable<bool> swEsclusioneAnf { get; set; }
        public Nullable<bool> swEsclDetrazioniPersonali { get; set; }
        public Nullable<int> AltriRedditiDetrazioni { get; set; }
        public Nullable<bool> swDetrazioniStagionali { get; set; }
        public Nullable<bool> swAnfConiuge { get; set; }
        public Nullable<bool> swEsclDetassazionePremi { get; set; }
        public Nullable<bool> swEsclDetrazioneMinima { get; set; }
        public string TipoDetrazioneMensile { get; set; }
        public Nullable<int> RedditoPresunto { get; set; }
        public Nullable<bool> swDetrazioniFamiglieNumerose { get; set; }
        public Nullable<bool> swEsclDetassazioneMance { get; set; }
        public virtual anagrafica anagrafica { get; set; }
        public virtual List<anagraficacarichi> anagraficacarichi { get; set; }

        /// <summary>
        /// Starts anagraficacarichi as an empty list so rows can be added at once; the anagrafica
        /// reference stays null until assigned.
        /// </summary>
        public anagraficadatiannuali()
        {
            this.anagraficacarichi = new List<anagraficacarichi>();
        }
    }
}
