/*
 * Holds one variation line for an employee record in a given AnnoMese: registration number,
 * taxable amount, contribution, three single-character qualifications, contribution type, worker
 * type and causal code. Each setter stores the value and calls OnPropertyChanged. Collections of
 * this type appear as UniemensdipendentiAgg.Variazioni and as the Tvariazioni field of Uniemens.
 */
using Controlli;
using Libreria;
using System.ComponentModel.Design;

namespace Uniemens.Model
{
    public class Uniemensvariazioni : ZENRELORModel
    {
        int id;
        /// <summary>
        /// Non-nullable, so every variation names its employee record, even if that is 0 while
        /// unset.
        /// </summary>
        int iduniemensdipendenti;
        string annomese;
        string matricola;
        int? imponibile;
        decimal? contributo;
        string qualifica1;
        string qualifica2;
        string qualifica3;
        string tipocontribuzione;
        string tipolavoratore;
        string causale;
        public int Id
        {
            get
            {
                return id;
            }
            set
            {
                id = value;
                base.OnPropertyChanged("Id");
            }
        }
        public int IdUniemensdipendenti
        {
            get
            {
                return iduniemensdipendenti;
            }
            set
            {
                iduniemensdipendenti = value;
                base.OnPropertyChanged("IdUniemensdipendenti");
            }
        }
        [LunghezzaMax(7)]
        public string AnnoMese
        {
            get
            {
                return annomese;
            }
            set
            {
                annomese = value;
                base.OnPropertyChanged("AnnoMese");
            }
        }
        /// <summary>
        /// Up to 13 characters, marked for upper case.
        /// </summary>
        [LunghezzaMax(13)]
        [ToUpper(true)]
        public string Matricola
        {
            get
            {
                return matricola;
            }
            set
            {
                matricola = value;
                base.OnPropertyChanged("Matricola");
            }
        }
        /// <summary>
        /// A whole int of up to five digits, while Contributo below keeps cents with five whole and
        /// two decimal digits. For example, 12345 and 12345.67 both fit.
        /// </summary>
        [CifreIntere(5)]
        public int? Imponibile
        {
            get
            {
                return imponibile;
            }
            set
            {
                imponibile = value;
                base.OnPropertyChanged("Imponibile");
            }
        }
        [CifreIntere(5)]
        [CifreDecimali(2)]
        public decimal? Contributo
        {
            get
            {
                return contributo;
            }
            set
            {
                contributo = value;
                base.OnPropertyChanged("Contributo");
            }
        }
        /// <summary>
        /// Qualifica1 to Qualifica3 each take one upper-case character and are set separately.
        /// </summary>
        [LunghezzaMax(1)]
        [ToUpper(true)]
        public string Qualifica1
        {
            get
            {
                return qualifica1;
            }
            set
            {
                qualifica1 = value;
                base.OnPropertyChanged("Qualifica1");
            }
        }
        [LunghezzaMax(1)]
        [ToUpper(true)]
        public string Qualifica2
        {
            get
            {
                return qualifica2;
            }
            set
            {
                qualifica2 = value;
                base.OnPropertyChanged("Qualifica2");
            }
        }
        [LunghezzaMax(1)]
        [ToUpper(true)]
        public string Qualifica3
        {
            get
            {
                return qualifica3;
            }
            set
            {
                qualifica3 = value;
                base.OnPropertyChanged("Qualifica3");
            }
        }
        [LunghezzaMax(2)]
        [ToUpper(true)]
        public string TipoContribuzione
        {
            get
            {
                return tipocontribuzione;
            }
            set
            {
                tipocontribuzione = value;
                base.OnPropertyChanged("TipoContribuzione");
            }
        }
        [LunghezzaMax(2)]
        [ToUpper(true)]
        public string TipoLavoratore
        {
            get
            {
                return tipolavoratore;
            }
            set
            {
                tipolavoratore = value;
                base.OnPropertyChanged("TipoLavoratore");
            }
        }
        /// <summary>
        /// Six characters with no upper-case attribute, unlike the four-character, upper-case
        /// Causale on Uniemenstag.
        /// </summary>
        [LunghezzaMax(6)]
        public string Causale
        {
            get
            {
                return causale;
            }
            set
            {
                causale = value;
                base.OnPropertyChanged("Causale");
            }
        }
    }
}
