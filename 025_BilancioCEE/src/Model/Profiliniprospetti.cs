/*
 * Links a profile (IdProfiloNi) to a schedule (IdProspetto) and carries per-link texts and a
 * required flag. Setters store their value and notify with the property name. The indexer requires
 * both ids to be non-zero, and the texts, flag and description are free.
 */
using Libreria;
using System.ComponentModel;

namespace BilancioCEE.Model
{
    public class Profiliniprospetti : ZENRELORModel, IDataErrorInfo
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

        /// <summary>
        /// IdProfiloNi is a non-nullable int here, while Ceebilancio.IdProfiloNi is int?. A null
        /// there has no counterpart here, and 0 is rejected by the indexer.
        /// </summary>
        private int idprofiloni;
        public int IdProfiloNi
        {
            get { return idprofiloni; }
            set
            {
                idprofiloni = value;
                OnPropertyChanged(nameof(IdProfiloNi));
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
        /// The flag defaults to false and is not validated.
        /// </summary>
        private bool swrichiesto;
        public bool swRichiesto
        {
            get { return swrichiesto; }
            set
            {
                swrichiesto = value;
                OnPropertyChanged(nameof(swRichiesto));
            }
        }

        /// <summary>
        /// These three text properties carry no length attribute, and the setters accept any
        /// length, including null.
        /// </summary>
        private string introduzione;
        public string Introduzione
        {
            get { return introduzione; }
            set
            {
                introduzione = value;
                OnPropertyChanged(nameof(Introduzione));
            }
        }

        private string commento;
        public string Commento
        {
            get { return commento; }
            set
            {
                commento = value;
                OnPropertyChanged(nameof(Commento));
            }
        }

        private string conformita;
        public string Conformita
        {
            get { return conformita; }
            set
            {
                conformita = value;
                OnPropertyChanged(nameof(Conformita));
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
                // Both ids are checked on every call. For example, with IdProfiloNi 3 and
                // IdProspetto 0, a query for "IdProfiloNi" returns null while IsValid becomes
                // false.
                IsValid = true;
                string MESSAGE = "Campo obbligatorio";
                string ret = null;

                if (IdProfiloNi == 0)
                {
                    IsValid = false;
                    if (columnName == "IdProfiloNi") ret = MESSAGE;
                }
                if (IdProspetto == 0)
                {
                    IsValid = false;
                    if (columnName == "IdProspetto") ret = MESSAGE;
                }
                return ret;
            }
        }

        /// <summary>
        /// Descrizione is declared after the indexer and takes no part in validation.
        /// </summary>
        string descrizione;
        public string Descrizione
        {
            get { return descrizione; }
            set
            {
                descrizione = value;
                OnPropertyChanged(nameof(Descrizione));
            }
        }
    }
}
