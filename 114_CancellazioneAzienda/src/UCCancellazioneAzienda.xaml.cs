/*
 * Code-behind for the deletion user control. It binds itself to the shared view model and forwards
 * button clicks to it, keeping only the select-all checkbox logic local.
 */
using CancellazioneAzienda.VVModel;
using System.Windows;
using System.Windows.Controls;
using Controlli;

namespace CancellazioneAzienda
{
    /// <summary>
    /// Logica di interazione per UCCancellazioneAzienda.xaml
    /// </summary>
    public partial class UCCancellazioneAzienda : UserControl
    {
        CancellazioneAziendaVVM model = null;

        public UCCancellazioneAzienda()
        {

        }

        public UCCancellazioneAzienda(CancellazioneAziendaVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        private void chkSeleziona_Click(object sender, RoutedEventArgs e)
        {
            // Copies the checkbox state onto every loaded company, so checking selects all of them
            // and unchecking clears all of them.
            foreach (var item in model.ListaAziende)
                item.Selezione = chkSeleziona.IsChecked.Value;
        }

        private void Cancella_Click(object sender, RoutedEventArgs e)
        {
            // The list view is passed so the view model can highlight each company as it is
            // deleted.
            model.Cancella(listView1);
        }

        private void Esci_Click(object sender, RoutedEventArgs e)
        {
            model.Chiudi();
        }

        private void Studio_Click(object sender, RoutedEventArgs e)
        {
            model.SelezionaStudio();
        }
    }
}
