/*
 * Model for one text entry with a CodiceNazione, optional IdArticoli and IdVoce, two descriptions,
 * a type, a language code and a language description. It implements IDataErrorInfo, but its
 * indexer reports no error for any column.
 */
namespace Servizi.Model
{
    public class Traduzioni : Libreria.ZENRELORModel, System.ComponentModel.IDataErrorInfo
    {
        private int id;
        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }

        private string codicenazione;
        [Libreria.LunghezzaMax(4)]
        public string CodiceNazione
        {
            get { return codicenazione; }
            set { codicenazione = value; OnPropertyChanged("CodiceNazione"); }
        }

        /// <summary>
        /// IdArticoli and IdVoce are both nullable, so an entry can exist tied to neither.
        /// </summary>
        private int? idarticoli;
        public int? IdArticoli
        {
            get { return idarticoli; }
            set { idarticoli = value; OnPropertyChanged("IdArticoli"); }
        }

        private string descrizione;
        [Libreria.LunghezzaMax(100)]
        public string Descrizione
        {
            get { return descrizione; }
            set { descrizione = value; OnPropertyChanged("Descrizione"); }
        }
        private string descrizioneaggiuntiva;
        [Libreria.LunghezzaMax(100)]
        public string DescrizioneAggiuntiva
        {
            get { return descrizioneaggiuntiva; }
            set { descrizioneaggiuntiva = value; OnPropertyChanged("DescrizioneAggiuntiva"); }
        }

        /// <summary>
        /// Tipo, CodiceLingua and DescrizioneLingua carry no length attribute, unlike CodiceNazione
        /// and the two descriptions.
        /// </summary>
        private string tipo;
        public string Tipo
        {
            get { return tipo; }
            set { tipo = value; OnPropertyChanged("Tipo"); }
        }

        private string codicelingua;
        public string CodiceLingua
        {
            get { return codicelingua; }
            set { codicelingua = value; OnPropertyChanged("CodiceLingua"); }
        }

        private int? idvoce;
        public int? IdVoce
        {
            get { return idvoce; }
            set { idvoce = value; OnPropertyChanged("IdVoce"); }
        }

    private string descrizionelingua;
        public string DescrizioneLingua
        {
            get { return descrizionelingua; }
            set { descrizionelingua = value; OnPropertyChanged("DescrizioneLingua"); }
        }




        /// <summary>
        /// The constructor goes through the setter, so CodiceNazione starts as an empty string
        /// rather than null, and OnPropertyChanged is already called during construction.
        /// </summary>
        public Traduzioni() : base()
        {
            CodiceNazione = string.Empty;
        }


        #region IDataErrorInfo

        public string Error
        {
            get { return null; }
        }



        public string this[string columnName]
        {
            get
            {
                // Every lookup sets IsValid to true and returns null, so no column is ever
                // flagged, not even an empty Descrizione.
                IsValid = true;
                string Msg = "Campo obbligatorio";
                string rit = null;
                return rit;
            }
        }


        #endregion
    }
}
