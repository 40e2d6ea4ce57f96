/*
 * Modal window bound to the shared view model. Its only handler, OK, closes it with DialogResult
 * true so the caller can tell acceptance from closing by other means.
 */
using System.Windows;
using System.Windows.Controls;
using Prenotazioni.VVModel;
using Prenotazioni.Model;

namespace Prenotazioni
{
    /// <summary>
    /// Logica di interazione per WPFPrenotazioniDettagliRisorse.xaml
    /// </summary>
    public partial class WPFPrenotazioniDettagliRisorse : Window
    {
        PrenotazioniVVM model;

        public WPFPrenotazioniDettagliRisorse(PrenotazioniVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void btnOK_Click(object sender, RoutedEventArgs e)
        {
            this.DialogResult = true;
            this.Close();
        }
    }
}
