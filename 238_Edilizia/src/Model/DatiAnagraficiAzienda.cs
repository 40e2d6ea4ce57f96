/*
 * Holds a company's master data and raises a notification for each change. It has two address
 * groups with the same seven fields, the second prefixed Sl. It also has contact channels, tax and
 * registration codes, a CCNL string, an IBAN, and a set of fields named for a consulente. Each
 * setter stores the value and then calls OnPropertyChanged from ZENRELORModel with the property
 * name as a literal, on every assignment. Nothing is validated or derived and every field is
 * independent, so copying one address into the other means setting each of the seven Sl properties
 * one by one.
 */
using Libreria;

namespace Edilizia.Model
{
    public class DatiAnagraficiAzienda : ZENRELORModel
    {
        public DatiAnagraficiAzienda() { }


        /// <summary>
        /// Cap is an int, so a code with leading zeros loses them: parsing "00100" stores 100, and
        /// reading it back gives "100" unless the caller pads it. The default 0 cannot be told
        /// apart from an explicit 0.
        /// </summary>
        private int cap;
        public int Cap {
            get { return cap; }
            set
            {
                cap = value;
                OnPropertyChanged("Cap");
            }
        }

        private string tipovia;
        public string TipoVia {
            get { return tipovia; }
            set
            {
                tipovia = value;
                OnPropertyChanged("TipoVia");
            }
        }

        private string indirizzo;
        public string Indirizzo {
            get { return indirizzo; }
            set
            {
                indirizzo = value;
                OnPropertyChanged("Indirizzo");
            }
        }

        private string numerocivico;
        public string NumeroCivico {
            get { return numerocivico; }
            set
            {
                numerocivico = value;
                OnPropertyChanged("NumeroCivico");
            }
        }

        /// <summary>
        /// CodiceComune and Comune are separate strings, and setting one neither looks up nor
        /// changes the other, so the two can disagree.
        /// </summary>
        private string codicecomune;
        public string CodiceComune {
            get { return codicecomune; }
            set
            {
                codicecomune = value;
                OnPropertyChanged("CodiceComune");
            }
        }

        private string comune;
        public string Comune {
            get { return comune; }
            set
            {
                comune = value;
                OnPropertyChanged("Comune");
            }
        }

        private string provincia;
        public string Provincia {
            get { return provincia; }
            set
            {
                provincia = value;
                OnPropertyChanged("Provincia");
            }
        }




        /// <summary>
        /// SlCap follows the same rule as Cap: it is an int, so leading zeros are dropped and 0 is
        /// the default.
        /// </summary>
        private int slcap;
        public int SlCap {
            get { return slcap; }
            set
            {
                slcap = value;
                OnPropertyChanged("SlCap");
            }
        }

        /// <summary>
        /// The Sl group mirrors TipoVia through Provincia one for one, but no setter copies values
        /// between the two groups.
        /// </summary>
        private string sltipovia;
        public string SlTipoVia {
            get { return sltipovia; }
            set
            {
                sltipovia = value;
                OnPropertyChanged("SlTipoVia");
            }
        }

        private string slindirizzo;
        public string SlIndirizzo {
            get { return slindirizzo; }
            set
            {
                slindirizzo = value;
                OnPropertyChanged("SlIndirizzo");
            }
        }

        private string slnumerocivico;
        public string SlNumeroCivico {
            get { return slnumerocivico; }
            set
            {
                slnumerocivico = value;
                OnPropertyChanged("SlNumeroCivico");
            }
        }

        private string slcodicecomune;
        public string SlCodiceComune {
            get { return slcodicecomune; }
            set
            {
                slcodicecomune = value;
                OnPropertyChanged("SlCodiceComune");
            }
        }

        private string slcomune;
        public string SlComune {
            get { return slcomune; }
            set
            {
                slcomune = value;
                OnPropertyChanged("SlComune");
            }
        }

        private string slprovincia;
        public string SlProvincia {
            get { return slprovincia; }
            set
            {
                slprovincia = value;
                OnPropertyChanged("SlProvincia");
            }
        }

