/*
 * Editable link from an article to a substitute article: each setter raises OnPropertyChanged, and
 * the IDataErrorInfo indexer requires only IdSostitutivo to be non-zero. ArticoloSostitutivo and
 * DescrizioneSostitutivo hold text beside that id and are neither validated nor kept in step with
 * it.
 */
using Libreria;
namespace Articoli.Model
{
    public class Articolisostitutivi : ZENRELORModel, System.ComponentModel.IDataErrorInfo
    {
        #region Campi

        private int id;
        private int idarticolo;
        private int idsostitutivo;
        private string articolosostitutivo;
        private string descrizionesostitutivo;
        private string note;

        #endregion Campi

        #region Proprietà

        public int Id
        {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }


        /// <summary>
        /// IdArticolo is not checked by the indexer, so a row with IdArticolo 0 still passes
        /// validation.
        /// </summary>
        public int IdArticolo
        {
            get { return idarticolo; }
            set
            {
                idarticolo = value;
                OnPropertyChanged("IdArticolo");
            }
        }

        public int IdSostitutivo
        {
            get { return idsostitutivo; }
            set
            {
                idsostitutivo = value;
                OnPropertyChanged("IdSostitutivo");
            }
        }

        public string ArticoloSostitutivo
        {
            get { return articolosostitutivo; }
            set
            {
                articolosostitutivo = value;
                OnPropertyChanged("ArticoloSostitutivo");
            }
        }
        public string DescrizioneSostitutivo
        {
            get { return descrizionesostitutivo; }
            set
            {
                descrizionesostitutivo = value;
                OnPropertyChanged("DescrizioneSostitutivo");
            }
        }

        /// <summary>
        /// Note carries LunghezzaMax(999); the indexer does not check its length.
        /// </summary>
        [LunghezzaMax(999)]
        public string Note
        {
            get { return note; }
            set
            {
                note = value;
                OnPropertyChanged("Note");
            }
        }
        #endregion Proprietà

        #region IDataErrorInfo Members

        public string Error
        {
            get { return null; }
        }

        public string this[string columnName]
        {
            get
            {
                // IsValid is reset and then changed only by the IdSostitutivo check, so it
                // reflects that single rule whichever column is queried; e.g. IdSostitutivo 0
                // queried as "Note" returns null yet leaves IsValid false.
                IsValid = true;
                const string required = "Campo obbligatorio";
                string retval = null;

                if (this.IdSostitutivo == 0)
                {
                    IsValid = false;
                    if (columnName == "IdSostitutivo") retval = required;
                }

                return retval;
            }
        }

        #endregion

    }
}
