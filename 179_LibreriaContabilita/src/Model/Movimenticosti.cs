/*
 * Holds one movement row that spreads an amount over optional links held as nullable ids
 * (IdCentroCosto, IdAppaltoCommessa, IdCantiere, IdPrimaNotaConti), with text descriptions kept
 * beside them. Each setter stores the value and raises a change notification under the property's
 * own name. The IDataErrorInfo indexer treats a zero Importo as the only missing field.
 */
using System.ComponentModel;

using Libreria;

namespace LibreriaContabilita.Model
{
    public class Movimenticosti : ZENRELORModel, IDataErrorInfo
    {
        private int id;
        /// <summary>
        /// A null id means no link. The indexer never checks these ids, so any of them may stay
        /// null.
        /// </summary>
        private int? idcentrocosto, idappaltocommessa, idcantiere;
        private decimal importo;
        private int? idprimanotaconti;

        private string descrizionecentrocosto;
        private string descrizioneappaltocommessa;
        private string descrizionecantiere;

        public int Id { get { return id; } set { id = value; OnPropertyChanged("Id"); } }
        public int? IdCentroCosto { get { return idcentrocosto; } set { idcentrocosto = value; OnPropertyChanged("IdCentroCosto"); } }
        public int? IdAppaltoCommessa { get { return idappaltocommessa; } set { idappaltocommessa = value; OnPropertyChanged("IdAppaltoCommessa"); } }
        public int? IdCantiere { get { return idcantiere; } set { idcantiere = value; OnPropertyChanged("IdCantiere"); } }
        [CifreIntere(8)][CifreDecimali(2)]
        public decimal Importo { get { return importo; } set { importo = value; OnPropertyChanged("Importo"); } }
        public int? IdPrimaNotaConti { get { return idprimanotaconti; } set { idprimanotaconti = value; OnPropertyChanged("IdPrimaNotaConti"); } }

        public string Error { get { return null; } }
        public string this[string columnName]
        {
            get
            {
                // IsValid is reset on every lookup and then set false whenever Importo is 0,
                // whatever column is asked, so it describes the whole row. The message itself
                // comes back only for "Importo": with Importo 0, asking for "Id" returns null but
                // leaves IsValid false.
                IsValid = true;
                string ritorno = "Campo obbligatorio";
                string risultato = null;

                if (Importo == 0) { IsValid = false; if (columnName == "Importo") risultato = ritorno; }
                
                return risultato;
            }
        }

        /// <summary>
        /// The descriptions are not derived from the ids; setting an id leaves them unchanged.
        /// </summary>
        public string DescrizioneCentroCosto { get { return descrizionecentrocosto; } set { descrizionecentrocosto = value; OnPropertyChanged("DescrizioneCentroCosto"); } }
        public string DescrizioneAppaltoCommessa { get { return descrizioneappaltocommessa; } set { descrizioneappaltocommessa = value; OnPropertyChanged("DescrizioneAppaltoCommessa"); } }
        public string DescrizioneCantiere { get { return descrizionecantiere; } set { descrizionecantiere = value; OnPropertyChanged("DescrizioneCantiere"); } }
    }
}
