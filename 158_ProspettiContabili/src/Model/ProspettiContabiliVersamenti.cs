/*
 * Models one payment row of a summary: type, code, office or region, matricola and amount kind,
 * three decimal amounts, and the tribute month. Every member except MeseTributo stores into a
 * field and calls OnPropertyChanged. StampaProspettoF24 carries the same set of values as plain
 * properties.
 */
using Libreria;

namespace ProspettiContabili.Model
{
    public class ProspettiContabiliVersamenti:ZENRELORModel
    {
        /// <summary>
        /// IdProspetto links each row to bridator summary header.
        /// </summary>
        int idprospetto;
        /// <summary>
        /// Tipo, Codice, SedeRegione, Matricola and TipoImporto carry no length attribute, so the
        /// setters accept any string or null.
        /// </summary>
        string tipo;
        string codice;
        string sederegione;
        string matricola;
        string tipoimporto;
        /// <summary>
        /// Importo, UtilizzatoF24 and Residuo are stored independently. No setter derives Residuo
        /// from the other two, so nothing here keeps the three consistent when one of them changes.
        /// </summary>
        decimal importo;
        decimal utilizzatof24;
        decimal residuo;

        /// <summary>
        /// IdProspetto is an int id like IdProspettiContabili on the detail rows, but it carries a
        /// different name.
        /// </summary>
        public int IdProspetto
        {
            get
            {
                return idprospetto;
            }
            set
            {
                idprospetto = value;
                OnPropertyChanged("IdProspetto");
            }
        }

        public string Tipo
        {
            get
            {
                return tipo;
            }
            set
            {
                tipo = value;
                OnPropertyChanged("Tipo");
            }
        }

        public string Codice
        {
            get
            {
                return codice;
            }
            set
            {
                codice = value;
                OnPropertyChanged("Codice");
            }
        }

        public string SedeRegione
        {
            get
            {
                return sederegione;
            }
            set
            {
                sederegione = value;
                OnPropertyChanged("SedeRegione");
            }
        }

        public string Matricola
        {
            get
            {
                return matricola;
            }
            set
            {
                matricola = value;
                OnPropertyChanged("Matricola");
            }
        }

        public string TipoImporto
        {
            get
            {
                return tipoimporto;
            }
            set
            {
                tipoimporto = value;
                OnPropertyChanged("TipoImporto");
            }
        }

        public decimal Importo
        {
            get
            {
                return importo;
            }
            set
            {
                importo = value;
                OnPropertyChanged("Importo");
            }
        }

        public decimal UtilizzatoF24
        {
            get
            {
                return utilizzatof24;
            }
            set
            {
                utilizzatof24 = value;
                OnPropertyChanged("UtilizzatoF24");
            }
        }

        public decimal Residuo
        {
            get
            {
                return residuo;
            }
            set
            {
                residuo = value;
                OnPropertyChanged("Residuo");
            }
        }

        /// <summary>
        /// MeseTributo is an auto-property, so assigning it calls no OnPropertyChanged, unlike
        /// every other member of this class.
        /// </summary>
        public string MeseTributo { get; set; }
    }
}
