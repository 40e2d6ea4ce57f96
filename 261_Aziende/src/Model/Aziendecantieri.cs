/*
 * Stores a company's building site and the company reference it belongs to, with a code, a
 * description and the address pieces as separate values. Each setter writes its field and then
 * passes the property's name to the inherited OnPropertyChanged, so the new value is in place when
 * that call runs.
 */
using System;
using System.ComponentModel.DataAnnotations;
using Libreria;

namespace Aziende.Model
{
    /// <summary>
    /// Building site belonging to a company, with bridator address split into separate fields.
    /// </summary>
    public class Aziendecantieri : ZENRELORModel
    {
        /// <summary>
        /// Non-nullable, so an unsaved object reads 0.
        /// </summary>
        private int id;
        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }

        private Model.Aziende azienda;
        public Model.Aziende Azienda
        {
            get { return azienda; }
            set { azienda = value; OnPropertyChanged("Azienda"); }
        }

        private String codice;
        [LunghezzaMax(10)]
        public String Codice
        {
            get { return codice; }
            set { codice = value; OnPropertyChanged("Codice"); }
        }

        private String descrizione;
        [LunghezzaMax(100)]
        public String Descrizione
        {
            get { return descrizione; }
            set { descrizione = value; OnPropertyChanged("Descrizione"); }
        }

        private String indirizzo;
        [LunghezzaMax(100)]
        public String Indirizzo
        {
            get { return indirizzo; }
            set { indirizzo = value; OnPropertyChanged("Indirizzo"); }
        }

        /// <summary>
        /// Comune is kept as a string tagged LunghezzaMax(4), separate from the free-text Localita
        /// and Indirizzo. Setting one does not fill the others.
        /// </summary>
        private String comune;
        [LunghezzaMax(4)]
        public String Comune
        {
            get { return comune; }
            set { comune = value; OnPropertyChanged("Comune"); }
        }

        private String localita;
        [LunghezzaMax(100)]
        public String Localita
        {
            get { return localita; }
            set { localita = value; OnPropertyChanged("Localita"); }
        }

        /// <summary>
        /// Nullable, so null stands apart from any number, including 0.
        /// </summary>
        private int? tipoindirizzo;
        public int? TipoIndirizzo
        {
            get { return tipoindirizzo; }
            set { tipoindirizzo = value; OnPropertyChanged("TipoIndirizzo"); }
        }

        /// <summary>
        /// Stored as a string rather than a number, so the civic number is kept exactly as entered.
        /// </summary>
        private String numerocivico;
        [LunghezzaMax(10)]
        public String NumeroCivico
        {
            get { return numerocivico; }
            set { numerocivico = value; OnPropertyChanged("NumeroCivico"); }
        }
    }
}
