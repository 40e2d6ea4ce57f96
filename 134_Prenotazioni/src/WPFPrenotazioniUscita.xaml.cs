/*
 * Exit dialog for a booking that works on a shared PrenotazioniVVM. Each action button sets
 * DialogResult to false and then either calls one model operation (Salva, AltraCollegata or
 * Aborto) or, for Annulla, none. The window then closes, so the dialog result is false whichever
 * button is used.
 */
using Controlli;

using Prenotazioni.VVModel;
using Prenotazioni.Model;


namespace Prenotazioni
{
    /// <summary>
    /// Interaction logic for WPFPrenotazioniUscita.xaml
    /// </summary>
    public partial class WPFPrenotazioniUscita : System.Windows.Window
    {
        private PrenotazioniVVM model;

        public WPFPrenotazioniUscita(PrenotazioniVVM model)
        {
            InitializeComponent();

            this.model = model;
            // Bindings resolve against the window itself, not against the view-model.
            DataContext = this;

            // With no current item, or one without swSalvataggioObbligatorio, btnAborto keeps the
            // state defined in the XAML.
            if (this.model.ItemCorrente != null)
            {
                if (this.model.ItemCorrente.swSalvataggioObbligatorio)
                    btnAborto.IsEnabled = false;
            }

        }

        private void btnSalva_Click(object sender, System.Windows.RoutedEventArgs e)
        {
            // On a window opened with ShowDialog, setting DialogResult already closes it, but the
            // model call below still runs inside this handler.
            DialogResult = false;

            model.Salva();

            this.Close();
        }

        private void btnAltra_Click(object sender, System.Windows.RoutedEventArgs e)
        {
            DialogResult = false;

            model.AltraCollegata();

            this.Close();
        }

        private void btnAborto_Click(object sender, System.Windows.RoutedEventArgs e)
        {
            DialogResult = false;

            model.Aborto();

            this.Close();
        }

        private void btnAnnulla_Click(object sender, System.Windows.RoutedEventArgs e)
        {
            DialogResult = false;

            Close();
        }

    }
}
