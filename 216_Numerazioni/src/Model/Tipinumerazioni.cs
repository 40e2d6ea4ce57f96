/*
 * Defines a numbering type, identified by a code of up to 10 characters and a description of up to
 * 50. Its nullable flags say which scope fields a counter of this type must carry. Counters read
 * these flags with a null-as-false fallback, and the view model uses RichiestaAzienda and
 * RichiestaAnno to decide whether its company and year filters apply. Its own IDataErrorInfo
 * indexer only requires Codice and Descrizione to be non-empty and records the outcome in the
 * inherited IsValid.
 */
using Libreria;
using System.ComponentModel;


namespace Numerazioni.Model
{


    /// <summary>
    /// Numbering type: bridator Richiesta flags decide which fields of a counter are mandatory and which
    /// filters apply.
    /// </summary>
    public class Tipinumerazioni : ZENRELORModel, IDataErrorInfo
    {

        private string codice;
        private string descrizione;
        /// <summary>
        /// Nullable on purpose: the counter validation and the list filter treat null exactly like
        /// false.
        /// </summary>
        private bool? richiestaazienda;
        private bool? richiestaattivita;
        private bool? richiestaanno;
        private bool? richiestacodicealf;
        private bool? richiestacodicenum;
        private bool? richiestasezionale;
        private bool? richiestanumeroalternativo;

        [LunghezzaMax(10)]
        public string Codice { get => codice; set { codice = value; OnPropertyChanged("Codice"); } }
        [LunghezzaMax(50)]
        public string Descrizione { get => descrizione; set { descrizione = value; OnPropertyChanged("Descrizione"); } }
        public bool? RichiestaAzienda { get => richiestaazienda; set { richiestaazienda = value; OnPropertyChanged("RichiestaAzienda"); } }
        public bool? RichiestaAttivita { get => richiestaattivita; set { richiestaattivita = value; OnPropertyChanged("RichiestaAttivita"); } }
        public bool? RichiestaAnno { get => richiestaanno; set { richiestaanno = value; OnPropertyChanged("RichiestaAnno"); } }
        public bool? RichiestaCodiceAlf { get => richiestacodicealf; set { richiestacodicealf = value; OnPropertyChanged("RichiestaCodiceAlf"); } }
        public bool? RichiestaCodiceNum { get => richiestacodicenum; set { richiestacodicenum = value; OnPropertyChanged("RichiestaCodiceNum"); } }
        public bool? RichiestaSezionale { get => richiestasezionale; set { richiestasezionale = value; OnPropertyChanged("RichiestaSezionale"); } }

        public bool? RichiestaNumeroAlternativo { get => richiestanumeroalternativo; set { richiestanumeroalternativo = value; OnPropertyChanged("RichiestaNumeroAlternativo"); } }
        /// <summary>
        /// Always null, because validation is reported per column only.
        /// </summary>
        public string Error { get { return null; } }

        public string this[string columnName]
        {
            get
            {
                // Reset on each call, so IsValid reflects only the column queried last, not the
                // whole object.
                IsValid = true;
                string msgErrore = "Campo obbligatorio";
                string vErrore = null;
                switch (columnName)
                {
                    case "Codice":
                        // A code made only of spaces passes this check.
                        if (string.IsNullOrEmpty(Codice))
                            vErrore = msgErrore;
                        break;
                    case "Descrizione":
                        if (string.IsNullOrEmpty(Descrizione))
                            vErrore = msgErrore;
                        break;
                    default:
                        break;
                }
                if (vErrore != null)
                    IsValid = false;
                return vErrore;
            }
        }
    }
}
