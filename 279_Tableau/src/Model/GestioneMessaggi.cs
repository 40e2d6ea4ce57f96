/*
 * Holds the message data for hotel bookings. Messaggihotel is one message tied to a booking
 * component, and Componenti is a plain id and description pair used to pick that component.
 * DataContextMessaggi gathers the components, the messages, the message being edited and an enable
 * flag into one bindable context. Properties backed by a private field raise OnPropertyChanged
 * from ZENRELORModel on every assignment, even when the value is unchanged, while the
 * auto-properties raise nothing.
 */
using System.Collections.ObjectModel;
using Libreria;

namespace Tableau.Model
{
    /// <summary>
    /// Each setter stores the value and then raises the notification under its own property name,
    /// so a binding sees every assignment.
    /// </summary>
    public class Messaggihotel : ZENRELORModel
    {

        private int id;
        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }
        private int idprenotazionicomponenti;
        public int IdPrenotazioniComponenti
        {
            get { return idprenotazionicomponenti; }
            set { idprenotazionicomponenti = value; OnPropertyChanged("IdPrenotazioniComponenti"); }
        }
        private string componente;
        public string Componente
        {
            get { return componente; }
            set { componente = value; OnPropertyChanged("Componente"); }
        }
        private string messaggio;
        [LunghezzaMax(500)]
        public string Messaggio
        {
            get { return messaggio; }
            set { messaggio = value; OnPropertyChanged("Messaggio"); }
        }


    }
    public class Componenti

    {
        public int Id { get; set; }
        public string Descrizione { get; set; }
    }
    /// <summary>
    /// Replacing Componenti or Messaggi raises one notification for the whole collection, while
    /// ObservableCollection itself reports items being added or removed.
    /// </summary>
    public class DataContextMessaggi : ZENRELORModel
    {
        public ObservableCollection<Componenti> componenti;
        public ObservableCollection<Componenti> Componenti
        {
            get { return componenti; }
            set { componenti = value; OnPropertyChanged("Componenti"); }
        }
        private bool abilitamessaggi;
        public bool AbilitaMessaggi
        {
            get { return abilitamessaggi; }
            set { abilitamessaggi = value; OnPropertyChanged("AbilitaMessaggi"); }
        }
        private Messaggihotel messaggiocorrente;
        public Messaggihotel MessaggioCorrente
        {
            get { return messaggiocorrente; }
            set { messaggiocorrente = value; OnPropertyChanged("MessaggioCorrente"); }
        }
        private ObservableCollection<Messaggihotel> messaggi;
        public ObservableCollection<Messaggihotel> Messaggi
        {
            get { return messaggi; }
            set { messaggi = value; OnPropertyChanged("Messaggi"); }
        }
        /// <summary>
        /// These three auto-properties raise no change notification, so a view bound to them does
        /// not pick up later assignments.
        /// </summary>
        public int IdPrenotazione { get; set; }
        public string Intestazione { get; set; }
        public int IdRisorsa { get; set; }


    }
}
