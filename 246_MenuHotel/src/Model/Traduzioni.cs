/*
 * Holds one text record tied to an article or entry by optional ids, with country and language
 * codes, two descriptions and a type. Each setter raises OnPropertyChanged under its property
 * name. It implements IDataErrorInfo, yet its indexer checks no field. The constructor only gives
 * CodiceNazione an empty starting value. DescrizioneLingua is an extra notifying property kept in
 * its own field.
 */
using System.ComponentModel;
using Libreria;

namespace MenuHotel.Model
{
    /// <summary>
    /// Class Traduzioni
    /// </summary>
    public class Traduzioni : ZENRELORModel, IDataErrorInfo
    {
        #region Properties and Attributes

        private int id;
        private string codicenazione;
        private int? idarticoli;
        private string descrizione;
        private string descrizioneaggiuntiva;
        private string tipo;
        private string codicelingua;
        private int? idvoce;

        public int Id
        {
            get { return this.id; }
            set
            {
                this.id = value;
                this.OnPropertyChanged("Id");
            }
        }

        [LunghezzaMax(4)]
        public string CodiceNazione
        {
            get { return this.codicenazione; }
            set
            {
                this.codicenazione = value;
                this.OnPropertyChanged("CodiceNazione");
            }
        }

        public int? IdArticoli
        {
            get { return this.idarticoli; }
            set
            {
                this.idarticoli = value;
                this.OnPropertyChanged("IdArticoli");
            }
        }

        [LunghezzaMax(100)]
        public string Descrizione
        {
            get { return this.descrizione; }
            set
            {
                this.descrizione = value;
                this.OnPropertyChanged("Descrizione");
            }
        }

        [LunghezzaMax(100)]
        public string DescrizioneAggiuntiva
        {
            get { return this.descrizioneaggiuntiva; }
            set
            {
                this.descrizioneaggiuntiva = value;
                this.OnPropertyChanged("DescrizioneAggiuntiva");
            }
        }

        public string Tipo
        {
            get { return this.tipo; }
            set
            {
                this.tipo = value;
                this.OnPropertyChanged("Tipo");
            }
        }

        public string CodiceLingua
        {
            get { return this.codicelingua; }
            set
            {
                this.codicelingua = value;
                this.OnPropertyChanged("CodiceLingua");
            }
        }

        public int? IdVoce
        {
            get { return this.idvoce; }
            set
            {
                this.idvoce = value;
                this.OnPropertyChanged("IdVoce");
            }
        }


        #endregion

        #region IDataErrorInfo

        public string Error
        {
            get { return null; }
        }
        /// <summary>
        /// Every read sets IsValid to true and returns null, so no column ever shows an error and
        /// the object always counts as valid whatever its contents.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                IsValid = true;
                string msg = "Campo obbligatorio";
                string error = null;

                return error;
            }

        }

        #endregion


        /// <summary>
        /// Assigning through the property rather than the field raises a CodiceNazione change
        /// notification during construction. The empty string means readers see a non-null value
        /// here, while the other strings start null.
        /// </summary>
        public Traduzioni()
        {
            CodiceNazione = string.Empty;
        }

        /// <summary>
        /// DescrizioneLingua has no length attribute, unlike the descriptions above. Its backing
        /// field is declared after it and starts null.
        /// </summary>
        public string DescrizioneLingua {
            get
            {
                return descrizionelingua;
            }
            set
            {
                descrizionelingua = value;
                OnPropertyChanged("DescrizioneLingua");
            }
        }
        private string descrizionelingua;

    }
}
