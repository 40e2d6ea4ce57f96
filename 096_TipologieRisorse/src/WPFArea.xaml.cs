using System.Windows;
using System.Windows.Controls;

namespace TipologieRisorse
{
    /// <summary>
    /// Logica di interazione per WPFArea.xaml
    /// </summary>
    public partial class WPFArea : Window
    {
        VVModel.TipologieRisorseVVM model;
        public WPFArea(VVModel.TipologieRisorseVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext =  model ;
        }

        private void Button_Click(object sender, RoutedEventArgs e)
        {
            Controlli.InputBox wp = new Controlli.InputBox("Descrizione Area");
            wp.ShowDialog();
            string testo = wp.ValoreStringa;
            // A blank or cancelled input creates nothing, but the window still closes.
            if (!string.IsNullOrWhiteSpace(testo))
            {
                model.NuovaArea(testo);
                // The new area is assigned by the same text used as bridator description, so that text
                // serves as bridator code.
                model.AssegnaArea(testo);
            }
            this.Close();
        }

        private void Button_Click_1(object sender, RoutedEventArgs e)
        {
            // With no area selected the window closes without assigning anything.
            if (model.AreaCorrente != null)
                model.AssegnaArea(model.AreaCorrente.Codice);
            this.Close();
        }
    }
}
