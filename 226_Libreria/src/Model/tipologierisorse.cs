/*
 * Models one resource type. It holds a code and descriptions, bed counts and limits, nullable
 * flags, a display colour and order, and price-variation settings for several guest categories. It
 * also links to an article, a hotel contract and many booking, pricing and history records. The
 * constructor starts all nine collections empty, so a fresh instance can take children at once,
 * while the two references start null.
 */
using System;
using System.Collections.Generic;

namespace Libreria.Model
{
    public class tipologierisorse
    {
        public tipologierisorse()
        {
            this.anagrafica = new List<anagrafica>();
            this.tipologierisorsecaratteristiche = new List<tipologierisorsecaratteristiche>();
            this.risorse = new List<risorse>();
            this.ctrhoteltipologie = new List<ctrhoteltipologie>();
            this.prenotazionitipologie = new List<prenotazionitipologie>();
            this.ctrhotelmodifiche = new List<ctrhotelmodifiche>();
            this.ctrhotelprezzidata = new List<ctrhotelprezzidata>();
            this.ctrhotelstoricoprezzi = new List<ctrhotelstoricoprezzi>();
            this.preventiviimpegno = new List<preventiviimpegno>();
        }

        public int Id { get; set; }
        public string Tipo { get; set; }
        public string Codice { get; set; }
        public string Descrizione { get; set; }
        /// <summary>
        /// NumeroLetti, NumeroLettiMin and NumeroLettiMax are separate nullable shorts. Nothing
        /// here makes Min less than or equal to NumeroLetti, or NumeroLetti less than or equal to
        /// Max.
        /// </summary>
        public Nullable<short> NumeroLetti { get; set; }
        public Nullable<bool> swOverbooking { get; set; }
        public Nullable<int> IdServizi { get; set; }
        public Nullable<int> IdCtrHotel { get; set; }
        public Nullable<bool> swStampaLibroScarico { get; set; }
        /// <summary>
        /// This is the only non-nullable flag in the class. It defaults to false and cannot be
        /// null, while the other sw flags can be null as a third state.
        /// </summary>
        public bool swCodiceTipo { get; set; }
        public Nullable<bool> swObsoleto { get; set; }
        public string Colore { get; set; }
        public Nullable<int> Ordine { get; set; }
        public Nullable<int> IdChannelManager { get; set; }
        /// <summary>
        /// The class stores the percentage, TipoPrezzo and the per-category variations side by
        /// side. It does not decide which of them applies.
        /// </summary>
        public Nullable<decimal> PercentualeVariazionePrezzo { get; set; }
        public Nullable<bool> swPrezzoBase { get; set; }
        public Nullable<short> NumeroLettiMin { get; set; }
        public Nullable<short> NumeroLettiMax { get; set; }
        public Nullable<short> AlertDisponibilita { get; set; }
        public string TipoPrezzo { get; set; }
        public Nullable<decimal> VariazionePrezzoAdulto { get; set; }
        public Nullable<decimal> VariazionePrezzoInfante { get; set; }
        public Nullable<decimal> VariazionePrezzoBambino { get; set; }
        public Nullable<decimal> VariazionePrezzoRagazzo { get; set; }
        public Nullable<decimal> VariazionePrezzoUsoSingola { get; set; }
        public Nullable<bool> swTipologieDerivateLetti { get; set; }
        public string DescrizioneDettagliata { get; set; }
        public Nullable<bool> swEvidenziaPlanning { get; set; }
        /// <summary>
        /// This is a nullable key with no matching reference property in this class.
        /// </summary>
        public Nullable<int> IdTipologiaSostitutiva { get; set; }
    
        public virtual articoli articoli { get; set; }
        public virtual ctrhotel ctrhotel { get; set; }
        public virtual List<anagrafica> anagrafica { get; set; }
        public virtual List<tipologierisorsecaratteristiche> tipologierisorsecaratteristiche { get; set; }
        public virtual List<risorse> risorse { get; set; }
        public virtual List<ctrhoteltipologie> ctrhoteltipologie { get; set; }
        public virtual List<prenotazionitipologie> prenotazionitipologie { get; set; }
        public virtual List<ctrhotelmodifiche> ctrhotelmodifiche { get; set; }
        public virtual List<ctrhotelprezzidata> ctrhotelprezzidata { get; set; }
        public virtual List<ctrhotelstoricoprezzi> ctrhotelstoricoprezzi { get; set; }
        public virtual List<preventiviimpegno> preventiviimpegno { get; set; }
    }
}
