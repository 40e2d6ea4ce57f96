/*
 * Holds one column setting per element: the element's id and code plus the two flags swProvincia
 * and swAzienda. Each setter stores the value and then passes the property's name to
 * OnPropertyChanged from the Libreria base model.
 */
namespace Contratti.Model
{
    public class ColonneMinimi : Libreria.ZENRELORModel
    {
        private int idelemento;

        public int IdElemento
        {
            get { return idelemento; }
            set { idelemento = value; OnPropertyChanged("IdElemento"); }
        }

        private string? codiceelemento;

        public string? CodiceElemento
        {
            get { return codiceelemento; }
            set { codiceelemento = value; OnPropertyChanged("CodiceElemento"); }
        }

        private bool swprovincia;

        public bool swProvincia
        {
            get { return swprovincia; }
            set { swprovincia = value; OnPropertyChanged("swProvincia"); }
        }

        private bool swazienda;

        public bool swAzienda
        {
            get { return swazienda; }
            set { swazienda = value; OnPropertyChanged("swAzienda"); }
        }

    }
}
