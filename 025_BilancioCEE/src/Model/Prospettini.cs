/*
 * Defines a schedule with long and short descriptions, a number, a type string, optional IdParent
 * and Ordine, and per-year settings in ListaProspettiEsercizio. Most setters notify with the
 * property name, but IdParent and Ordine are auto-properties that do not. The indexer requires
 * both descriptions and a non-zero NumeroProspetto.
 */
using Libreria;
using System.Collections.ObjectModel;
using System.ComponentModel;

namespace BilancioCEE.Model
{
    public class Prospettini : ZENRELORModel, IDataErrorInfo
    {
        /// <summary>
        /// Id is int? here while the other models use int. The indexer never checks it, so null
        /// passes.
        /// </summary>
        private int? id;
        public int? Id
        {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged(nameof(Id));
            }
        }

        private string descrizione;
        [LunghezzaMax(500)]
        public string Descrizione
        {
            get { return descrizione; }
            set
            {
                descrizione = value;
                OnPropertyChanged(nameof(Descrizione));
            }
        }

        private string descrizionebreve;
        [LunghezzaMax(50)]
        public string DescrizioneBreve
        {
            get { return descrizionebreve; }
            set
            {
                descrizionebreve = value;
                OnPropertyChanged(nameof(DescrizioneBreve));
            }
        }

        private int numeroprospetto;
        /// <summary>
        /// Zero counts as missing in the indexer, while negative numbers pass.
        /// </summary>
        public int NumeroProspetto
        {
            get { return numeroprospetto; }
            set
            {
                numeroprospetto = value;
                OnPropertyChanged(nameof(NumeroProspetto));
            }
        }

        private string tipobilancio;
        [LunghezzaMax(10)]
        public string TipoBilancio
        {
            get { return tipobilancio; }
            set
            {
                tipobilancio = value;
                OnPropertyChanged(nameof(TipoBilancio));
            }
        }

        public string Error
        {
            get { return null; }
        }

        public string this[string columnName]
        {
            get
            {
                // Each call evaluates all three rules. For example, with both descriptions filled
                // and NumeroProspetto 0, a query for "NumeroProspetto" returns "Campo
                // obbligatorio", and a query for "Descrizione" returns null, but both leave
                // IsValid false.
                IsValid = true;
                string MESSAGE = "Campo obbligatorio";
                string ret = null;

                if (string.IsNullOrEmpty(Descrizione))
                {
                    IsValid = false;
                    if (columnName == "Descrizione") ret = MESSAGE;
                }
                if (string.IsNullOrEmpty(DescrizioneBreve))
                {
                    IsValid = false;
                    if (columnName == "DescrizioneBreve") ret = MESSAGE;
                }
                if (NumeroProspetto == 0)
                {
                    IsValid = false;
                    if (columnName == "NumeroProspetto") ret = MESSAGE;
                }
                return ret;
            }
        }

        /// <summary>
        /// These auto-properties never call OnPropertyChanged, so assigning them raises no
        /// notification from this class.
        /// </summary>
        public int? IdParent { get; set; }
        public int? Ordine { get; set; }

        /// <summary>
        /// The list is not validated and stays null until assigned.
        /// </summary>
        ObservableCollection<Prospettiniesercizio> listaprospettiesercizio;
        public ObservableCollection<Prospettiniesercizio> ListaProspettiEsercizio
        {
            get { return listaprospettiesercizio; }
            set
            {
                listaprospettiesercizio = value;
                OnPropertyChanged(nameof(ListaProspettiEsercizio));
            }
        }
    }
}
