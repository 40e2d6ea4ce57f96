/*
 * Holds one coefficient row tied to a voice through IdVoce and a year, with an optional rate and
 * optional minimum and maximum year counts, and every setter raises a change notification through
 * the inherited OnPropertyChanged. Validation runs through IDataErrorInfo: the binding layer asks
 * the indexer one column at a time, and each call also recomputes the inherited IsValid flag for
 * the whole object.
 */
using Libreria;
using System.ComponentModel;

namespace VociAmmortamento.Model
{
    /// <summary>
    /// Model che rappresenta i dati della tabella 
    /// </summary>

    public class Cespiticoefficienti : ZENRELORModel, IDataErrorInfo
    {
        private int id;
        private int idvoce;
        private int anno;
        private decimal? aliquota;
        private int? anniminimo;
        private int? annimassimo;

        public int Id
        {
            get
            {
                return id;
            }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        public int IdVoce
        {
            get
            {
                return idvoce;
            }
            set
            {
                idvoce = value;
                OnPropertyChanged("IdVoce");
            }
        }

        /// <summary>
        /// The setter stores any int it is given; the CifreIntere(4) attribute is not checked here.
        /// </summary>
        [CifreIntere(4)]
        public int Anno
        {
            get
            {
                return anno;
            }
            set
            {
                anno = value;
                OnPropertyChanged("Anno");
            }
        }

        /// <summary>
        /// Null is accepted, and the indexer never flags this property.
        /// </summary>
        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? Aliquota
        {
            get
            {
                return aliquota;
            }
            set
            {
                aliquota = value;
                OnPropertyChanged("Aliquota");
            }
        }

        [CifreIntere(2)]
        public int? AnniMinimo
        {
            get
            {
                return anniminimo;
            }
            set
            {
                anniminimo = value;
                OnPropertyChanged("AnniMinimo");
            }
        }

        [CifreIntere(2)]
        public int? AnniMassimo
        {
            get
            {
                return annimassimo;
            }
            set
            {
                annimassimo = value;
                OnPropertyChanged("AnniMassimo");
            }
        }

        public string Error
        {
            get
            {
                return null;
            }
        }

        public string this[string columnName]
        {
            get
            {
                // IsValid is reset here and then cleared by any rule that fails, so it reflects
                // every rule and not just the requested column. For example, with IdVoce 0 and
                // Anno 2024, asking for "Anno" returns null yet leaves IsValid false.
                IsValid = true;

                string ErroreCampoVuoto = "Campo obbligatorio";

                string risultato = null;

                // Zero counts as empty because an int cannot be null.
                if (IdVoce == 0)
                {
                    IsValid = false;
                    if (columnName == "IdVoce")
                        risultato = ErroreCampoVuoto;
                }

                if (Anno == 0)
                {
                    IsValid = false;
                    if (columnName == "Anno")
                        risultato = ErroreCampoVuoto;
                }

                return risultato;
            }
        }

    }

}
