/*
 * Holds the layout of a printed listing: its name, heading, a bookmark to sort by, three switches
 * and the column rows. Each setter stores its field and notifies with the property's name. Only
 * replacing a whole object or collection is reported through these setters.
 */
using System.Collections.ObjectModel;

namespace Formulario.Model
{
    public class Tabulato : Libreria.ZENRELORModel
    {
        private string nome;

        private string intestazionestampa;

        /// <summary>
        /// This holds a reference to a Segnalibri object, so edits made through that object also
        /// show up here.
        /// </summary>
        private Segnalibri ordinestampa;

        private bool swraggruppamento;

        /// <summary>
        /// Nothing in this class ties this switch to swRaggruppamento, so either one can be set
        /// without the other.
        /// </summary>
        private bool swraggruppamentorigovuoto;

        private bool sworientamentoorizzontale;

        /// <summary>
        /// This starts as null. Assigning a new collection notifies the view, while adding or
        /// removing rows is reported only by the collection's own events.
        /// </summary>
        private ObservableCollection<TabulatoDettaglio> tabulatodettaglio;

        public string Nome { get => nome; set { nome = value; OnPropertyChanged("Nome"); } }

        public string IntestazioneStampa { get => intestazionestampa; set { intestazionestampa = value; OnPropertyChanged("IntestazioneStampa"); } }

        public Segnalibri OrdineStampa { get => ordinestampa; set { ordinestampa = value; OnPropertyChanged("OrdineStampa"); } }

        public bool swRaggruppamento { get => swraggruppamento; set { swraggruppamento = value; OnPropertyChanged("swRaggruppamento"); } }

        public bool swRaggruppamentoRigoVuoto { get => swraggruppamentorigovuoto; set { swraggruppamentorigovuoto = value; OnPropertyChanged("swRaggruppamentoRigoVuoto"); } }

        public bool swOrientamentoOrizzontale { get => sworientamentoorizzontale; set { sworientamentoorizzontale = value; OnPropertyChanged("swOrientamentoOrizzontale"); } }

        public ObservableCollection<TabulatoDettaglio> TabulatoDettaglio { get => tabulatodettaglio; set { tabulatodettaglio = value; OnPropertyChanged("TabulatoDettaglio"); } }

    }
}
