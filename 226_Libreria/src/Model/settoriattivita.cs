/*
 * Entity for a sector row that the clifor, settoriattivitaconti, raccorditassonomia and
 * raccordoredditi lists hang from. Its three nullable account keys each pair with a pianoconti
 * navigation property, and a new instance starts with four empty child lists.
 */
using System;
using System.Collections.Generic;

namespace Libreria.Model
{
    /// <summary>
    /// Business sector with bridator default customer, supplier and member ledger accounts; each account
    /// is optional and stored as a nullable key into pianoconti.
    /// </summary>
    public class settoriattivita
    {
        /// <summary>
        /// Id is a short, so settoriattivitaconti.IdSettore, which refers back here, is a short as
        /// well.
        /// </summary>
        public short Id { get; set; }
        public string Codice { get; set; }
        public string Descrizione { get; set; }
        public Nullable<int> ContoCliente { get; set; }
        public Nullable<int> ContoFornitore { get; set; }
        public Nullable<int> ContoSocio { get; set; }
        /// <summary>
        /// The sw flags are nullable bools, so code that reads them sees three states and must
        /// decide what null means.
        /// </summary>
        public Nullable<bool> swPredefinito { get; set; }
        public Nullable<bool> swSettoreGruppi { get; set; }
        public Nullable<bool> swRegimeSpeciale { get; set; }

        public virtual pianoconti pianoconti_ContoCliente { get; set; }
        public virtual pianoconti pianoconti_ContoFornitore { get; set; }
        public virtual pianoconti pianoconti_ContoSocio { get; set; }
        public virtual List<clifor> clifor { get; set; }
        public virtual List<settoriattivitaconti> settoriattivitaconti { get; set; }
        public virtual List<raccorditassonomia> raccorditassonomia { get; set; }
        public virtual List<raccordoredditi> raccordoredditi { get; set; }

        /// <summary>
        /// The lists are created here so a new instance can take Add calls without null checks; a
        /// setter can still replace any of them with null.
        /// </summary>
        public settoriattivita()
        {
            this.clifor = new List<clifor>();
            this.settoriattivitaconti = new List<settoriattivitaconti>();
            this.raccorditassonomia = new List<raccorditassonomia>();
            this.raccordoredditi = new List<raccordoredditi>();
        }
    }
}
