/*
 * Backs the request edit form. Exit, attachment and send buttons pass straight to the shared view
 * model, and the name box gets focus on load. The urgency checkbox shows or hides a warning whose
 * text depends on the current item's confirmation type.
 */
namespace RichiestaInterventi
{
    using RichiestaInterventi.VVModel;
    using System.Windows;
    using System.Windows.Controls;

    /// <summary>
    /// Logica di interazione per UCRichiestaInterventiGestione.xaml
    /// </summary>
    public partial class UCRichiestaInterventiGestione : UserControl
    {
        private RichiestaInterventiVVM model = null;

        public UCRichiestaInterventiGestione()
        {
            this.InitializeComponent();
        }

        public UCRichiestaInterventiGestione(RichiestaInterventiVVM model)
        {
            this.InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void Esci_Click(object sender, RoutedEventArgs e)
        {
            this.model.EsciPageGestione();
        }

        private void button1_Click(object sender, RoutedEventArgs e)
        {
            this.model.ScegliAllegato();
        }

        private void Invia_Click(object sender, RoutedEventArgs e)
        {
            this.model.InvioRichiesta();
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            txtNome.Focus();
        }

        private void CheckBox_Checked(object sender, RoutedEventArgs e)
        {
            // It tests the bound swUrgenza flag, not the sender, so the branch taken depends on
            // the value in ItemCorrente when the event fires.
            if (model.ItemCorrente.swUrgenza == true)
            { 
                TitleTextBlock.Visibility = Visibility.Visible;
                // TipoConferma 1 and 2 pick the two texts; any other value keeps the previous
                // InformazioniUrgenza while the block still becomes visible.
                if (model.ItemCorrente.TipoConferma == 1)
                    model.InformazioniUrgenza = "(L'INTERVENTO URGENTE VERRA' FATTURATO AL COSTO DI EURO 50)";
                if (model.ItemCorrente.TipoConferma == 2)
                    model.InformazioniUrgenza = "(L'INTERVENTO INDICATO COME URGENTE NON NECESSARIO POTREBBE ESSERE FATTURATO AL COSTO DI EURO 50)";
            }
            else
            {
                TitleTextBlock.Visibility = Visibility.Collapsed;
            }
        }
    }
}
