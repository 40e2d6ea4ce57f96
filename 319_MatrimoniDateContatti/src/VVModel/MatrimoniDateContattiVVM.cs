/*
 * View model for the contact date bar: it holds the current date and passes on the provider's
 * contact list on request, without caching, so each GetGiorni call queries the database again.
 * Setting DataCorrente notifies bindings and then raises DataCorrenteChangedEvent.
 */
using MatrimoniDateContatti.DataAccess;
using Libreria;
using Libreria.Model;
using System.Xml.Serialization;
using System.Windows.Controls;

namespace MatrimoniDateContatti.VVModel
{
    public class MatrimoniDateContattiVVM : ZENRELORModel
    {
        public Stack<UserControl> ListaUC;
        private List<DateTime> giorni;
        private DateTime datacorrente;
        private MatrimoniDateContattiProvider provider;

        public List<DateTime> Giorni
        {
            get { return giorni; }
            set
            {
                giorni= value;
                OnPropertyChanged(nameof(Giorni));
            }
        }

        public DateTime DataCorrente
        {
            get { return datacorrente; }
            set
            {
                datacorrente = value;
                OnPropertyChanged(nameof(DataCorrente));
                DataCorrenteChangedEvent();
            }
        }

        /// <summary>
        /// Setting DataCorrente here raises both notifications before any caller can subscribe; the
        /// empty delegate on the event keeps that call from failing.
        /// </summary>
        public MatrimoniDateContattiVVM(MatrimoniDateContattiProvider provider)
        {
            this.provider = provider;
            DataCorrente = DateTime.Now.Date;
        }

        public delegate void DataCorrenteChanged();
        public event DataCorrenteChanged DataCorrenteChangedEvent = delegate { };

        public List<MatrimoniDateContatti.Model.Contatto> GetGiorni()
        {
            return provider.GetDateContatti();
        }
    }
}
