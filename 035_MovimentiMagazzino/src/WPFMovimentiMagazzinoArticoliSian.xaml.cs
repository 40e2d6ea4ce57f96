/*
 * Dialog for the SIAN flags of the current article row, bound to the shared model. Setting
 * sianBiologico turns off swSian37 and swSian38 and clears both in-conversion flags. Clearing it
 * turns swSian37 back on, and swSian38 only when swSian3536 is set. sianInConversione works the
 * same way with swSian35, swSian36 and the sianBiologico flags. However, it turns them back on
 * only when the article's sianswBiologico is true.
 */
using System.Windows;
using MovimentiMagazzino.VVModel;

namespace MovimentiMagazzino
{
    /// <summary>
    /// Interaction logic for WPFMovimentiMagazzinoArticoliSian.xaml
    /// </summary>
    public partial class WPFMovimentiMagazzinoArticoliSian : Window
    {
        MovimentiMagazzinoVVM model = null;

        public WPFMovimentiMagazzinoArticoliSian()
        {
        }

        public WPFMovimentiMagazzinoArticoliSian(MovimentiMagazzinoVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        public new void ShowDialog()
        {
            base.ShowDialog();
        }

        private void Window_Loaded(object sender, RoutedEventArgs e)
        {

        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            Close();
        }

        private void cbxBiologico_LostFocus(object sender, RoutedEventArgs e)
        {
            // Runs on LostFocus, so the rule applies when the checkbox is left rather than on each
            // click; null counts as unchecked.
            if((model.ItemArticoloCorrente.sianBiologico == null) || 
                (model.ItemArticoloCorrente.sianBiologico == false))
            {
                model.swSian37 = true;
                if (model.swSian3536) model.swSian38 = true;
            }
            else
            {
                model.swSian37 = false;
                model.swSian38 = false;
                model.ItemArticoloCorrente.sianInConversione = false;
                model.ItemArticoloCorrente.sianInConversioneFine = false;
            }
        }

        private void cbxInConversione_LostFocus(object sender, RoutedEventArgs e)
        {
            if ((model.ItemArticoloCorrente.sianInConversione == null) ||
                 (model.ItemArticoloCorrente.sianInConversione == false))
            {
                // Turning the flags back on depends on the article-level sianswBiologico, not on
                // the row's values.
                if (model.ArticoloCorrente.sianswBiologico == true)
                    {
                    model.swSian35 = true;
                    if (model.swSian3536) model.swSian36 = true;
                }
            }
            else
            {
                model.swSian35 = false;
                model.swSian36 = false;
                model.ItemArticoloCorrente.sianBiologico = false;
                model.ItemArticoloCorrente.sianBiologicoFine = false;
            }
        }
    }
}
