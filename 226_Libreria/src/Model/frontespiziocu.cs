/*
 * A record with the same required trio as frontespizio770 (Id, IdAzienda as a short, Anno as an
 * int) and a smaller set of nullable flags, dates and strings. It reaches aziende through a
 * virtual navigation.
 */
using System;

namespace Libreria.Model
{
    public class frontespiziocu
    {
        public int Id { get; set; }
        public short IdAzienda { get; set; }
        public int Anno { get; set; }
        /// <summary>
        /// swAnnullamento and swSostituzione are independent Nullable&lt;bool&gt; members, and
        /// nothing in the class stops both from being true.
        /// </summary>
        public Nullable<bool> swAnnullamento { get; set; }
        public Nullable<bool> swSostituzione { get; set; }
        public Nullable<int> NumeroLD { get; set; }
        public Nullable<int> NumeroLA { get; set; }
        public Nullable<bool> swCT { get; set; }
        public string CodiceFiscaleIntermediario { get; set; }
        public Nullable<short> ImpegnoATrasmettere { get; set; }
        public Nullable<System.DateTime> DataImpegno { get; set; }
        public Nullable<bool> swFirmaIntermediario { get; set; }
        public string SedeEntratelSostituto { get; set; }
        public Nullable<bool> swFiscoOnline { get; set; }
        public string SedeEntratelIntermediario { get; set; }
        public Nullable<bool> swFirmaSostituto { get; set; }
        /// <summary>
        /// DataFirmaSostituto is separate from swFirmaSostituto, so the flag can be set with no
        /// date, or the date with no flag.
        /// </summary>
        public Nullable<System.DateTime> DataFirmaSostituto { get; set; }
        public Nullable<short> EventiEccezionali { get; set; }
        public Nullable<bool> swDichiarazioneBloccata { get; set; }
    
        public virtual aziende aziende { get; set; }
    }
}
