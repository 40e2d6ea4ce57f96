/*
 * Represents one tax payment line for a company, month and year. It holds codes, period bounds,
 * instalment numbers, an amount, flags and optional interest or deduction figures. Usage rows
 * point back to it in two roles, which is why there are two tributiutilizzo lists. The constructor
 * starts both lists empty, while the aziende reference starts null.
 */
using System;
using System.Collections.Generic;

namespace Libreria.Model
{
    public class tributi
    {
        public tributi()
        {
            this.tributiutilizzo = new List<tributiutilizzo>();
            // This second list matches the tributi_IdTributoProvenienza reference on
            // tributiutilizzo, whereas the first list matches its tributi reference. One tribute
            // can therefore be the target of some usage rows and the source of others.
            this.tributiutilizzo_IdTributoProvenienza = new List<tributiutilizzo>();
        }

        public int Id { get; set; }
        public short IdAzienda { get; set; }
        public int Anno { get; set; }
        public int Mese { get; set; }
        public string Tipo { get; set; }
        public string Codice { get; set; }
        public Nullable<int> Ente { get; set; }
        public string SedeRegione { get; set; }
        public string Matricola { get; set; }
        /// <summary>
        /// PeriodoDa and PeriodoA are strings, not dates, so any format or ordering rule is up to
        /// the caller.
        /// </summary>
        public string PeriodoDa { get; set; }
        public string PeriodoA { get; set; }
        public string Provenienza { get; set; }
        public Nullable<int> IdProvenienza { get; set; }
        /// <summary>
        /// NumeroRata and NumeroRate are separate nullable ints. Nothing here stops NumeroRata from
        /// exceeding NumeroRate.
        /// </summary>
        public Nullable<int> NumeroRata { get; set; }
        public Nullable<int> NumeroRate { get; set; }
        /// <summary>
        /// Importo is a plain decimal and defaults to 0, unlike the nullable Interessi and
        /// DetrazioneAbitazione.
        /// </summary>
        public decimal Importo { get; set; }
        public string TipoImporto { get; set; }
        public Nullable<int> NumeroDelega { get; set; }
        public Nullable<int> NumeroImmobili { get; set; }
        public Nullable<bool> swRavvedimento { get; set; }
        public Nullable<bool> swImmobiliVariati { get; set; }
        public Nullable<bool> swAcconto { get; set; }
        public Nullable<bool> swSaldo { get; set; }
        public Nullable<decimal> DetrazioneAbitazione { get; set; }
        public Nullable<decimal> Interessi { get; set; }
        public string CodiceFiscaleCommittente { get; set; }
        public Nullable<int> RateCovid { get; set; }
        public string CodiceUfficio { get; set; }
        public string CodiceAtto { get; set; }
    
        public virtual aziende aziende { get; set; }
        public virtual List<tributiutilizzo> tributiutilizzo { get; set; }
        public virtual List<tributiutilizzo> tributiutilizzo_IdTributoProvenienza { get; set; }
    }
}
