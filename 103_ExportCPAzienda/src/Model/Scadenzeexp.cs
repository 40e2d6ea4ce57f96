/*
 * Export row holding document and scadenza amounts, ordered by OrdineClasse Valore 1 to 10 and
 * deriving from ZENRELORModel; its properties are plain auto-properties that raise no change
 * notification.
 */
using ExportCPAzienda.Model;
using Libreria;

namespace ExportCPAzienda.Model
{
    public class Scadenzeexp : ZENRELORModel
    {
        [OrdineClasse(Valore = 1)]
        public string Tipo { get; set; }
        [OrdineClasse(Valore = 2)]
        public int CodiceClifor { get; set; }
        /// <summary>
        /// DataDocumento and DataScadenza are strings, so dates reach this row as text while the
        /// amounts stay decimal.
        /// </summary>
        [OrdineClasse(Valore = 3)]
        public string DataDocumento { get; set; }
        [OrdineClasse(Valore = 4)]
        public string NumeroDocumento { get; set; }
        [OrdineClasse(Valore = 5)]
        public decimal ImportoDocumento { get; set; }
        [OrdineClasse(Valore = 6)]
        public string DataScadenza { get; set; }
        [OrdineClasse(Valore = 7)]
        public decimal ImportoScadenza { get; set; }
        [OrdineClasse(Valore = 8)]
        public decimal ImportoScadenzaSrenrilor { get; set; }
        /// <summary>
        /// Stored as given and not computed from ImportoScadenza minus ImportoScadenzaSrenrilor,
        /// unlike SaldiContabili.Saldo.
        /// </summary>
        [OrdineClasse(Valore = 9)]
        public decimal ImportoScadenzaResiduo { get; set; }
        [OrdineClasse(Valore = 10)]
        public string CondizionePagamento { get; set; }
    }
}
