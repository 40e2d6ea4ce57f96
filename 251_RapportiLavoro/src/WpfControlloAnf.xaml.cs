/*
 * Confirm/cancel dialog for the allowance check. On opening it clears ControllaTutteAnf and
 * defaults the check period to the month before the current one. The overriding ShowDialog returns
 * the button the user pressed.
 */
using System.Windows;
using System.Windows.Controls;
using Controlli;
using RapportiLavoro.VVModel;
using Libreria;
using RapportiLavoro.Model;
namespace RapportiLavoro
{
    public partial class WPFControlloAnf : Window
    {
        RapportiLavoroVVM model;
        public WPFControlloAnf(RapportiLavoroVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            model.ControllaTutteAnf = false;
            int mesecedolinanfprec = InfoGlobali.MeseCorrente- 1;
            int annocedolinanfprec = InfoGlobali.AnnoCorrente;
            // Month 1 of year Y becomes month 12 of year Y-1.
            if (mesecedolinanfprec == 0) { mesecedolinanfprec = 12; annocedolinanfprec--; }
            model.MeseControlloAnf = mesecedolinanfprec;
            model.AnnoControlloAnf = annocedolinanfprec;
        }
        /// <summary>
        /// Stays false unless the confirm button is pressed, so closing the window any other way
        /// counts as cancel.
        /// </summary>
        bool risposta;
        public new bool ShowDialog()
        {
            this.WindowStartupLocation = WindowStartupLocation.CenterOwner;
            base.ShowDialog();
            return risposta;
        }
        private void Button_Click(object sender, RoutedEventArgs e)
        {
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
