/*
 * Holds one lodging-structure row for binding: descriptive data, location fields, company and
 * activity identifiers, and the city-tax sending settings (URL, code and token). Each setter
 * stores the value and then passes the property name as a string literal to the inherited
 * OnPropertyChanged, without comparing with the old value. No setter validates a value or updates
 * another field, so related fields such as the id and code pairs must be kept in step by the code
 * that fills them.
 */
using Libreria;
using Newtonsoft.Json;
using System.Text.Json.Serialization;

namespace RiepilogoTassasoggiorno.Model
{
    public class Strutturericettive : ZENRELORModel
    {
        private int id;
        private string descrizione;
        private string tipoesercizio;
        private string categoria;
        /// <summary>
        /// IdAzienda (short?) and CodiceAzienda (int) are separate fields with different types and
        /// nullability; setting one leaves the other unchanged, and the same holds for IdAttivita
        /// and CodiceAttivita.
        /// </summary>
        private short? idazienda;
        private int? idattivita;
        private string comunesede;
        /// <summary>
        /// CodiceAzienda and CodiceAttivita are non-nullable ints, so an unset value reads as 0,
        /// not null.
        /// </summary>
        private int codiceazienda;
        private int codiceattivita;
        /// <summary>
        /// ComuneSede and ProvinciaSede are independent strings; nothing here checks that they
        /// agree.
        /// </summary>
        private string provinciasede;
        /// <summary>
        /// CodiceInvioIstat is free text with no length or format check in the setter.
        /// </summary>
        private string codiceinvioistat;
        /// <summary>
        /// UrlCityTax is stored as given; the setter does not check its format, so an empty or
        /// relative string is kept.
        /// </summary>
        private string urlcitytax;
        /// <summary>
        /// Three-state flag: null, false or true; code reading it must choose how null is treated.
        /// </summary>
        private bool? swcodicicamerealfanumerici;
        private string codiceinviocitytax;
        private string tokeninviocitytax;

        public int Id
        {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        public string Descrizione
        {
            get { return descrizione; }
            set
            {
                descrizione = value;
                OnPropertyChanged("Descrizione");
            }
        }

        public string TipoEsercizio
        {
            get { return tipoesercizio; }
            set
            {
                tipoesercizio = value;
                OnPropertyChanged("TipoEsercizio");
            }
        }

        public string Categoria
        {
            get { return categoria; }
            set
            {
                categoria = value;
                OnPropertyChanged("Categoria");
            }
        }

        public short? IdAzienda
        {
            get { return idazienda; }
            set
            {
                idazienda = value;
                OnPropertyChanged("IdAzienda");
            }
        }

        public int? IdAttivita
        {
            get { return idattivita; }
            set
            {
                idattivita = value;
                OnPropertyChanged("IdAttivita");
            }
        }

        public string ComuneSede
        {
            get { return comunesede; }
            set
            {
                comunesede = value;
                OnPropertyChanged("ComuneSede");
            }
        }


        public int CodiceAzienda
        {
            get { return codiceazienda; }
            set
            {
                codiceazienda = value;
                OnPropertyChanged("CodiceAzienda");
            }
        }

        public int CodiceAttivita
        {
            get { return codiceattivita; }
            set
            {
                codiceattivita = value;
                OnPropertyChanged("CodiceAttivita");
            }
        }

        public string ProvinciaSede
        {
            get { return provinciasede; }
            set
            {
                provinciasede = value;
                OnPropertyChanged("ProvinciaSede");
            }
        }

        public string CodiceInvioIstat
        {
            get { return codiceinvioistat; }
            set
            {
                codiceinvioistat = value;
                OnPropertyChanged("CodiceInvioIstat");
            }
        }

        public string UrlCityTax
        {
            get { return urlcitytax; }
            set
            {
                urlcitytax = value;
                OnPropertyChanged("UrlCityTax");
            }
        }

        public bool? swCodiciCamereAlfanumerici
        {
            get { return swcodicicamerealfanumerici; }
            set
            {
                swcodicicamerealfanumerici = value;
                OnPropertyChanged("swCodiciCamereAlfanumerici");
            }
        }

        public string CodiceInvioCityTax
        {
            get { return codiceinviocitytax; }
            set
            {
                codiceinviocitytax = value;
                OnPropertyChanged("CodiceInvioCityTax");
            }
        }

        public string TokenInvioCityTax
        {
            get { return tokeninviocitytax; }
            set
            {
                tokeninviocitytax = value;
                OnPropertyChanged("TokenInvioCityTax");
            }
        }

    }
}
