/*
 * Describes one line of a registration: row number, account type and sub-account, description,
 * separate nullable debit and credit amounts, and accrual dates. No code here balances the amounts
 * or ensures only one is set.
 */
using System;

namespace Primanota
{
    namespace Model
    {
        public class Primanotaconti
        {
            public int Rigo { get; set; }
            public string TipoConto { get; set; }
            public int Sottoconto { get; set; }
            public string DescrizioneRigo { get; set; }
            public decimal? ImportoDare { get; set; }
            public decimal? ImportoAvere { get; set; }
            public bool? swAnnullabile { get; set; }
            /// <summary>
            /// The start and end dates are independent nullables; nothing keeps the start before
            /// the end.
            /// </summary>
            public DateTime? DataInizioRateo { get; set; }
            public DateTime? DataFineRateo { get; set; }
            public int? NumeroGiornaleBollato { get; set; }
            public string SegnoCausale { get; set; }
            public string CalcoloDateRateiRisconti { get; set; }
            public CliforExport Cliente { get; set; }
            public Anagrafica AnagraficaCliente { get; set; }
        }
    }
}
