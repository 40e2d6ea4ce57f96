/*
 * Holds a record Id and five nullable integer code references. Each setter stores the value and
 * then calls the inherited OnPropertyChanged with the property's nameof name.
 */
using Libreria;

namespace Presenze.Model
{
    public class Dgpaghe:ZENRELORModel
    {
        private int id;

        public int Id
        {
            get { return id; }
            // nameof keeps the notified name in step with the property if it is renamed.
            set { id = value; OnPropertyChanged(nameof(Id)); }
        }

        /// <summary>
        /// The five code references are int?, so null is a separate state from 0, and a new
        /// instance starts with all five null.
        /// </summary>
        private int? codpresfestivitagoduta;

        public int? CodPresFestivitaGoduta
        {
            get { return codpresfestivitagoduta; }
            set { codpresfestivitagoduta = value; OnPropertyChanged(nameof(CodPresFestivitaGoduta)); }
        }

        private int? codpresfestivitanongoduta;

        public int? CodPresFestivitaNonGoduta
        {
            get { return codpresfestivitanongoduta; }
            set { codpresfestivitanongoduta = value; OnPropertyChanged(nameof(CodPresFestivitaNonGoduta)); }
        }

        private int? codpreslavorofestivo;

        public int? CodPresLavoroFestivo
        {
            get { return codpreslavorofestivo; }
            set { codpreslavorofestivo = value; OnPropertyChanged(nameof(CodPresLavoroFestivo)); }
        }
        private int? codpreslavorodomenicale;

        public int? CodPresLavoroDomenicale
        {
            get { return codpreslavorodomenicale; }
            set { codpreslavorodomenicale = value; OnPropertyChanged(nameof(CodPresLavoroDomenicale)); }
        }

        private int? codpresriposo;

        public int? CodPresRiposo
        {
            get { return codpresriposo; }
            set { codpresriposo = value; OnPropertyChanged(nameof(CodPresRiposo)); }
        }
    }
}
