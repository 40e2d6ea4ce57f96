/*
 * Edits the messages of one booking through a DataContextMessaggi that the window binds to. It
 * does no saving itself: save and delete raise AggiornaMessaggio or CancellaMessaggio for the
 * owner to handle, then RicaricaMessaggi with the booking's IdPrenotazione so the list can be
 * reloaded. The owner must subscribe to these events before the buttons are used.
 */
using System.Linq;
using System.Windows;
using System.Windows.Input;
using Tableau.Model;

namespace Tableau
{
    /// <summary>
    /// Logica di interazione per WPFMessaggi.xaml
    /// </summary>
    public partial class WPFMessaggi : Window
    {
        #region Fields

        private DataContextMessaggi dcmessaggio;

        #endregion Fields

        #region Delegates

        public delegate void AggiornaMessaggioEvent(object sender, MessaggiEventArgs args);

        public delegate void CancellaMessaggioEvent(object sender, MessaggiEventArgs args);

        public delegate void RicaricaMessaggiEvent(object sender, MessaggiEventArgs args);

        #endregion Delegates

        #region Events

        public event AggiornaMessaggioEvent AggiornaMessaggio;

        public event CancellaMessaggioEvent CancellaMessaggio;

        public event RicaricaMessaggiEvent RicaricaMessaggi;

        #endregion Events

        #region Constructors

        public WPFMessaggi(DataContextMessaggi dcmessaggio)
        {
            this.dcmessaggio = dcmessaggio;
            this.DataContext = dcmessaggio;
            this.InitializeComponent();
        }

        #endregion Constructors

        #region Methods

        /// <summary>
        /// Starts a new message, enables editing and moves focus to the text box. When the booking
        /// has components, the message is attached to the first one by default.
        /// </summary>
        private void Button_Click(object sender, RoutedEventArgs e)
        {
            this.dcmessaggio.AbilitaMessaggi = true;
            this.dcmessaggio.MessaggioCorrente = new Messaggihotel();
            if (this.dcmessaggio.Componenti != null && dcmessaggio.Componenti.Count > 0) this.dcmessaggio.MessaggioCorrente.IdPrenotazioniComponenti = dcmessaggio.Componenti.First().Id;
            this.txtMessaggio.Focus();
        }

        /// <summary>
        /// Only a current message with non-empty text is saved. The update event is raised before
        /// the reload event, so the reload sees the saved message.
        /// </summary>
        private void Button_Click_1(object sender, RoutedEventArgs e)
        {
            if (this.dcmessaggio.MessaggioCorrente != null && !string.IsNullOrEmpty(this.dcmessaggio.MessaggioCorrente.Messaggio))
            {
                AggiornaMessaggio(this, new MessaggiEventArgs() { Messaggio = dcmessaggio.MessaggioCorrente });
                this.RicaricaMessaggi(this, new MessaggiEventArgs() { IdPrenotazione = this.dcmessaggio.IdPrenotazione });
            }
        }

        /// <summary>
        /// Skips deletion when there is no current message or its Id is 0. Otherwise it raises the
        /// delete event and then the reload event.
        /// </summary>
        private void Button_Click_2(object sender, RoutedEventArgs e)
        {
            if (this.dcmessaggio.MessaggioCorrente == null || this.dcmessaggio.MessaggioCorrente.Id == 0) return;
            this.CancellaMessaggio(this, new MessaggiEventArgs() { Messaggio = dcmessaggio.MessaggioCorrente });
            this.RicaricaMessaggi(this, new MessaggiEventArgs() { IdPrenotazione = this.dcmessaggio.IdPrenotazione });
        }

        private void Button_Click_3(object sender, RoutedEventArgs e)
        {
            this.Close();
        }

        /// <summary>
        /// Double-clicking a message makes it the current one and enables editing. A click that
        /// selects nothing is ignored.
        /// </summary>
        private void lstMesaggi_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            Messaggihotel messaggio = lstmessaggi.SelectedItem as Messaggihotel;
            if (messaggio == null) return;
            this.dcmessaggio.MessaggioCorrente = messaggio;
            this.dcmessaggio.AbilitaMessaggi = true;
        }

        #endregion Methods
    }
}
