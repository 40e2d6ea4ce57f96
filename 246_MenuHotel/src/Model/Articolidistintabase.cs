/*
 * Holds one row pairing IdArticolo with IdArticoloFiglio, plus an ordering number, a quantity and
 * two nullable flags, for binding in a form. Each setter stores the value and then raises
 * OnPropertyChanged, inherited from ZENRELORModel, with the property's own name. Validation runs
 * through IDataErrorInfo. The indexer checks the four required numeric fields on every read and
 * records the overall result in the inherited IsValid.
 */
using System.ComponentModel;
using System.Net.Http.Json;
using Libreria;

namespace MenuHotel.Model
{
    /// <summary>
    /// Class Articolidistintabase
    /// </summary>
    public class Articolidistintabase : ZENRELORModel,IDataErrorInfo
    {
        #region Properties and Attributes

        private int id;
        private int idarticolo;
        private short progressivo;
        private int idarticolofiglio;
        private decimal quantita;
        private bool? swpiattosostitutivo;
        private bool? swnostampamenu;

        /// <summary>
        /// Articolo is a separate reference with its own notifying property. It is not kept in step
        /// with IdArticolo, and validation ignores it.
        /// </summary>
        private Articoli articolo;

        public int Id
        {
            get { return this.id; }
            set
            {
                this.id = value;
                this.OnPropertyChanged("Id");
            }
        }

        public int IdArticolo
        {
            get { return this.idarticolo; }
            set
            {
                this.idarticolo = value;
                this.OnPropertyChanged("IdArticolo");
            }
        }

        [CifreIntere(3)]
        public short Progressivo
        {
            get { return this.progressivo; }
            set
            {
                this.progressivo = value;
                this.OnPropertyChanged("Progressivo");
            }
        }

        public int IdArticoloFiglio
        {
            get { return this.idarticolofiglio; }
            set
            {
                this.idarticolofiglio = value;
                this.OnPropertyChanged("IdArticoloFiglio");
            }
        }

        [CifreIntere(4)]
        [CifreDecimali(5)]
        public decimal Quantita
        {
            get { return this.quantita; }
            set
            {
                this.quantita = value;
                this.OnPropertyChanged("Quantita");
            }
        }

        public bool? swPiattoSostitutivo
        {
            get { return this.swpiattosostitutivo; }
            set
            {
                this.swpiattosostitutivo = value;
                this.OnPropertyChanged("swPiattoSostitutivo");
            }
        }

        public bool? swNoStampaMenu
        {
            get { return this.swnostampamenu; }
            set
            {
                this.swnostampamenu = value;
                this.OnPropertyChanged("swNoStampaMenu");
            }
        }


        #endregion

        #region IDataErrorInfo

        /// <summary>
        /// Returns null, so no object-wide error is reported and all messages come through the
        /// indexer.
        /// </summary>
        public string Error
        {
            get { return null; }
        }
        /// <summary>
        /// Every read recomputes IsValid over all four fields, but returns the message only when
        /// columnName names a failing field. Example: with IdArticolo = 5 and Quantita = 0,
        /// this["IdArticolo"] returns null yet leaves IsValid false, while this["Quantita"] returns
        /// "Campo obbligatorio".
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                // Resetting first means a field fixed since the last read no longer counts against
                // the object.
                IsValid = true;
                string msg = "Campo obbligatorio";
                string error = null;

                if (IdArticolo == 0)
                {
                    IsValid = false;
                    if (columnName == "IdArticolo") error = msg;
                }
                if (Progressivo == 0)
                {
                    IsValid = false;
                    if (columnName == "Progressivo") error = msg;
                }
                if (IdArticoloFiglio == 0)
                {
                    IsValid = false;
                    if (columnName == "IdArticoloFiglio") error = msg;
                }

                // Zero counts as missing, so a quantity of 0 is rejected while a negative one
                // passes this check.
                if (Quantita == 0)
                {
                    IsValid = false;
                    if (columnName == "Quantita") error = msg;
                }


                return error;
            }

        }

        #endregion

        public Articoli Articolo
        {
            get { return articolo; }
            set { articolo = value; OnPropertyChanged("Articolo"); }
        }
    }


}
