/*
 * Bindable translation record: description texts tied to nation and language codes, optional
 * article and item keys and a Tipo string, with each setter raising a change notification under
 * its own name. The IDataErrorInfo members report no errors, and every column lookup marks the
 * record valid.
 */
using Libreria;
using System.ComponentModel;
using static Libreria.GestioneDB;

namespace Articoli.Model
{
    public class Traduzioni : ZENRELORModel, IDataErrorInfo
    {
        #region declarations

        private int id;
        private string codicenazione;
        private int? idarticoli;
        private string descrizione;
        private string descrizioneaggiuntiva;
        private string tipo;
        private string codicelingua;
        private int? idvoce;
        private string descrizionelingua;

        #endregion
        #region Overrides

        /// <summary>
        /// No object-level error is returned.
        /// </summary>
        public string Error
        {
            get { return null; }
        }

        /// <summary>
        /// Each lookup sets IsValid to true and returns null, so no field shows an error whatever
        /// its value.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                IsValid = true;
                string errorMessageKey = "Campo obbligatorio";
                string output = null;

                return output;
            }
        }
        #endregion
        #region Metodi

        /// <summary>
        /// CodiceNazione starts as an empty string rather than null, so it can be read right after
        /// construction; the other strings start null.
        /// </summary>
        public Traduzioni()
        {
            CodiceNazione = string.Empty;
        }

        #endregion
        #region Properties

        public int Id
        {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        [LunghezzaMax(4)]
        public string CodiceNazione
        {
            get { return codicenazione; }
            set
            {
                codicenazione = value;
                OnPropertyChanged("CodiceNazione");
            }
        }

        /// <summary>
        /// IdArticoli and IdVoce are both nullable, and nothing here requires either to be set.
        /// </summary>
        public int? IdArticoli
        {
            get { return idarticoli; }
            set
            {
                idarticoli = value;
                OnPropertyChanged("IdArticoli");
            }
        }

        [LunghezzaMax(100)]
        public string Descrizione
        {
            get { return descrizione; }
            set
            {
                descrizione = value;
                OnPropertyChanged("Descrizione");
            }
        }

        [LunghezzaMax(100)]
        public string DescrizioneAggiuntiva
        {
            get { return descrizioneaggiuntiva; }
            set
            {
                descrizioneaggiuntiva = value;
                OnPropertyChanged("DescrizioneAggiuntiva");
            }
        }

        /// <summary>
        /// Tipo carries no length limit attribute, unlike the nation code and descriptions.
        /// </summary>
        public string Tipo
        {
            get { return tipo; }
            set
            {
                tipo = value;
                OnPropertyChanged("Tipo");
            }
        }

        public string CodiceLingua
        {
            get { return codicelingua; }
            set
            {
                codicelingua = value;
                OnPropertyChanged("CodiceLingua");
            }
        }

        public int? IdVoce
        {
            get { return idvoce; }
            set
            {
                idvoce = value;
                OnPropertyChanged("IdVoce");
            }
        }

        /// <summary>
        /// DescrizioneLingua is stored apart from CodiceLingua; setting the code does not fill it.
        /// </summary>
        public string DescrizioneLingua
        {
            get { return descrizionelingua; }
            set
            {
                descrizionelingua = value;
                OnPropertyChanged("DescrizioneLingua");
            }
        }

        #endregion
    }
}
