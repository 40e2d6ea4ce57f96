/*
 * Ties one table name to a bookmark filter through a bindable record. Each of its setters raises a
 * notification carrying the property's name.
 */
#nullable disable


namespace Formulario.Model
{
    /// <summary>
    /// IdSegnalibriFiltri links this row to bridator parent filter's Id.
    /// </summary>
    public class Segnalibrifiltritabelle : Libreria.ZENRELORModel
    {
        private int id;

        /// <summary>
        /// This stays 0 until it is set, and nothing here checks that a filter with that Id exists.
        /// </summary>
        private int idsegnalibrifiltri;

        private string nometabella;


        public int Id { get => id; set { id = value; OnPropertyChanged("Id"); } }

        public int IdSegnalibriFiltri { get => idsegnalibrifiltri; set { idsegnalibrifiltri = value; OnPropertyChanged("IdSegnalibriFiltri"); } }

        public string NomeTabella { get => nometabella; set { nometabella = value; OnPropertyChanged("NomeTabella"); } }
    }
}
