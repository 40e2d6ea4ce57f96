/*
 * Holds one person's data as 17 properties: identity and birth details, education, duties,
 * residence, citizenship, level and contract type, followed by pay, contribution rate, incentives
 * and three hourly cost figures. Each property carries an OrdineClasse value from 1 to 17, with no
 * gaps or repeats.
 */
using Libreria;
using System;

namespace CostoLavoro.Model
{
    public class DatiFNC
    {
        /// <summary>
        /// Inserting a field means renumbering those after it, since the order value, not
        /// declaration order, decides bridator position.
        /// </summary>
        [OrdineClasse(Valore = 1)]
        public string CodiceFiscale { get; set; }
        [OrdineClasse(Valore = 2)]
        public string Cognome { get; set; }
        [OrdineClasse(Valore = 3)]
        public string Nome { get; set; }
        /// <summary>
        /// A non-nullable DateTime, so an unset birth date reads as DateTime.MinValue rather than
        /// null.
        /// </summary>
        [OrdineClasse(Valore = 4)]
        public DateTime DataNascita { get; set; }
        [OrdineClasse(Valore = 5)]
        public string LuogoNascita { get; set; }
        [OrdineClasse(Valore = 6)]
        public string TitoloStudio { get; set; }
        [OrdineClasse(Valore = 7)]
        public string Mansioni { get; set; }
        [OrdineClasse(Valore = 8)]
        public string ProvinciaResidenza { get; set; }
        [OrdineClasse(Valore = 9)]
        public string Cittadinanza { get; set; }
        [OrdineClasse(Valore = 10)]
        public string Livello { get; set; }
        [OrdineClasse(Valore = 11)]
        public string TipologiaContrattuale { get; set; }
        /// <summary>
        /// The decimal amounts from here on default to 0 when unset, so a missing figure cannot be
        /// told apart from a real zero.
        /// </summary>
        [OrdineClasse(Valore = 12)]
        public decimal RetribuzioneTeorica { get; set; }
        [OrdineClasse(Valore = 13)]
        public decimal AliquotaContributiva { get; set; }
        [OrdineClasse(Valore = 14)]
        public decimal IncentiviMensili { get; set; }
        [OrdineClasse(Valore = 15)]
        public decimal CostoOrarioRetributivoNetto { get; set; }
        [OrdineClasse(Valore = 16)]
        public decimal CostoOrarioContributivo { get; set; }
        /// <summary>
        /// This is the highest order value, so a field appended after it would take 18.
        /// </summary>
        [OrdineClasse(Valore = 17)]
        public decimal CostoOrarioIncentivi { get; set; }
    }
}