        /// <summary>
        /// Email, EmailPec, Telefono and Fax are plain strings with no format check, and an empty
        /// string or null is stored as given.
        /// </summary>
        private string email;
        public string Email {
            get { return email; }
            set
            {
                email = value;
                OnPropertyChanged("Email");
            }
        }

        private string emailpec;
        public string EmailPec {
            get { return emailpec; }
            set
            {
                emailpec = value;
                OnPropertyChanged("EmailPec");
            }
        }

        private string telefono;
        public string Telefono {
            get { return telefono; }
            set
            {
                telefono = value;
                OnPropertyChanged("Telefono");
            }
        }

        private string fax;
        public string Fax {
            get { return fax; }
            set
            {
                fax = value;
                OnPropertyChanged("Fax");
            }
        }

        /// <summary>
        /// CodiceFiscale and PartitaIva are stored as entered, with no length or checksum test, and
        /// neither is derived from the other.
        /// </summary>
        private string codicefiscale;
        public string CodiceFiscale {
            get { return codicefiscale; }
            set
            {
                codicefiscale = value;
                OnPropertyChanged("CodiceFiscale");
            }
        }

        private string partitaiva;
        public string PartitaIva {
            get { return partitaiva; }
            set
            {
                partitaiva = value;
                OnPropertyChanged("PartitaIva");
            }
        }

        /// <summary>
        /// This property is named by the string literal in its OnPropertyChanged call, so a rename
        /// has to change both because the compiler does not check the literal.
        /// </summary>
        private string ragionprinevane;
        public string RagionprineVane {
            get { return ragionprinevane; }
            set
            {
                ragionprinevane = value;
                OnPropertyChanged("RagionprineVane");
            }
        }


        /// <summary>
        /// CodiceInail and CodiceInps are independent strings, and nothing here requires either of
        /// them to be set.
        /// </summary>
        private string codiceinail;
        public string CodiceInail {
            get { return codiceinail; }
            set
            {
                codiceinail = value;
                OnPropertyChanged("CodiceInail");
            }
        }

        private string codiceinps;
        public string CodiceInps {
            get { return codiceinps; }
            set
            {
                codiceinps = value;
                OnPropertyChanged("CodiceInps");
            }
        }


        /// <summary>
        /// IBAN is kept as a string, so its letters and leading zeros survive and any spaces are
        /// stored as given.
        /// </summary>
        private string iban;
        public string IBAN {
            get { return iban; }
            set
            {
                iban = value;
                OnPropertyChanged("IBAN");
            }
        }


        /// <summary>
        /// CCNL is free text, and no list of allowed values is checked.
        /// </summary>
        private string ccnl;
        public string CCNL {
            get { return ccnl; }
            set {
                ccnl = value;
                OnPropertyChanged("CCNL");
            }
        }


        /// <summary>
        /// NumeroIscrCCIAA is a string, so, unlike Cap, a number with leading zeros keeps them.
        /// </summary>
        private string numeroiscrcciaa;
        public string NumeroIscrCCIAA {
            get { return numeroiscrcciaa; }
            set
            {
                numeroiscrcciaa = value;
                OnPropertyChanged("NumeroIscrCCIAA");
            }
        }

        /// <summary>
        /// CodiceConsulente, CodiceFiscaleConsulente, Referente and TelefonoConsulente are
        /// independent strings. CodiceFiscaleConsulente is a different field from CodiceFiscale
        /// above, and setting one leaves the other unchanged.
        /// </summary>
        private string codiceconsulente;
        public string CodiceConsulente {
            get { return codiceconsulente; }
            set
            {
                codiceconsulente = value;
                OnPropertyChanged("CodiceConsulente");
            }
        }


        private string codicefiscaleconsulente;
        public string CodiceFiscaleConsulente {
            get { return codicefiscaleconsulente; }
            set
            {
                codicefiscaleconsulente = value;
                OnPropertyChanged("CodiceFiscaleConsulente");
            }
        }

        private string referente;
        public string Referente {
            get { return referente; }
            set
            {
                referente = value;
                OnPropertyChanged("Referente");
            }
        }


        private string telefonoconsulente;
        public string TelefonoConsulente {
            get { return telefonoconsulente; }
            set
            {
                telefonoconsulente = value;
                OnPropertyChanged("TelefonoConsulente");
            }
        }

    }
}
