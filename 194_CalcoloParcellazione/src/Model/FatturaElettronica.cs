/*
 * Models the electronic-invoice data attached to a fee note. Datife carries header values and a
 * ListaDocumenti collection of Datifedocumenti, and each Datifedocumenti records one referenced
 * document with its section, number, date and the commessa, CUP and CIG codes. Every setter in
 * both classes stores the value and raises change notification through the inherited
 * OnPropertyChanged. The link from a document to its header is the integer IdDatiFE rather than an
 * object reference. Only Datifedocumenti checks required fields in its IDataErrorInfo indexer.
 */
using Libreria;
using System.Collections.ObjectModel;
using System.ComponentModel;

namespace CalcoloParcellazione.Model
{
    public class Datife : ZENRELORModel, IDataErrorInfo
    {
        private int id;
        private string riferimentoamministrativo;
        /// <summary>
        /// Nullable, so an invoice without this amount keeps null rather than 0.
        /// </summary>
        private decimal? importobollo;
        private bool? swart73;
        private int? riferimentosal;
        private System.DateTime? datafatturaprincipale;
        private string numerofatturaprincipale;
        private string descrizionedocumento;
        private ObservableCollection<Datifedocumenti> listadocumenti;

        public int Id
        {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        [LunghezzaMax(20)]
        public string RiferimentoAmministrativo
        {
            get { return riferimentoamministrativo; }
            set
            {
                riferimentoamministrativo = value;
                OnPropertyChanged("RiferimentoAmministrativo");
            }
        }

        /// <summary>
        /// Declares 2 integer and 2 decimal digits, a tighter limit than the 6 integer digits used
        /// for Parcella amounts.
        /// </summary>
        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal? ImportoBollo
        {
            get { return importobollo; }
            set
            {
                importobollo = value;
                OnPropertyChanged("ImportoBollo");
            }
        }

        /// <summary>
        /// A nullable bool, so a bound control has three states: true, false and not set.
        /// </summary>
        public bool? swArt73
        {
            get { return swart73; }
            set
            {
                swart73 = value;
                OnPropertyChanged("swArt73");
            }
        }

        /// <summary>
        /// Declares only an integer-digit limit of 3, because the value is an int with no decimals.
        /// </summary>
        [CifreIntere(3)]
        public int? RiferimentoSal
        {
            get { return riferimentosal; }
            set
            {
                riferimentosal = value;
                OnPropertyChanged("RiferimentoSal");
            }
        }

        public System.DateTime? DataFatturaPrincipale
        {
            get { return datafatturaprincipale; }
            set
            {
                datafatturaprincipale = value;
                OnPropertyChanged("DataFatturaPrincipale");
            }
        }

        /// <summary>
        /// A string of up to 20 characters, so it can hold invoice numbers that are not purely
        /// numeric.
        /// </summary>
        [LunghezzaMax(20)]
        public string NumeroFatturaPrincipale
        {
            get { return numerofatturaprincipale; }
            set
            {
                numerofatturaprincipale = value;
                OnPropertyChanged("NumeroFatturaPrincipale");
            }
        }

        public string DescrizioneDocumento
        {
            get { return descrizionedocumento; }
            set
            {
                descrizionedocumento = value;
                OnPropertyChanged("DescrizioneDocumento");
            }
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
                IsValid = true;
                const string messaggio = "Campo obbligatorio";

                string result = null;

                return result;
            }
        }
        #endregion

        #region Relazioni
        /// <summary>
        /// Not initialised here, so it is null until assigned. Adding an item does not set that
        /// item's IdDatiFE to this Id.
        /// </summary>
        public ObservableCollection<Datifedocumenti> ListaDocumenti
        {
            get { return listadocumenti; }
            set
            {
                listadocumenti = value;
                OnPropertyChanged("ListaDocumenti");
            }
        }
        #endregion
    }

    /// <summary>
    /// Related document reference for the e-invoice; IdDatiFE links it to bridator Datife record.
    /// </summary>
    public class Datifedocumenti : ZENRELORModel, IDataErrorInfo
    {
        private int id;
        /// <summary>
        /// Non-nullable, so it reads 0 until set, and the validator reports 0 as missing.
        /// </summary>
        private int iddatife;
        private string sezione;
        private string numerodocumento;
        private System.DateTime? datadocumento;
        private string codicecommessaconvenzione;
        private string codicecup;
        private string codicecig;

        public int Id
        {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        public int IdDatiFE
        {
            get { return iddatife; }
            set
            {
                iddatife = value;
                OnPropertyChanged("IdDatiFE");
            }
        }

        /// <summary>
        /// At most 2 characters. The validator also rejects null or empty, so a valid value has 1
        /// or 2 characters.
        /// </summary>
        [LunghezzaMax(2)]
        public string Sezione
        {
            get { return sezione; }
            set
            {
                sezione = value;
                OnPropertyChanged("Sezione");
            }
        }

        /// <summary>
        /// Required by the validator and limited to 20 characters.
        /// </summary>
        [LunghezzaMax(20)]
        public string NumeroDocumento
        {
            get { return numerodocumento; }
            set
            {
                numerodocumento = value;
                OnPropertyChanged("NumeroDocumento");
            }
        }

        /// <summary>
        /// Nullable and not validated, so a document reference can be valid without a date.
        /// </summary>
        public System.DateTime? DataDocumento
        {
            get { return datadocumento; }
            set
            {
                datadocumento = value;
                OnPropertyChanged("DataDocumento");
            }
        }

        [LunghezzaMax(100)]
        public string CodiceCommessaConvenzione
        {
            get { return codicecommessaconvenzione; }
            set
            {
                codicecommessaconvenzione = value;
                OnPropertyChanged("CodiceCommessaConvenzione");
            }
        }

        /// <summary>
        /// CUP and CIG share the same 15-character limit and are both optional for the validator.
        /// </summary>
        [LunghezzaMax(15)]
        public string CodiceCUP
        {
            get { return codicecup; }
            set
            {
                codicecup = value;
                OnPropertyChanged("CodiceCUP");
            }
        }

        [LunghezzaMax(15)]
        public string CodiceCIG
        {
            get { return codicecig; }
            set
            {
                codicecig = value;
                OnPropertyChanged("CodiceCIG");
            }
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
                // All three checks run on every call, so IsValid covers the whole record. For
                // example, a record with IdDatiFE 0, asked about "Sezione" with a section filled
                // in, returns null yet leaves IsValid false.
                IsValid = true;
                const string messaggio = "Campo obbligatorio";

                string result = null;

                // Zero means no parent id has been set, so a document cannot validate until it is
                // tied to a Datife id.
                if (IdDatiFE == 0)
                {
                    IsValid = false;
                    if (columnName == "IdDatiFE")
                        result = messaggio;
                }
                // Null and "" are both missing; a non-empty value passes regardless of content.
                if (string.IsNullOrEmpty(Sezione))
                {
                    IsValid = false;
                    if (columnName == "Sezione")
                        result = messaggio;
                }
                if (string.IsNullOrEmpty(NumeroDocumento))
                {
                    IsValid = false;
                    if (columnName == "NumeroDocumento")
                        result = messaggio;
                }
                return result;
            }
        }
        #endregion
    }
}
