/*
 * Describes one column of a listing: the bookmark it shows, its heading, a totals setting held as
 * text, a width and a presence switch. Every one of these is a notifying property.
 */
namespace Formulario.Model
{
    public class TabulatoDettaglio : Libreria.ZENRELORModel
    {
        private Segnalibri segnalibro;

        private string intestazione;

        private string totaliconta;

        private int larghezza;

        private bool swpresente;

        public Segnalibri Segnalibro { get => segnalibro; set { segnalibro = value; OnPropertyChanged("Segnalibro"); } }

        public string Intestazione { get => intestazione; set { intestazione = value; OnPropertyChanged("Intestazione"); } }

        /// <summary>
        /// This is free text, and nothing here limits which values are accepted.
        /// </summary>
        public string TotaliConta { get => totaliconta; set { totaliconta = value; OnPropertyChanged("TotaliConta"); } }

        /// <summary>
        /// Nothing here checks this value, so a zero or negative width is stored as given.
        /// </summary>
        public int Larghezza { get => larghezza; set { larghezza = value; OnPropertyChanged("Larghezza"); } }

        public bool swPresente { get => swpresente; set { swpresente = value; OnPropertyChanged("swPresente"); } }

    }
}
