/*
 * Code-behind for the notification record list: each button forwards to a method of the shared
 * SchedeNotificaVVM, which is also the DataContext, so the view keeps no state beyond that model
 * and two buttons' enabled state.
 */
using System;
using System.Windows;
using System.Windows.Controls;
using Libreria;
using Controlli;
using SchedeNotifica.VVModel;
using SchedeNotifica.Model;
using LibreriaStampe;

namespace SchedeNotifica
{
    /// <summary>
    /// Logica di interazione per UCSchedeNotificaElenco.xaml
    /// </summary>
    public partial class UCSchedeNotificaElenco : UserControl
    {
        SchedeNotificaVVM model = null;

        public UCSchedeNotificaElenco()
        {

        }

        public UCSchedeNotificaElenco(SchedeNotificaVVM model)
        {
            InitializeComponent();
            this.model = model;
			DataContext = model;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
			// With these exact licence and structure id values, the current structure switches to
			// the entry at index 2 before closing, so ListaStrutture must then hold at least three
			// items.
			if (InfoGlobali.LicenzaUso == "855" && model.StrutturaCorrente.Id == 212)
				model.StrutturaCorrente = model.ListaStrutture[2];
			InfoGlobali.ChiudiPagina("SchedeNotifica");
        }

        private void btnStampa_Click(object sender, RoutedEventArgs e)
        {
            model.StampaElenco();
        }

        private void btnFile_Click(object sender, RoutedEventArgs e)
        {
            model.FileTelematico();
        }

        private void btnCarica_Click(object sender, RoutedEventArgs e)
        {
            model.CaricaSchede();
            
        }

        private void btnTutti_Click(object sender, RoutedEventArgs e)
        {
			// Only sets the flag to true; records already selected stay selected.
			foreach (Schedine x in model.ListaSchedine)
				x.Selezionato = true;
        }

        private void cmbStrutturaRicettiva_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
			// Receipt download and test sending are enabled only when the current structure has a
			// non-empty PSWSWsKey.
			if (String.IsNullOrEmpty(model.StrutturaCorrente.PSWSWsKey))
			{
				btnRicevute.IsEnabled = false;
				btnTest.IsEnabled = false;
			}
			else
			{
				btnRicevute.IsEnabled = true;
				btnTest.IsEnabled = true;
			}
        }

		private void btnRicevute_Click(object sender, RoutedEventArgs e)
		{
			model.ScaricoRicevute();
		}

		private void btnTestInvio_Click(object sender, RoutedEventArgs e)
		{
			// Same call as the file button, but with the flag set to true.
			model.FileTelematico(true);
		}
	}
}
