/*
 * Models one offset drawn against a tax payment. IdTributi links it to its Tributi record, and
 * Importo is the amount that Tributi.Utilizzato adds up. Setters store the field and raise
 * OnPropertyChanged. The indexer reports a required-field message for IdTributi, Provenienza and
 * Importo while setting IsValid for the whole row.
 */
using System.ComponentModel;

namespace Tributi.Model
{
    public class Tributiutilizzo : Libreria.ZENRELORModel, IDataErrorInfo
    {
        private int id;

        private int idtributi;

        private string provenienza;

        private decimal importo;

        private int? iddelega;

        private int? idtributoprovenienza;

        private bool? swmanuale;

        private string note;

        private int? idutilizzoprovenienza;

        public int Id { get => id; set { id = value; OnPropertyChanged("Id"); } }

        public int IdTributi { get => idtributi; set { idtributi = value; OnPropertyChanged("IdTributi"); } }
        
        [Libreria.LunghezzaMax(2)]
        public string Provenienza { get => provenienza; set { provenienza = value; OnPropertyChanged("Provenienza"); } }
        
        /// <summary>
        /// Changing this amount notifies only this object; the owning Tributi's Utilizzato and
        /// Residuo show the new total only when something reads them again.
        /// </summary>
        [Libreria.CifreIntere(7)]
        [Libreria.CifreDecimali(2)]
        public decimal Importo { get => importo; set { importo = value; OnPropertyChanged("Importo"); } }

        public int? IdDelega { get => iddelega; set { iddelega = value; OnPropertyChanged("IdDelega"); } }

        public int? IdTributoProvenienza { get => idtributoprovenienza; set { idtributoprovenienza = value; OnPropertyChanged("IdTributoProvenienza"); } }

        public bool? swManuale { get => swmanuale; set { swmanuale = value; OnPropertyChanged("swManuale"); } }
        
        [Libreria.LunghezzaMax(40)]
        public string Note { get => note; set { note = value; OnPropertyChanged("Note"); } }

        public int? IdUtilizzoProvenienza { get => idutilizzoprovenienza; set { idutilizzoprovenienza = value; OnPropertyChanged("IdUtilizzoProvenienza"); } }

        public string Error => null;

        public string this[string columnName]
        {
            get
            {
                // Every check runs regardless of columnName, so IsValid ends false if any of the
                // three fields is missing, even when the column asked about is filled.
                IsValid = true;
                string error = "Campo obbligatorio";

                string result = null;

                if (IdTributi == 0) { IsValid = false; if (columnName == "IdTributi") { result = error; } }
                if (string.IsNullOrEmpty(this.Provenienza)) { IsValid = false; if (columnName == "Provenienza") { result = error; } }
                // A zero amount is rejected but a negative one passes.
                if (Importo == 0) { IsValid = false; if (columnName == "Importo") { result = error; } }

                return result;
            }
        }

        /// <summary>
        /// The indexer does not check RiferimentoDelega or RiferimentoTributo.
        /// </summary>
        private string riferimentodelega;

        public string RiferimentoDelega { get => riferimentodelega; set { riferimentodelega = value; OnPropertyChanged("RiferimentoDelega"); } }

        private string riferimentotributo;

        public string RiferimentoTributo { get => riferimentotributo; set { riferimentotributo = value; OnPropertyChanged("RiferimentoTributo"); } }
    }
}
