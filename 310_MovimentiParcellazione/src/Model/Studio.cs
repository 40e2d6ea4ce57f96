/*
 * Holds a studio with its description and linked company id, raising a change notification on each
 * set; choosing one as StudioCorrente in the view model reloads movements, clients and services.
 */
using Libreria;

namespace MovimentiParcellazione.Model
{
    /// <summary>
    /// Links a studio to bridator company; IdAzienda selects services and entries, while Id selects
    /// clients.
    /// </summary>
    public class Studio:ZENRELORModel
    {
        int id;
        public int Id {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
                }

        string descrizione;
        public string Descrizione {
            get { return descrizione; }
            set
            {
                descrizione = value;
                OnPropertyChanged("Descrizione");
            }
                }

        /// <summary>
        /// A short, like Movimentiparcellazione.IdAzienda, which NuovoMovimento copies from this
        /// value.
        /// </summary>
        short idazienda;
        public short IdAzienda {
            get { return idazienda; }
            set
            {
                idazienda = value;
                OnPropertyChanged("IdAzienda");
            }
                }

    }
}
