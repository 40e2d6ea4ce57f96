/*
 * Observable GUI model for one construction-fund code of a professional link. Every setter raises
 * OnPropertyChanged with the property's own name, so bound views refresh.
 */
using Libreria;

namespace Professionisti.Model
{
    public class Studioedilizia : ZENRELORModel, System.ComponentModel.IDataErrorInfo
    {
        private int id;
        private int? idstudioprofessionista;
        private int? idcassaedile;
        private string codice;
        private string cassa;

        public int Id
        {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }
        public int? IdStudioProfessionista
        {
            get { return idstudioprofessionista; }
            set
            {
                idstudioprofessionista = value;
                OnPropertyChanged("IdStudioProfessionista");
            }
        }
        public int? IdCassaEdile
        {
            get { return idcassaedile; }
            set
            {
                idcassaedile = value;
                OnPropertyChanged("IdCassaEdile");
            }
        }
        [Libreria.LunghezzaMax(6)]
        public string Codice
        {
            get { return codice; }
            set
            {
                codice = value;
                OnPropertyChanged("Codice");
            }
        }
        /// <summary>
        /// Cassa holds the fund description shown to the user. The provider fills it when loading
        /// and never reads it when saving.
        /// </summary>
        public string Cassa
        {
            get { return cassa; }
            set
            {
                cassa = value;
                OnPropertyChanged("Cassa");
            }
        }
        public string Error
        {
            get { return null; }
        }
        /// <summary>
        /// IDataErrorInfo lookup: each call sets IsValid to true and returns msgLunghezza, which is
        /// null, so no column reports an error. Error also always returns null.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                IsValid = true;
                string msg = "Campo obbligatorio";
                string msgLunghezza = null;

                return msgLunghezza;
            }
        }

    }
}
