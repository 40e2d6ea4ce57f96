/*
 * Holds per-year settings for one schedule (IdProspetto): four nullable switches, a row count,
 * optional order, parent and taxonomy links, and a count of string fields. Setters store their
 * value and notify with the property name. The indexer requires Esercizio, IdProspetto and
 * NumeroRighi to be non-zero. It leaves every nullable member unchecked.
 */
using Libreria;
using System.ComponentModel;

namespace BilancioCEE.Model
{
    public class Prospettiniesercizio : ZENRELORModel, IDataErrorInfo
    {
        private int id;
        public int Id
        {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged(nameof(Id));
            }
        }

        private int esercizio;
        [CifreIntere(4)]
        public int Esercizio
        {
            get { return esercizio; }
            set
            {
                esercizio = value;
                OnPropertyChanged(nameof(Esercizio));
            }
        }

        private int idprospetto;
        public int IdProspetto
        {
            get { return idprospetto; }
            set
            {
                idprospetto = value;
                OnPropertyChanged(nameof(IdProspetto));
            }
        }

        /// <summary>
        /// The four sw flags are bool?, so each has three states: true, false and null when unset.
        /// The indexer checks none of them, so readers need a form such as == true or
        /// GetValueOrDefault() before testing them.
        /// </summary>
        private bool? swintroduzione;
        public bool? swIntroduzione
        {
            get { return swintroduzione; }
            set
            {
                swintroduzione = value;
                OnPropertyChanged(nameof(swIntroduzione));
            }
        }

        private bool? swcommento;
        public bool? swCommento
        {
            get { return swcommento; }
            set
            {
                swcommento = value;
                OnPropertyChanged(nameof(swCommento));
            }
        }

        private bool? swconformita;
        public bool? swConformita
        {
            get { return swconformita; }
            set
            {
                swconformita = value;
                OnPropertyChanged(nameof(swConformita));
            }
        }

        private bool? swmovimenti;
        public bool? swMovimenti
        {
            get { return swmovimenti; }
            set
            {
                swmovimenti = value;
                OnPropertyChanged(nameof(swMovimenti));
            }
        }

        /// <summary>
        /// The indexer treats 0 as missing, so a new record fails validation until a count is set.
        /// Negative values pass.
        /// </summary>
        private int numerorighi;
        public int NumeroRighi
        {
            get { return numerorighi; }
            set
            {
                numerorighi = value;
                OnPropertyChanged(nameof(NumeroRighi));
            }
        }

        private int? ordine;
        /// <summary>
        /// The four-digit attribute sits on a nullable value, and null is stored and never
        /// validated here.
        /// </summary>
        [CifreIntere(4)]
        public int? Ordine
        {
            get { return ordine; }
            set
            {
                ordine = value;
                OnPropertyChanged(nameof(Ordine));
            }
        }

        private int? idparent;
        /// <summary>
        /// IdParent carries the same four-digit attribute as Ordine, but the setter stores any
        /// value, including null.
        /// </summary>
        [CifreIntere(4)]
        public int? IdParent
        {
            get { return idparent; }
            set
            {
                idparent = value;
                OnPropertyChanged(nameof(IdParent));
            }
        }

        /// <summary>
        /// This optional link is not checked by the indexer.
        /// </summary>
        private int? idtassonomiamultipli;
        public int? IdTassonomiaMultipli
        {
            get { return idtassonomiamultipli; }
            set
            {
                idtassonomiamultipli = value;
                OnPropertyChanged(nameof(IdTassonomiaMultipli));
            }
        }

        private int? numerocampistringa;
        public int? NumeroCampiStringa
        {
            get { return numerocampistringa; }
            set
            {
                numerocampistringa = value;
                OnPropertyChanged(nameof(NumeroCampiStringa));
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
                // IsValid is reset, then three independent checks follow. For example, with
                // Esercizio 2024, IdProspetto 5 and NumeroRighi 0, a query for "NumeroRighi"
                // returns "Campo obbligatorio", and a query for "Ordine" returns null, but IsValid
                // is false both times.
                IsValid = true;
                string MESSAGE = "Campo obbligatorio";
                string ret = null;

                if (Esercizio == 0)
                {
                    IsValid = false;
                    if (columnName == "Esercizio") ret = MESSAGE;
                }
                if (IdProspetto == 0)
                {
                    IsValid = false;
                    if (columnName == "IdProspetto") ret = MESSAGE;
                }
                if (NumeroRighi == 0)
                {
                    IsValid = false;
                    if (columnName == "NumeroRighi") ret = MESSAGE;
                }
                return ret;
            }
        }
    }
}
