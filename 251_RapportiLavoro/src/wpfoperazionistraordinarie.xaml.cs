/*
 * Confirms an extraordinary operation bound to the shared view model. ShowDialog returns true only
 * after OK with both the ceding company and ceding activity set. Cancel, or closing the window any
 * other way, leaves the flag false.
 */
using System.Windows;
using RapportiLavoro.VVModel;
using RapportiLavoro.Model;
using RapportiLavoro.DataAccess;

namespace RapportiLavoro
{
    /// <summary>
    /// Logica di interazione per WPFOperazioniStraordinarie.xaml
    /// </summary>
    public partial class WPFOperazioniStraordinarie : Window
    {
        private RapportiLavoroVVM model;
        private bool risposta;

        public WPFOperazioniStraordinarie(RapportiLavoroVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        /// <summary>
        /// Blocks until the window closes and returns the answer flag, which is never null.
        /// </summary>
        public bool? ShowDialog()
        {
            base.ShowDialog();
            return risposta;
        }
        private void Button_Click(object sender, RoutedEventArgs e)
        {
            if (model.IdAziendaCedente==null || model.IdAttivitaCedente==null)
            {
                MessageBox.Show("Impostare azienda e attività cedente");
                return;
            }
            risposta = true;
            this.Close();
        }

        private void Button_Click_1(object sender, RoutedEventArgs e)
        {
            risposta = false;
            this.Close();
        }
    }
}
