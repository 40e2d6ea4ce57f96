/*
 * Row for one unit of measure of an article, linked by IdArticolo. Only IdUnitaMisure and Codice
 * have backing fields and raise OnPropertyChanged, so a grid bound to them refreshes when code
 * changes them. The type and coefficient properties are plain and do not refresh a bound view.
 */
using Libreria;

namespace LibreriaMagazzino.Model
{
    /// <summary>
    /// Alternative unit of measure for an article with bridator own load and unload coefficients.
    /// </summary>
    public class Articoliunitamisure : ZENRELORModel
    {
        public int Id { get; set; }
        public int IdArticolo { get; set; }
        private int idunitamisure;
        public int IdUnitaMisure
        {
            get
            {
                return idunitamisure;
            }
            set
            {
                // Stores first and then notifies with the exact property name; a mismatched string
                // would leave bindings stale.
                idunitamisure = value;
                OnPropertyChanged("IdUnitaMisure");
            }
        }
        private string codice;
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
        public string TipoCarico { get; set; }
        public decimal? CoefficienteCarico { get; set; }
        /// <summary>
        /// Spelled TipoSCarico with a capital C, unlike TipoScarico in Articoli; any mapping or
        /// binding by name must use this spelling.
        /// </summary>
        public string TipoSCarico { get; set; }
        public decimal? CoefficienteScarico { get; set; }
        /// <summary>
        /// TipoMisura is a plain string with no notification, like the load and unload pairs above
        /// it.
        /// </summary>
        public string TipoMisura { get; set; }        

       
    }
}
