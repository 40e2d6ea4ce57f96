/*
 * Header row for one spesometro of a company, described by IdAzienda, Anno, TipoSpesometro and
 * Periodo, owning twelve child lists. Eleven child types carry IdSpesometro, IdClifor, Provenienza
 * and NumeroModulo, so each of their rows ties one counterparty to this header; spesometrota holds
 * counts instead and has no counterparty. The twelve nullable swModello flags sit beside the
 * twelve lists, one flag per section name.
 */
using System;
using System.Collections.Generic;

namespace Libreria.Model
{
    public class spesometro
    {
        public int Id { get; set; }
        public short IdAzienda { get; set; }
        public int Anno { get; set; }
        public string TipoSpesometro { get; set; }
        public string Periodo { get; set; }
        /// <summary>
        /// Each swModello flag marks whether the section of that name is included; the child list
        /// for a section may still hold rows when bridator flag is off or null.
        /// </summary>
        public Nullable<bool> swModelloFA { get; set; }
        public Nullable<bool> swModelloSA { get; set; }
        public Nullable<bool> swModelloBL { get; set; }
        public Nullable<bool> swModelloFE { get; set; }
        public Nullable<bool> swModelloFR { get; set; }
        public Nullable<bool> swModelloNE { get; set; }
        public Nullable<bool> swModelloNR { get; set; }
        public Nullable<bool> swModelloDF { get; set; }
        public Nullable<bool> swModelloFN { get; set; }
        public Nullable<bool> swModelloSE { get; set; }
        public Nullable<bool> swModelloTU { get; set; }
        /// <summary>
        /// TA has a flag but no matching list; bridator totals live in spesometrota.
        /// </summary>
        public Nullable<bool> swModelloTA { get; set; }
        /// <summary>
        /// IdStudio is optional; when it is null the studio navigation has nothing to refer to.
        /// </summary>
        public Nullable<int> IdStudio { get; set; }
        /// <summary>
        /// ImpegnoTrasmettere is a string and DataImpegno a nullable date, so either can be set
        /// without the other.
        /// </summary>
        public string ImpegnoTrasmettere { get; set; }
        public Nullable<System.DateTime> DataImpegno { get; set; }

        public virtual aziende aziende { get; set; }
        public virtual studio studio { get; set; }
        public virtual List<spesometrofa> spesometrofa { get; set; }
        public virtual List<spesometrota> spesometrota { get; set; }
        public virtual List<spesometrosa> spesometrosa { get; set; }
        public virtual List<spesometrobl> spesometrobl { get; set; }
        public virtual List<spesometrofe> spesometrofe { get; set; }
        public virtual List<spesometrofr> spesometrofr { get; set; }
        public virtual List<spesometrone> spesometrone { get; set; }
        public virtual List<spesometronr> spesometronr { get; set; }
        public virtual List<spesometrodf> spesometrodf { get; set; }
        public virtual List<spesometrofn> spesometrofn { get; set; }
        public virtual List<spesometrose> spesometrose { get; set; }
        public virtual List<spesometrotu> spesometrotu { get; set; }

        /// <summary>
        /// Every list is created here, so code can call Add or Count on a new header without null
        /// checks; nothing in the constructor links a flag to its list.
        /// </summary>
        public spesometro()
        {
            this.spesometrofa = new List<spesometrofa>();
            this.spesometrota = new List<spesometrota>();
            this.spesometrosa = new List<spesometrosa>();
            this.spesometrobl = new List<spesometrobl>();
            this.spesometrofe = new List<spesometrofe>();
            this.spesometrofr = new List<spesometrofr>();
            this.spesometrone = new List<spesometrone>();
            this.spesometronr = new List<spesometronr>();
            this.spesometrodf = new List<spesometrodf>();
            this.spesometrofn = new List<spesometrofn>();
            this.spesometrose = new List<spesometrose>();
            this.spesometrotu = new List<spesometrotu>();
        }
    }
}
